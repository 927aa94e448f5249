' Stand-in for ClickOnce's System.Deployment.Application.ApplicationDeployment, which Mono lacks.
' It holds only the members that F_Principal_Load uses: the deployment of the running program,
' whose CurrentVersion is that program's own assembly version.
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace System.Deployment.Application

    Public Class ApplicationDeployment

        Private ReadOnly programa As Assembly

        Private Sub New(programa As Assembly)
            Me.programa = programa
        End Sub

        Public Shared ReadOnly Property CurrentDeployment As ApplicationDeployment
            <MethodImpl(MethodImplOptions.NoInlining)>
            Get
                Return New ApplicationDeployment(Assembly.GetCallingAssembly())
            End Get
        End Property

        Public ReadOnly Property CurrentVersion As Version
            Get
                Return programa.GetName().Version
            End Get
        End Property

    End Class

End Namespace
