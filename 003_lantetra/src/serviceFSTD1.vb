Imports System.ServiceProcess
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Windows service that runs the scheduled report tasks; Worker owns the main thread, and Monitor
''' watches it and asks Utilities.exe to restart the service if it dies.
''' </summary>
Public Class serviceFSTD1
    Inherits System.ServiceProcess.ServiceBase

    Private myWorker As New Worker
    Private myMonitor As New Monitor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ' The main entry point for the process
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        Dim ServicesToRun As System.ServiceProcess.ServiceBase()

        ' More than one NT Service may run within the same process.
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New serviceFSTD1}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        '
        'serviceFSTD1
        '
        Me.ServiceName = "lantetra"

    End Sub

    'Dispose overrides the base class and disposes the component container.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Start this service: the daemon's main loop runs on a thread of its own, watched by the
    'monitor, so that OnStart returns to the service control manager at once.
    Protected Overrides Sub OnStart(ByVal args() As String)
        Dim thWorker As New Thread(AddressOf myWorker.StartWork)
        Dim thMonitor As New Thread(AddressOf myMonitor.StartWork)
        myMonitor.mainThread = thWorker
        thWorker.Start()
        thMonitor.Start()
    End Sub

    'Stop this service.
    'In addition to actions to stop your service, specify the status with
    'the system using SetServiceStatus().
    ' --- See the base class to see the default definition for this method.
    Protected Overrides Sub OnStop()
        ' Cleared before anything else is stopped; the wait below ends on gStopped, not on this
        ' flag.
        gRunning = False
        ' --- Abort all running reports...
        TaskCheckTimer.Stop()
        ' A non-empty gCommandPlugin marks a running plugin; its ControlName is used as a second
        ' key into gPlugins to reach the control to abort.
        If gCommandPlugin <> "" Then
            gPlugins.Item(gPlugins.Item(gCommandPlugin).ControlName).Control.Abort()
        End If
        ' No timeout: stopping waits as long as the running task takes to set gStopped, polling
        ' every 250 ms while DoEvents pumps messages.
        Do While gStopped = False
            Application.DoEvents()
            Thread.Sleep(250)
        Loop
        ' Monitor goes first, so bRunMonitor is False before the main thread ends and that end is
        ' not taken for a death that needs a restart.
        myMonitor.StopWork()
        myWorker.StopWork()
    End Sub

    'Shutdown this service
    'In addition to actions to shutdown your service, specify the status with
    'the system using SetServiceStatus().
    ' --- See the base class to see the default definition for this method.
    Protected Overrides Sub OnShutdown()
        ' Same sequence as OnStop, step for step; change both together.
        gRunning = False
        ' --- Abort all running reports...
        TaskCheckTimer.Stop()
        If gCommandPlugin <> "" Then
            gPlugins.Item(gPlugins.Item(gCommandPlugin).ControlName).Control.Abort()
        End If
        Do While gStopped = False
            Application.DoEvents()
            Thread.Sleep(250)
        Loop
        myMonitor.StopWork()
        myWorker.StopWork()
    End Sub

    '#########################################################
    '#########################################################

    Private Class Worker

        ''' <summary>
        ''' Records the calling thread for StopWork; if Initialize fails, bRunMonitor is cleared so
        ''' no restart follows, and End terminates the whole process.
        ''' </summary>
        Public Sub StartWork()
            m_thMain = System.Threading.Thread.CurrentThread
            If Not Initialize() Then
                bRunMonitor = False
                End
            End If
        End Sub

        Public Sub StopWork()
            bRunMonitor = False
            If Not m_thMain Is Nothing Then
                ' Allows 100 ms for the thread to finish before aborting it; CleanUp runs in
                ' either case.
                If Not m_thMain.Join(100) Then
                    m_thMain.Abort()
                End If
            End If
            CleanUp()
        End Sub

        Friend m_thMain As System.Threading.Thread

    End Class

    Private Class Monitor

        Public Sub StartWork()
            m_thMain = System.Threading.Thread.CurrentThread

            ' mainThread must be set before this runs. Checks once a minute, so a death can go
            ' unseen for up to 60 s, and StopWork's 100 ms Join usually ends in Abort during this
            ' sleep.
            Do While mainThread.IsAlive And bRunMonitor
                System.Threading.Thread.Sleep(60000)
            Loop
            ' The loop also ends when bRunMonitor is cleared; only a dead main thread triggers the
            ' restart.
            If bRunMonitor Then
                LogEvent(">>> MAIN THREAD HAS DIED! <<<", EventLogEntryType.Error)
                LogEvent(">>> ATTEMPTING RESTART...", EventLogEntryType.Error)
                ' dInstance is appended to the service name with no separator.
                Process.Start(IO.Path.Combine(gInfo.StartupDir, "Utilities.exe"), "-restart " & gInfo.ServiceName & dInstance)
            End If

        End Sub

        Public Sub StopWork()
            bRunMonitor = False
            If Not m_thMain Is Nothing Then
                If Not m_thMain.Join(100) Then
                    m_thMain.Abort()
                End If
            End If
        End Sub

        Friend m_thMain As System.Threading.Thread
        Friend mainThread As System.Threading.Thread

    End Class

End Class
