Public Class fclsPassword
    Dim PasswordCheckedOut As Boolean
    Dim myDefaultPassword As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        PasswordCheckedOut = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only after an accepted password. Closing a modal form does not dispose it, so it
    ''' can be shown again.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal DefaultPassword As String) As Boolean
        myDefaultPassword = New String(DefaultPassword)
        PasswordCheckedOut = False

        Try
            Me.ShowDialog()
        Catch myexception As Exception
        End Try

        Return PasswordCheckedOut

    End Function

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        checkPassword()
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            checkPassword()
        End If
    End Sub

    Private Sub checkPassword()
        ' The input is trimmed and lowercased, so only a lowercase password can ever match.
        If Trim(LCase(txtPassword.Text)) = myDefaultPassword Then
            PasswordCheckedOut = True
            MsgBox("Password Accepted" & vbCrLf & vbCrLf & "The Test Mode Tab is now active.", MsgBoxStyle.Information, "")
        Else
            MsgBox("Invalid Password", MsgBoxStyle.Exclamation, "")
        End If
        ' Closing ends the modal ShowDialog in both cases.
        Me.Close()
    End Sub

End Class
