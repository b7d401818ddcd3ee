''' <summary>
''' Lets the user pick a device variant, builds the main frmGUI with a matching label, then hides
''' itself and shows that form; cancelling ends the program.
''' </summary>
Public Class frmDeviceSelection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim mainform As frmGUI

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        ' If neither option is checked, frmGUI receives an empty string.
        Dim strIC As String = ""

        If optTPS62400.Checked Then
            strIC = "TPS62400/20"
        ElseIf optTPS62401.Checked Then
            strIC = "TPS62401"
        End If

        mainform = New frmGUI(strIC)
        Me.Hide()
        mainform.Show()
    End Sub

    ''' <summary>
    ''' The End statement after Close stops the whole application at once.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        End
    End Sub

End Class
