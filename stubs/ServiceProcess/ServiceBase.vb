' Stand-in for System.ServiceProcess.ServiceBase (System.ServiceProcess.dll): a service class of a program. With no
' control manager here, Run starts each service in this process at once (OnStart with the program's arguments), as
' the control manager does when the service is started; the program then runs until its service's threads end.
Imports System.ComponentModel
Imports System.Linq

Namespace System.ServiceProcess

    Public Class ServiceBase
        Inherits Component

        Public Property ServiceName As String = ""

        Public Shared Sub Run(ByVal services() As ServiceBase)
            Dim args() As String = Environment.GetCommandLineArgs()
            For Each s As ServiceBase In services
                s.OnStart(args.Skip(1).ToArray())
            Next
        End Sub

        Protected Overridable Sub OnStart(ByVal args() As String)
        End Sub

        Protected Overridable Sub OnStop()
        End Sub

        Protected Overridable Sub OnShutdown()
        End Sub

    End Class

End Namespace
