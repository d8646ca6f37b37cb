' Installs, starts, restarts and removes a product's Windows services from the command line, and
' runs two probes whose integer result becomes the process exit code. Main dispatches on the first
' argument. The install paths check each service with ServiceInstalled before running an external
' installer for it, then start any service whose registry Start value is 2. The uninstall path
' rewrites the config INI files as plain text with a machine-derived key before any service is
' removed. RestartService and KillProces share lTimer and its gTimer counter as a 30-tick timeout,
' while WebLoginTest and the browser's DocumentCompleted handler share bDone, retCode and
' ErrorText.
Option Explicit On
Option Strict Off

Imports System.IO
Imports System.Text.RegularExpressions

Module modMain
    ''' <summary>
    ''' Seconds elapsed since the last reset, counted by lTimer_Elapsed. The wait loops in
    ''' RestartService and KillProces set it to 0, start lTimer and give up once it reaches 30, so
    ''' each wait lasts about 30 seconds.
    ''' </summary>
    Friend gTimer As Integer = 0
    ''' <summary>
    ''' Messages passed to LogMessage without bForce are written only while this is True.
    ''' </summary>
    Private gDEBUG As Boolean = False
    ''' <summary>
    ''' Product settings created at the start of Main. Every service name, INI path and registry
    ''' path below is built from it, so none of these methods may run before Main assigns it.
    ''' </summary>
    Friend gInfo As ProductInfo

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a pool thread, not the UI thread, so gTimer keeps
    ''' counting while the wait loops block in Thread.Sleep.
    ''' </summary>
    Private WithEvents lTimer As New System.Timers.Timer(1000.0) 'Timer for UIlogic
    Dim myAssembly As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly

    ''' <summary>
    ''' bDone, retCode and ErrorText are the hand-off between WebLoginTest and
    ''' myBrowser_DocumentCompleted: the handler sets bDone to end a wait loop, and sets retCode to
    ''' 1 when ErrorText is found on the loaded page.
    ''' </summary>
    Private bDone As Boolean
    Private retCode As Integer = 0
    Private ErrorText As String = ""
    ''' <summary>
    ''' Declared WithEvents so that each control WebLoginTest assigns here is wired to the
    ''' DocumentCompleted handler below.
    ''' </summary>
    Private WithEvents myBrowser As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Runs on the UI thread while WebLoginTest pumps messages with DoEvents. String.Contains
    ''' returns True for an empty search string, so an empty ErrorText marks every loaded page as
    ''' failed.
    ''' </summary>
    Private Sub myBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles myBrowser.DocumentCompleted
        If myBrowser.DocumentText.Contains(ErrorText) Then
            retCode = 1
        End If
        bDone = True
    End Sub

    ''' <summary>
    ''' WinForms dialogs, the WebBrowser control and the COM server created in CheckNeeviaPDF need a
    ''' single-threaded apartment on the main thread.
    ''' </summary>
    <STAThread()>
    Public Function Main() As Integer
        Try
            For Each str As String In My.Application.CommandLineArgs
                LogMessage("CommandLine: " & str & vbNewLine)
            Next

            'Set product values:
            gInfo = New ProductInfo

            ' With no arguments, indexing element 0 throws, and the Catch below turns that into
            ' exit code 1. Branches that do not Return fall off the end of the function and yield
            ' Integer's default of 0, so VNC and any unlisted argument exit with 0 and do nothing.
            Select Case My.Application.CommandLineArgs(0)
                Case "GETRDPSTATUS"
                    ' The exit code is the RDP probe's status: 100 to 103, or 110 when a required
                    ' argument is missing.
                    Return GetRDPstatus()
                Case "REGISTER"
                    Dim fMessage As New frm64bit
                    fMessage.ShowDialog()
                    fMessage.Dispose()
                Case "INSTALLIONLY" 'Only Install and setup services
                    InstallServices()
                    StartServices()
                Case "INSTALL"      'Install Services and set registry
                    InstallServices()
                    InstallNeeviaPDF()
                    StartServices()
                ' Services are installed before StartServices so that the start step finds them;
                ' CONFIGURE puts the access-control dialog between installing and starting.
                Case "CONFIGURE"     'Configure new installations (Install services, set registry and set accesscontrol)
                    InstallServices()
                    InstallNeeviaPDF()

                    Dim fPassword As New frmAccessControl
                    fPassword.ShowDialog()
                    fPassword.Dispose()

                    StartServices()
                Case "VNC"
                Case "UNINSTALL"    'Uninstall services and registry settings.
                    ' The config INI files are rewritten as plain text before either uninstall
                    ' branch runs.
                    DecryptConfiguration()

                    ' Trial installs are removed straight away. Full installs, recognised by the
                    ' CS service, go through frmUninstall instead. Nothing happens when the
                    ' matching service is absent.
                    If gInfo.isTrial = True Then
                        If ServiceInstalled(gInfo.ServiceName & "TRIAL") = True Then
                            UninstallServices()
                        End If
                    Else
                        If ServiceInstalled(gInfo.ServiceName & "CS") = True Then
                            Dim fMessage As New frmUninstall
                            fMessage.ShowDialog()
                            fMessage.Dispose()
                        End If
                    End If

                Case "RESTART" 'Restart service (command line (called from scheduled task) with arguments)
                    ' The service name is the second argument; without one, indexing throws and
                    ' Main returns 1.
                    RestartService(My.Application.CommandLineArgs(1))
                Case "WEBLOGIN"
                    Return WebLoginTest()
                Case "-install", "-restart" 'Switches of frmMain (installer; RestartDaemon and ACR of the daemon)
                    ' frmMain is the VB default form instance. Application.Run blocks until it
                    ' closes, after which Main returns 0.
                    Application.Run(frmMain)
            End Select
        Catch ex As Exception
            LogMessage("Main: Error: " & ex.Message, True)
            Return 1
        End Try
    End Function

    'Check presence P:API.dll 
    Private Function CheckNeeviaPDF() As Boolean
        Try
            ' COM servers exist on Windows only: elsewhere the server is not installed, and no COM call is made.
            If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return False
            ' Type.GetTypeFromCLSID yields a type even for an unregistered CLSID. It is
            ' CreateInstance that throws when no server is registered, and the Catch turns that
            ' into False.
            Dim MyNeeviaAPI As New Guid("60C82D40-0CEB-4BAE-ACB6-9FB61AB94498")
            Dim myApi As Neevia.PDFcompress = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(MyNeeviaAPI)), Neevia.PDFcompress)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads -server, -username, -password and -serverType from the raw command line and shows
    ''' frmRDPstatus modelessly until the form sets bDone. It then maps the form's status text to an
    ''' exit code: 100 for "100", 101 for "101", 102 for anything else, and 103 on an exception.
    ''' </summary>
    Private Function GetRDPstatus() As Integer
        ' 110 remains the result when any of the four values is empty, because the form is then
        ' never shown.
        GetRDPstatus = 110
        Using fMessage As New frmRDPstatus
            Try
                'Create new window:
                For Each str As String In System.Environment.GetCommandLineArgs
                    ' Each argument is split at '=', and only the segment between the first and
                    ' second '=' is taken, so -password=a=b yields "a". A listed flag given
                    ' without '=' throws on index 1, which gives 103. A server value with ':' is
                    ' split once more: -server=host:3389 gives server "host" and port "3389".
                    Select Case str.Split("=")(0)
                        Case "-server"
                            fMessage.server = str.Split("=")(1)
                            If fMessage.server.Contains(":") = True Then
                                fMessage.server = str.Split("=")(1).Split(":")(0)
                                fMessage.port = str.Split("=")(1).Split(":")(1)
                            End If
                        Case "-username"
                            fMessage.username = str.Split("=")(1)
                        Case "-password"
                            fMessage.password = str.Split("=")(1)
                        Case "-serverType"
                            fMessage.serverType = str.Split("=")(1)
                    End Select
                Next

                If Not fMessage.server = "" And Not fMessage.username = "" And Not fMessage.password = "" And Not fMessage.serverType = "" Then
                    fMessage.Show()

                    ' The form is modeless, so this loop pumps messages every 100 ms. It has no
                    ' timeout and ends only when the form sets bDone.
                    While Not fMessage.bDone
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(100)
                    End While

                    'Check successful:
                    Select Case fMessage.myRDPstatus
                        Case "100"
                            'Username en password combination is correct on this server
                            Return 100
                        Case "101"
                            'There is no connection
                            Return 101
                        Case Else
                            LogMessage("Error: " & fMessage.myRDPstatus, True)
                            Return 102
                    End Select
                End If

            Catch ex As Exception
                LogMessage("GetRDPstatus: " & ex.Message, True)
                Return 103
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Starts the TRIAL service and then the CS service, each only when its registry Start value is
    ''' 2, behind a two-step progress form. StartService and ServiceStartupState catch their own
    ''' errors, so a failure with one service does not skip the other.
    ''' </summary>
    Private Sub StartServices()
        Using fMessage As New frmMessage
            Try
                fMessage.lblMessage.Text = "Starting temporarily service(s)..."
                fMessage.pbProgress.Maximum = 2
                fMessage.Show()
                fMessage.Refresh()

                If ServiceStartupState(gInfo.ServiceName & "TRIAL") = 2 Then StartService(gInfo.ServiceName & "TRIAL")
                fMessage.pbProgress.Value = 1 : fMessage.pbProgress.Refresh()
                System.Threading.Thread.Sleep(250)

                If ServiceStartupState(gInfo.ServiceName & "CS") = 2 Then StartService(gInfo.ServiceName & "CS")
                fMessage.pbProgress.Value = 2 : fMessage.pbProgress.Refresh()
                System.Threading.Thread.Sleep(250)
            Catch ex As Exception
                LogMessage(ex.Message, True)
                Return
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reads the Start value under the service's registry key. Registry.GetValue returns the
    ''' default "-1" when the value is absent, but Nothing when the key itself is missing, and with
    ''' Option Strict Off Nothing converts to 0. A read error returns -1. None of these equals 2, so
    ''' StartServices skips such a service.
    ''' </summary>
    Private Function ServiceStartupState(ByVal strServiceName As String) As Integer
        Try
            Return My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Start", "-1")
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Starts the service only if ServiceInstalled finds it. Start only sends the request; the
    ''' one-second sleep spaces it from the next step. Errors, such as starting a service that
    ''' already runs, are logged rather than raised.
    ''' </summary>
    Private Sub StartService(ByVal strServicename As String)
        Dim sControl As ServiceProcess.ServiceController
        Try
            If ServiceInstalled(strServicename) = True Then
                sControl = New ServiceProcess.ServiceController
                sControl.MachineName = "."
                sControl.ServiceName = strServicename
                sControl.Start()
                System.Threading.Thread.Sleep(1000)
            End If
        Catch ex As Exception
            LogMessage(ex.Message, True)
        End Try
    End Sub


    ''' <summary>
    ''' Runs the bundled expand.exe on PDFcompress.msi to produce setup.msi, but only when
    ''' CheckNeeviaPDF reports the PDF COM server missing. After 60 s the method moves on and logs a
    ''' timeout without ending the process.
    ''' </summary>
    Private Sub InstallNeeviaPDF()
        'Expand P:API.dll
        Try
            If Not CheckNeeviaPDF() Then
                LogMessage("Install Neevia PDF-driver...")
                Dim P As New Process
                P.StartInfo.FileName = System.Windows.Forms.Application.StartupPath & "\bin\expand.exe"
                P.StartInfo.Arguments = """PDFcompress.msi"" ""setup.msi"""
                P.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                P.Start()
                P.WaitForExit(60000)
                If Not P.HasExited Then LogMessage("Timeout expand: PDFcompress.msi")
            End If

        Catch ex As Exception
            LogMessage("InstallNeeviaPDF: " & ex.Message, True)
        End Try
    End Sub


    ''' <summary>
    ''' Runs only when CheckServiceInstall reports at least one service missing. Each missing
    ''' service is installed from its INI under bin: first the numbered daemons 1 to NumDaemons,
    ''' then LSP, .Service and Registrator. The progress bar gets one step per service, so its
    ''' maximum is NumDaemons + 3, e.g. 7 for four daemons.
    ''' </summary>
    Private Sub InstallServices()
        'Install services:
        Using fMessage As New frmMessage
            Try
                If CheckServiceInstall() = True Then
                    LogMessage("Installing services: Start")
                    fMessage.lblMessage.Text = "Installing services"
                    fMessage.pbProgress.Maximum = gInfo.NumDaemons + 3

                    fMessage.Show()
                    fMessage.Refresh()

                    For i As Integer = 1 To gInfo.NumDaemons
                        If Not ServiceInstalled(gInfo.ServiceName & i.ToString) Then
                            InstallService(gInfo.ServiceName & i.ToString, Application.StartupPath & "\bin\" & gInfo.ServiceName & i.ToString & ".INI")
                        End If
                        fMessage.pbProgress.Value += 1
                    Next
                    If Not ServiceInstalled(gInfo.ServiceName & "LSP") Then InstallService(gInfo.ServiceName & "LSP", Application.StartupPath & "\bin\" & gInfo.ServiceName & "LSP" & ".ini")
                    fMessage.pbProgress.Value += 1
                    If Not ServiceInstalled(gInfo.ServiceName & ".Service") Then InstallService(gInfo.ServiceName & ".Service", Application.StartupPath & "\bin\" & gInfo.ServiceName & "." & "Service_instl.ini")
                    fMessage.pbProgress.Value += 1
                    If Not ServiceInstalled(gInfo.ServiceName & "Registrator") Then InstallService(gInfo.ServiceName & "Registrator", Application.StartupPath & "\bin\" & gInfo.ServiceName & "Registrator" & ".ini")
                    fMessage.pbProgress.Value += 1
                    ' In Main this method runs before InstallNeeviaPDF, so the setup.msi removed
                    ' here is one already in the startup folder when the run began.
                    If IO.File.Exists(Application.StartupPath & "\" & "setup.msi") Then IO.File.Delete(Application.StartupPath & "\" & "setup.msi")
                End If

            Catch ex As Exception
                LogMessage("InstallServices: " & ex.Message, True)
                Return
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns True as soon as any of the NumDaemons numbered services, or the LSP, .Service or
    ''' Registrator service, is missing. It also returns True on any error, so an error leads
    ''' InstallServices to run. It returns False only when all NumDaemons + 3 services are found.
    ''' </summary>
    Private Function CheckServiceInstall() As Boolean
        Try
            For i As Integer = 1 To gInfo.NumDaemons
                If Not ServiceInstalled(gInfo.ServiceName & i.ToString) Then
                    Return True
                End If
            Next
            If Not ServiceInstalled(gInfo.ServiceName & "LSP") Then
                Return True
            ElseIf Not ServiceInstalled(gInfo.ServiceName & ".Service") Then
                Return True
            ElseIf Not ServiceInstalled(gInfo.ServiceName & "Registrator") Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of InstallServices for removal. Each of the NumDaemons + 3 services that
    ''' ServiceInstalled finds is removed through UninstallService, using the INI path it was
    ''' installed from; RemoveService.msi is then deleted from the startup folder. There is no
    ''' up-front check, so the progress form always appears.
    ''' </summary>
    Friend Sub UninstallServices()
        Using fMessage As New frmMessage
            Try
                fMessage.lblMessage.Text = "Uninstalling services"
                fMessage.pbProgress.Maximum = gInfo.NumDaemons + 3
                fMessage.Show()
                fMessage.Refresh()

                For i As Integer = 1 To gInfo.NumDaemons
                    If ServiceInstalled(gInfo.ServiceName & i.ToString) Then
                        UninstallService(gInfo.ServiceName & i.ToString, Application.StartupPath & "\bin\" & gInfo.ServiceName & i.ToString & ".INI")
                    End If
                    fMessage.pbProgress.Value += 1
                Next
                If ServiceInstalled(gInfo.ServiceName & "LSP") Then UninstallService(gInfo.ServiceName & "LSP", Application.StartupPath & "\bin\" & gInfo.ServiceName & "LSP" & ".ini")
                fMessage.pbProgress.Value += 1
                If ServiceInstalled(gInfo.ServiceName & ".Service") Then UninstallService(gInfo.ServiceName & ".Service", Application.StartupPath & "\bin\" & gInfo.ServiceName & "." & "Service_instl.ini")
                fMessage.pbProgress.Value += 1
                If ServiceInstalled(gInfo.ServiceName & "Registrator") Then UninstallService(gInfo.ServiceName & "Registrator", Application.StartupPath & "\bin\" & gInfo.ServiceName & "Registrator" & ".ini")
                fMessage.pbProgress.Value += 1
                If IO.File.Exists(Application.StartupPath & "\" & "RemoveService.msi") Then IO.File.Delete(Application.StartupPath & "\" & "RemoveService.msi")

            Catch ex As Exception
                LogMessage("UninstallServices: " & ex.Message, True)
                Return
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Calls bin\NTServiceInstaller.exe with -i followed directly by the INI path, with no space
    ''' between them. WaitForExit(30000) returns after at most 30 s; a timeout is logged and the
    ''' installer is left running. Afterwards any &lt;serviceName&gt;.exe in the startup folder is
    ''' deleted.
    ''' </summary>
    Private Sub InstallService(ByVal strServiceName As String, ByVal strServicePath As String)
        Try
            LogMessage("Installing Service: " & strServiceName)
            Dim P As New Process
            P.StartInfo.FileName = System.Windows.Forms.Application.StartupPath & "\bin\NTServiceInstaller.exe"
            P.StartInfo.Arguments = "-i" & strServicePath
            P.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            P.Start()
            P.WaitForExit(30000)
            If Not P.HasExited Then LogMessage("Timeout installation of " & strServiceName)

            If IO.File.Exists(Application.StartupPath & "\" & strServiceName & ".exe") Then
                IO.File.Delete(Application.StartupPath & "\" & strServiceName & ".exe")
            End If
        Catch ex As Exception
            LogMessage("InstallService:" & ex.Message, True)
        End Try
    End Sub

    Private Sub UninstallService(ByVal strServiceName As String, ByVal strServicePath As String)
        Try
            LogMessage("Uninstalling Service: " & strServiceName)
            'Dit kan beter: Waarom externe tool? (ServiceInstshell.exe): Follow: HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services
            '- remove servicekey and reboot.
            '- verify servicelist. Use servicename
            Dim P As New Process
            ' Same flow as InstallService, but through ServiceInstshell.exe with -r and the INI
            ' path. A 30 s timeout is only logged, and a leftover <serviceName>.exe in the startup
            ' folder is deleted.
            P.StartInfo.FileName = Application.StartupPath & "\bin\ServiceInstshell.exe"
            P.StartInfo.Arguments = "-r" & strServicePath
            P.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            P.Start()
            P.WaitForExit(30000)
            If Not P.HasExited Then LogMessage("Timeout uninstallation of " & strServiceName)

            If IO.File.Exists(Application.StartupPath & "\" & strServiceName & ".exe") Then
                IO.File.Delete(Application.StartupPath & "\" & strServiceName & ".exe")
            End If
        Catch ex As Exception
            LogMessage("UninstallService: " & ex.Message, True)
        End Try
    End Sub

    Private Function ServiceInstalled(ByVal strServiceName As String) As Boolean
        Try
            Dim sServiceController As New ServiceProcess.ServiceController
            sServiceController.MachineName = "."
            sServiceController.ServiceName = strServiceName
            ' Reading Status queries the service control manager, which throws for an unknown
            ' name, so reaching Return True means the service exists. Any exception at all is
            ' reported as not installed.
            Dim strServiceStatus As String = sServiceController.Status.ToString 'Just for checking
            Return True
        Catch ex As Exception
            'Unknown service
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stops, waits, kills if needed, then starts. If the service reports any state but Stopped, it
    ''' is asked to stop and then polled every 250 ms until Stopped or until gTimer reaches 30
    ''' ticks, about 30 seconds. If it still runs, KillProces is tried, and a failed kill ends the
    ''' method without a start. A service already stopped is simply started after a one-second
    ''' pause.
    ''' </summary>
    Private Sub RestartService(ByVal ServiceName As String)
        Try
            Dim sControl As New ServiceProcess.ServiceController

            If ProcesRunning(ServiceName) = True Then
                LogMessage("Stopping Service: " & ServiceName & " was running...")
                Try
                    sControl.MachineName = "."
                    sControl.ServiceName = ServiceName
                    sControl.Stop()
                    System.Threading.Thread.Sleep(1000)
                Catch ex As Exception
                    LogMessage("Unable to stop service: " & ServiceName, True)
                End Try

                'Wait maximum 30 seconds
                gTimer = 0 : lTimer.Start()
                While ProcesRunning(ServiceName) And gTimer < 30
                    System.Threading.Thread.Sleep(250)
                    Application.DoEvents()
                End While
                lTimer.Stop()

                If ProcesRunning(ServiceName) Then
                    If Not KillProces(ServiceName) Then
                        'Canot stop
                        Return
                    End If
                End If
            End If

            'Wait 1 second, just to be sure
            'Startup service:
            System.Threading.Thread.Sleep(1000)
            LogMessage("Starting Service: " & ServiceName)
            Try
                sControl = New ServiceProcess.ServiceController
                sControl.MachineName = "."
                'Start first service:
                sControl.ServiceName = ServiceName
                ' Start returns once the request is sent, so "Service started" is logged without
                ' waiting for the Running state.
                sControl.Start()
                LogMessage("Service started: " & ServiceName, True)
                Return
            Catch ex As Exception
                LogMessage("Unable to start service: " & ServiceName, True)
                Return
            End Try

        Catch ex As Exception
            LogMessage("RestartService: " & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Makes up to 20 rounds. Each round calls Kill on every process named ProcesName, polls every
    ''' 500 ms for up to 30 lTimer ticks until the service reports Stopped, then pauses a second.
    ''' Kill failures are logged and the round goes on. Success in the first round logs "after 0
    ''' retries". If all rounds fail, count reaches 0 and the result is False, after roughly 20 × 31
    ''' seconds.
    ''' </summary>
    Private Function KillProces(ByVal ProcesName As String) As Boolean
        Try
            Dim count As Integer = 20
            LogMessage("Killing service: " & ProcesName & ".exe")

            While count > 0
                For Each oProces As Process In Process.GetProcessesByName(ProcesName)
                    Try
                        oProces.Kill()
                    Catch ex As Exception
                        LogMessage("No permission to stop service: " & ProcesName, True)
                    End Try
                Next

                gTimer = 0 : lTimer.Start()
                While ProcesRunning(ProcesName) And gTimer < 30
                    System.Threading.Thread.Sleep(500)
                    System.Windows.Forms.Application.DoEvents()
                End While
                lTimer.Stop()

                If Not ProcesRunning(ProcesName) Then
                    Exit While
                End If

                'Not stopped:
                count -= 1
                System.Threading.Thread.Sleep(1000)
            End While

            'Check status:
            If count = 0 Then
                LogMessage("Unable kill service: " & ProcesName)
                Return False
            Else
                LogMessage("Service killed: " & ProcesName & " after " & (20 - count).ToString & " retries")
                Return True
            End If

        Catch ex As Exception
            LogMessage("KillProces: " & ex.Message, True)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' An exception, including one for an unknown service name, is logged and read as not running,
    ''' so the wait loops in RestartService and KillProces end at once.
    ''' </summary>
    Private Function ProcesRunning(ByVal ProcesName As String) As Boolean
        Try
            ' The service controller's status, as frmMain reads it: a service's process need not carry
            ' its name (under Mono it is "mono").
            Using sControl As New ServiceProcess.ServiceController
                sControl.MachineName = "."
                sControl.ServiceName = ProcesName
                ' Every state but Stopped counts as running, so the wait goes on while the service
                ' is still stopping.
                If sControl.Status <> ServiceProcess.ServiceControllerStatus.Stopped Then
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            LogMessage("ProcesRunning: " & ex.Message, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends one line, made of the current date and time, a comma and the message, to
    ''' RDP_DEBUG.LOG in the startup folder using Encoding.Default. The file is opened and closed on
    ''' every call. Any write failure is swallowed, so logging never raises.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, Optional ByVal bForce As Boolean = False)
        Try
            If gDEBUG = True Or bForce Then
                Using w As New StreamWriter(Application.StartupPath & "\" & "RDP_DEBUG.LOG", True, System.Text.Encoding.Default)
                    w.WriteLine(Now.ToString & ", " & strMessage)
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires once per second while lTimer runs. Only this handler increments gTimer, and the wait
    ''' loops reset it.
    ''' </summary>
    Private Sub lTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles lTimer.Elapsed
        gTimer += 1
    End Sub

    ''' <summary>
    ''' A file whose first line is exactly "[SECTION]" counts as plain text. Anything else counts as
    ''' encrypted, including an empty file, whose first ReadLine is Nothing. A file that cannot be
    ''' read counts as not encrypted, so it is left untouched.
    ''' </summary>
    Private Function isEncrypted(ByVal strFilename As String) As Boolean
        Try
            'File contains encrypted content?
            Using fSrc As New StreamReader(strFilename, System.Text.Encoding.Default)
                If fSrc.ReadLine = "[SECTION]" Then
                    Return False
                Else
                    Return True
                End If
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the whole file, decrypts it with the key from GetMachineID, and overwrites the file
    ''' with the result in Encoding.Default. Any failure before the write leaves the file unchanged,
    ''' since writing starts only after decryption has returned text.
    ''' </summary>
    Private Sub DecryptFile(ByVal strFilename As String)
        Try
            If Not isEncrypted(strFilename) Then Return
            Dim strContent As String = ""

            'Read File:
            Using myFile As New StreamReader(strFilename, System.Text.Encoding.Default)
                strContent = myFile.ReadToEnd
            End Using
            'Create:
            strContent = modEncryption.DecryptString128Bit(strContent, GetMachineID)
            ' Text that does not decrypt (a plain file the check above took for encrypted) is kept.
            If strContent = "" Then Return
            Using myFile As New StreamWriter(strFilename, False, System.Text.Encoding.Default)
                myFile.Write(strContent)
            End Using
        Catch ex As Exception
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Enumerates every Win32_NetworkAdapterConfiguration instance through WMI. Each pass
    ''' overwrites strID, so only the MAC address of the last adapter enumerated is kept, and the
    ''' machine name is appended to it. A null MACAddress makes ToString throw, and then the result
    ''' is the machine name alone; the same holds when no adapter is found.
    ''' </summary>
    Private Function GetMachineID() As String
        Dim strID As String = String.Empty
        Try
            Dim query As New Management.SelectQuery("Win32_NetworkAdapterConfiguration")
            Dim search As New Management.ManagementObjectSearcher(query)
            Dim info As Management.ManagementObject
            For Each managementObj As Management.ManagementBaseObject In search.Get
                info = managementObj
                strID = info("MACAddress").ToString
            Next
            Return strID & Environment.MachineName
        Catch ex As Exception
            Return Environment.MachineName
        End Try
    End Function

    ''' <summary>
    ''' Decrypts each existing per-daemon file Config\&lt;ConfigIni&gt;&lt;i&gt;.ini for i from 1 to
    ''' NumDaemons, then the shared INI. There is one progress step per file, so the maximum is
    ''' NumDaemons + 1. Daemon steps advance even when the file is missing, while the shared-INI
    ''' step advances only when that file exists.
    ''' </summary>
    Private Sub DecryptConfiguration()
        Using fMessage As New frmMessage
            Try
                fMessage.lblMessage.Text = "Decrypt configuration content"
                fMessage.pbProgress.Maximum = gInfo.NumDaemons + 1
                fMessage.Show()
                fMessage.Refresh()

                For i As Integer = 1 To gInfo.NumDaemons
                    fMessage.pbProgress.Value += 1
                    fMessage.pbProgress.Refresh()
                    If IO.File.Exists(Application.StartupPath & "\Config\" & gInfo.ConfigIni & i.ToString & ".ini") Then
                        If isEncrypted(Application.StartupPath & "\Config\" & gInfo.ConfigIni & i.ToString & ".ini") Then
                            DecryptFile(Application.StartupPath & "\Config\" & gInfo.ConfigIni & i.ToString & ".ini")
                        End If
                    End If
                Next
                If IO.File.Exists(Application.StartupPath & "\Config\" & gInfo.SharedIni) Then
                    fMessage.pbProgress.Value += 1
                    fMessage.pbProgress.Refresh()
                    If isEncrypted(Application.StartupPath & "\Config\" & gInfo.SharedIni) Then
                        DecryptFile(Application.StartupPath & "\Config\" & gInfo.SharedIni)
                    End If
                End If

            Catch ex As Exception
                LogMessage("DecryptConfiguration: " & ex.Message, True)
                Return
            End Try
        End Using
    End Sub

    Friend Sub SetAccessControl()
        Try
            ' Stores the word "trial", encrypted with the machine ID, as Password under
            ' HKLM\SOFTWARE\<Company>\<ProductNameShort>. The dialog loop below only exits when
            ' frmChangePassword closes with OK, and every other result shows the warning and opens
            ' it again.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\" & "SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort, "Password", modEncryption.EncryptString128Bit("trial", GetMachineID))
            Do
                ' Disposing the VB default instance makes the next reference create a fresh form,
                ' so every pass opens a new dialog.
                frmChangePassword.Dispose()
                If frmChangePassword.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Exit Do
                End If
                MessageBox.Show("Information could not be saved. Only for 64 bit systems.", "Status", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Loop
            ' The chosen password is read from the default instance after ShowDialog returned OK.
            ' It is encrypted with a key made of a fixed prefix followed by the machine ID and
            ' stored under the Wow6432Node path; the form is disposed only after this read.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\" & gInfo.Company & "\" & gInfo.ProductNameShort, "Password", modEncryption.EncryptString128Bit(frmChangePassword.Password, "ENCRYPTION_KEY_PLACEHOLDER" & GetMachineID))
            MessageBox.Show("Configuration saved.", "Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmChangePassword.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the URL, a second page and the error text from the full command-line string, then
    ''' loads the URL in a WebBrowser that is not placed on any form. The result is 1 when the error
    ''' text appears on a loaded page, otherwise the load time in milliseconds, and -1 on an
    ''' exception.
    ''' </summary>
    Private Function WebLoginTest() As Integer
        Try
            ' Each value is the whole command line with one regex match removed: just "-url=" for
            ' the URL, and everything from "-file=" or "-error=" to the end of the line for the
            ' other two.
            Dim strURL As String = Regex.Replace(Command(), "-url=", "", RegexOptions.IgnoreCase)
            Dim strSearchText As String = Regex.Replace(Command(), "-file=.*", "", RegexOptions.IgnoreCase)
            ErrorText = Regex.Replace(Command(), "-error=.*", "", RegexOptions.IgnoreCase)
            If Not strURL = "" Then
                myBrowser = New System.Windows.Forms.WebBrowser
                Dim mStart As DateTime = Now : bDone = False
                myBrowser.Navigate(strURL)
                ' There is no timeout; the loop ends only when DocumentCompleted fires.
                While bDone = False
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(50)
                End While
                Dim interval As TimeSpan = Now.Subtract(mStart)
                If Not retCode = 1 Then
                    ' Hours of the TimeSpan are dropped. For example, 1 min 2.345 s gives 60000 +
                    ' 2000 + 345 = 62345.
                    retCode = interval.Minutes * 60000 + (interval.Seconds * 1000) + interval.Milliseconds
                    System.Threading.Thread.Sleep(1000)

                    If Not strSearchText = "" Then
                        ' The second page loads through the same handler, so finding ErrorText
                        ' there overwrites the timing with 1.
                        bDone = False : myBrowser.Navigate(strSearchText)
                        While bDone = False
                            Application.DoEvents()
                            System.Threading.Thread.Sleep(50)
                        End While
                    End If
                End If
            End If

        Catch ex As Exception
            LogMessage("WebLoginTest: " & ex.Message, True)
            retCode = -1
        Finally
            ' Runs on every path, so the control is released and the current retCode becomes the
            ' result even after an exception.
            myBrowser.Dispose()
            WebLoginTest = retCode
        End Try
    End Function

End Module
