' Watches a worker thread for a periodic ping and relaunches the program when a ping goes missing.
' StartWork blocks its caller while it polls the shared iMonitor, bMonitorPing and bRunMonitor
' values, and monitorTimer runs monitorTaskCheck; StopWork ends it from another thread.
Imports System.Messaging
Imports System.IO
Imports System.Threading

Partial Class Monitor

    Friend m_thMain As System.Threading.Thread
    Friend mainThread As System.Threading.Thread

    Sub New()
        InitializeComponent()
    End Sub

    Public Sub StopWork()

        bRunMonitor = False
        If m_thMain Is Nothing Then Exit Sub
        ' The loop sleeps 30 seconds at a time, so this 100 ms join usually fails and the thread
        ' is aborted.
        If Not m_thMain.Join(100) Then
            m_thMain.Abort()
        End If
        monitorTimer.Stop()
        RemoveHandler monitorTimer.Elapsed, AddressOf monitorTaskCheck

    End Sub

    Public Sub StartWork()

        m_thMain = System.Threading.Thread.CurrentThread
        Dim pi As New ProductInfo

        AddHandler monitorTimer.Elapsed, AddressOf monitorTaskCheck
        monitorTimer.Start()

        While mainThread.IsAlive And bRunMonitor
            ' Each time the counter reaches the delay, a ping must have arrived since the last
            ' reset. If it has, the ping is consumed and the counter is zeroed; if not, the loop
            ' ends and a restart follows.
            If iMonitor >= gConfiguration.MonitorDaemonDelay Then
                If bMonitorPing Then
                    bMonitorPing = False
                    iMonitor = 0
                Else
                    Exit While
                End If

            End If
            System.Threading.Thread.Sleep(30000)
        End While
        monitorTimer.Stop()

        If Not bMonitorPing Then
            Dim sLogString As String = ""

            sLogString = sLogString & strings.GetString("monitor_servicedown") & vbCrLf & vbCrLf
            sLogString = sLogString & strings.GetString("the_active_workflow") & gActiveWorkflow.Name & strings.GetString("was_active") & vbCrLf & vbCrLf
            sLogString = sLogString & strings.GetString("the_last_stage") & gLastCommand & strings.GetString("and_restarting_psftp")

            LogEvent(sLogString, EventLogEntryType.Error)

            Try
                mainThread.Abort()

                Thread.Sleep(2000)

            Catch exc As Exception
            End Try

            Dim execDir As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location)
            ' Starts the executable named by the service name plus the instance from the entry
            ' assembly's folder, hidden and without waiting.
            Call Shell(execDir & "\" & pi.ServiceName & dInstance, AppWinStyle.Hide, False)
        End If
    End Sub

End Class
