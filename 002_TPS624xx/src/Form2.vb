Public Class Form2

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Anything but Yes, including the default No, stores False.
        If RadioButton_Conn1_YES.Checked Then
            Conn1 = True
        Else
            Conn1 = False
        End If

        If RadioButton_Conn2_YES.Checked Then
            Conn2 = True
        Else
            Conn2 = False
        End If
        ' Closing a modal dialog hides it without disposing it, so the chosen options persist.
        Me.Close()
    End Sub

End Class
