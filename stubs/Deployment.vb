' Stand-in for System.Deployment.Application (ClickOnce), which Mono does not have: the program
' runs from a local install, so it is never network-deployed and CurrentDeployment says so.
Namespace Global.System.Deployment.Application

    Public Class InvalidDeploymentException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ApplicationDeployment
        Public ReadOnly Property CurrentVersion As Version

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            Get
                Throw New InvalidDeploymentException("Die Anwendung ist nicht über ClickOnce bereitgestellt.")
            End Get
        End Property
    End Class
End Namespace
