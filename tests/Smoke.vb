Public Class Smoke
    <Fact>
    Public Sub Opens()
        Dim f As New TPS624xx.frmGUI("TPS62401")
        f.Show()
        Application.DoEvents()
        Assert.Equal("168", f.lblReg01.Text)
        Console.WriteLine(Environment.CurrentDirectory)
    End Sub
End Class
