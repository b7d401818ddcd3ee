' Stand-in for ClickOnce's ApplicationDeployment, which Mono's System.Deployment lacks. This
' program is never a ClickOnce install, so IsNetworkDeployed is False and CurrentDeployment
' throws, as ClickOnce does for such a program.
Namespace Application
    Public NotInheritable Class ApplicationDeployment
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed() As Boolean
            Get
                Return False
            End Get
        End Property

        Public Shared ReadOnly Property CurrentDeployment() As ApplicationDeployment
            Get
                Throw New InvalidOperationException("Application identity is not set.")
            End Get
        End Property

        Public ReadOnly Property CurrentVersion() As Version
            Get
                Return Nothing
            End Get
        End Property
    End Class
End Namespace
