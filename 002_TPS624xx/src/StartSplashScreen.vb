' Fills in the splash screen's version label on load. A network-deployed copy shows its deployment
' version; any other copy puts the assembly's major, minor, build and revision numbers into the
' label's existing text, which serves as the format string.
Partial Public NotInheritable Class StartSplashScreen
    Private Sub StartSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the text of the version label.
        If System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed Then
            Me.Version.Text = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.ToString
        Else
            Me.Version.Text = System.String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        End If
    End Sub

End Class
