' Stand-in for System.Deployment.Application (ClickOnce), which Mono does not have: without it the start
' dies of a TypeLoadException in My.MyApplication. Off Windows the program is never network-deployed.
Namespace Global.System.Deployment.Application

    Public Class ApplicationDeployment

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property IsNetworkDeployed() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>As in ClickOnce, asking for the deployment of an application that is not network-deployed fails.</summary>
        Public Shared ReadOnly Property CurrentDeployment() As ApplicationDeployment
            Get
                Throw New InvalidDeploymentException("Application is not network-deployed.")
            End Get
        End Property

        Public ReadOnly Property IsFirstRun() As Boolean
            Get
                Return False
            End Get
        End Property

    End Class

    Public Class InvalidDeploymentException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

    End Class

End Namespace
