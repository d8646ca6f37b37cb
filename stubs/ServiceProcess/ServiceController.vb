' Stand-in for System.ServiceProcess.ServiceController and ServiceControllerStatus (System.ServiceProcess.dll),
' for the Windows service control manager, which this machine has not (Mono's ServiceController throws
' NotImplementedException here). A service "<name>" is the program <name>.exe in the folder of this assembly
' (the program folder): Start runs it with mono in the background and keeps its process id in <name>.pid there,
' Stop ends that process, Status is Running while the process lives and Stopped otherwise. A program started in
' the foreground (mono <name>.exe, no pid file) is its service's process too while it runs, seen from any process:
' Stop from another process ends it, Stop from that very process asks it to end its own run (as the control manager
' hands a service its stop request) and kills nothing. A service whose program is missing is not installed: Status
' throws, as the real controller does for an unknown service.
Imports System.Diagnostics
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Implements IDisposable

        Public Property MachineName As String = "."
        Public Property ServiceName As String = ""

        Public ReadOnly Property DisplayName As String
            Get
                Return ServiceName
            End Get
        End Property

        Private Shared ReadOnly Property Folder As String
            Get
                Return Path.GetDirectoryName(GetType(ServiceController).Assembly.Location)
            End Get
        End Property

        Private ReadOnly Property PidFile As String
            Get
                Return Path.Combine(Folder, ServiceName & ".pid")
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If Not File.Exists(Path.Combine(Folder, ServiceName & ".exe")) Then
                    Throw New InvalidOperationException("Service " & ServiceName & " was not found on computer '" & MachineName & "'.")
                End If
                If RunningProcess() Is Nothing Then Return ServiceControllerStatus.Stopped
                Return ServiceControllerStatus.Running
            End Get
        End Property

        ''' <summary>
        ''' The process that runs this service's program: mono with <name>.exe among its arguments and the program
        ''' folder's <name>.exe among its mapped files (a process that only loads that assembly names it nowhere in its
        ''' arguments), whether started by Start or in the foreground, this process included.
        ''' </summary>
        Private Function RunningProcess() As Process
            For Each p As Process In Process.GetProcesses()
                Try
                    If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(ServiceName & ".exe") AndAlso
                       File.ReadAllText("/proc/" & p.Id & "/maps").Contains(Path.Combine(Folder, ServiceName & ".exe")) Then Return p
                Catch ex As Exception
                End Try
            Next
            Return Nothing
        End Function

        ''' <summary>The services of this machine: the programs of the program folder.</summary>
        Public Shared Function GetServices(ByVal machineName As String) As ServiceController()
            Return Array.ConvertAll(Directory.GetFiles(Folder, "*.exe"), Function(f) New ServiceController With {.MachineName = machineName, .ServiceName = Path.GetFileNameWithoutExtension(f)})
        End Function

        Public Sub Start()
            If Status = ServiceControllerStatus.Running Then
                Throw New InvalidOperationException("An instance of the service " & ServiceName & " is already running.")
            End If
            ' A detached background process that outlives the caller, as a service does; the shell prints its id.
            Dim info As New ProcessStartInfo("/bin/sh", "-c ""mono '" & ServiceName & ".exe' </dev/null >/dev/null 2>&1 & echo $!""")
            info.WorkingDirectory = Folder
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            If Environment.GetEnvironmentVariable("MONO_IOMAP") Is Nothing Then info.EnvironmentVariables("MONO_IOMAP") = "all"
            Using sh As Process = Process.Start(info)
                File.WriteAllText(PidFile, sh.StandardOutput.ReadLine())
                sh.WaitForExit()
            End Using
        End Sub

        Public Sub [Stop]()
            Dim p As Process = RunningProcess()
            If p Is Nothing Then
                Throw New InvalidOperationException("The service " & ServiceName & " has not been started.")
            End If
            If p.Id = Process.GetCurrentProcess().Id Then Return
            p.Kill()
            p.WaitForExit(10000)
            File.Delete(PidFile)
        End Sub

        ''' <summary>A program run as a service cannot be paused, as a service that does not accept pausing.</summary>
        Public Sub Pause()
            Throw New InvalidOperationException("The service " & ServiceName & " cannot be paused.")
        End Sub

        ''' <summary>Status is read afresh on each call, so there is nothing to refresh.</summary>
        Public Sub Refresh()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
