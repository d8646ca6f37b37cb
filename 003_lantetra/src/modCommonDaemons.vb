' Runs the Windows service daemon: Main builds the product info and calls Initialize, which checks
' an encrypted first-run date stored in the registry, refuses to start if any process named fstd1
' through fstd30 is running or if the executable path lacks the service name, then loads
' configuration through Reload and enters the main event loop. While running, TaskCheckTimer
' drives TaskCheck, which repeats the same date and process checks after a random number of ticks
' and, on failure, waits a minute and stops its own service. The module-level fields hold state
' shared across these routines, such as gRunning, gAbort and the workflow collection. Option
' Strict Off is what lets the registry values held in Object variables be compared with strings.
Option Strict Off
Option Explicit On

Imports lantetra.modCommonAll
Imports lantetra.modDatabaseObjects
Imports lantetra.myCrypto
Imports System
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Timers
Imports System.Data
Imports System.Math
Imports System.Security.Cryptography
Partial Module modCommonDaemons
    Public Const MAINKEY As String = "YOUR_MAIN_KEY"
    ''' <summary>
    ''' TaskCheckCount counts timer ticks since the last full check, and TaskCheckMax is the tick
    ''' count that triggers the next one; both start at zero, so the first tick already runs a
    ''' check.
    ''' </summary>
    Friend TaskCheckMax As Short
    Friend TaskCheckCount As Short
    Public Const MAINNAME As String = "Daemon"
    Friend gActiveWorkflow As clsWorkflow
    Private gOnError As Boolean
    Private aRunHours() As String
    ''' <summary>
    ''' aRunHours holds "00" through "23" and aRunMinutes holds "00" through "55" in 5-minute steps;
    ''' both are filled in Initialize.
    ''' </summary>
    Private aRunMinutes() As String

    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function IsWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    ''' <summary>
    ''' Fires about every 54.3 seconds, so a check that waits 23 to 74 ticks runs roughly every 21
    ''' to 67 minutes.
    ''' </summary>
    Friend WithEvents TaskCheckTimer As New Timers.Timer(54298.0#)
    Friend bRunMonitor As Boolean = True
    Private myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
    Private PWIDENT As String = "_$PW$_"

    ' 2007-09-17: Errorcode variables
    Friend gRunning As Boolean = False
    Friend gStopped As Boolean = False

    ' Variables for command interpreter
    Private gForNextValue As String = ""
    Friend gForEachValue As String = ""
    Private gErrorMessage As String = ""
    Private gErrorCounter As Integer = 0
    Private gProcessedFilesCounter As Long = 0
    Private gHotFolder As String = ""


    ' File-Delete- and -Move functions
    Private gMoveFileList As New Collection
    Private gDeleteFileList As New Collection
    Private gErrorList As New Collection

    ' Error-handling
    Friend gLastCommand As String = ""
    Private gErrorID As String = ""
    Private gSaveErrors As Boolean = False
    Private gCommandID As String = ""
    Friend gAbort As Boolean = False
    Private gCommandActive As Boolean = False

    Friend gCommandPlugin As String = ""


    ' Time-settings
    Private gStartTime As Date = Now
    Private lACRlist As String = ""

    Friend gAutoLog As Boolean = True

    Friend gPlugins As New Collection

    Public Sub Main()
        gInfo = New ProductInfo()
        Initialize()
    End Sub

    ''' <summary>
    ''' On Error Resume Next means that a failing registry read or decryption does not end the
    ''' handler; execution continues with the next statement.
    ''' </summary>
    Friend Sub TaskCheck() Handles TaskCheckTimer.Elapsed
        On Error Resume Next

        TaskCheckCount = TaskCheckCount + 1
        If TaskCheckCount >= TaskCheckMax Then
            Dim TaskCrypt As New myCrypto.myEncryption
            Dim sreg As Object = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & Replace(CStr(My.Application.Info.Version.ToString), ".", ""))
            ' If there is no stored date yet, the current time is encrypted and written, then read
            ' back, so the check below always has a value to decrypt.
            If sreg Is Nothing = True Or sreg = "" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion", "MenuPos" & Replace(CStr(My.Application.Info.Version.ToString), ".", ""), TaskCrypt.EncryptData(System.DateTime.Now.ToString))
                sreg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & Replace(CStr(My.Application.Info.Version.ToString), ".", ""))
            End If
            ' Fails when more than 15 days have passed since the stored date, or when the stored
            ' date lies in the future, which is the case if the clock has been set back.
            If DateDiff(DateInterval.Day, CDate(TaskCrypt.DecryptData(CStr(sreg))), System.DateTime.Now) > 15 Or DateDiff(DateInterval.Day, CDate(TaskCrypt.DecryptData(CStr(sreg))), System.DateTime.Now) < 0 Then
                LogMessage(">>> ERROR: No valid license found! Shutting down in 60 seconds.....", LogMessageEnum.eSystemNormal, True)
                LogEvent("Trial-period has expired!", EventLogEntryType.Error)
                TaskCrypt = Nothing
                GoTo ShutMeDown
            Else
                TaskCrypt = Nothing

                ' Looks for processes named fstd1 through fstd30; finding any one of them triggers
                ' the shutdown.
                For loopcntr As Integer = 1 To 30
                    If Process.GetProcessesByName("fstd" & loopcntr.ToString).Length > 0 Then
                        LogMessage(">>> ERROR: FST-Pro v6 daemon found running!", LogMessageEnum.eSystemError, True)
                        LogEvent("FST-Pro v6 daemon found running!", EventLogEntryType.Error)
                        GoTo ShutMeDown
                    End If
                Next

                TaskCheckCount = 0
                Randomize()
                ' Int(Rnd*53) gives 0 to 52, a second Rnd scales that down, and 23 is added, so
                ' the limit is 23 to 74. With both Rnd values at 0.5: Int(26.5)=26, 0.5*26=13,
                ' 13+23=36 ticks.
                TaskCheckMax = CShort(Int(Rnd(1) * Int(Rnd(1) * 53) + 23))

            End If
        End If

        Exit Sub

' Stops the timer so that no further checks fire, waits the 60 seconds the log message announces,
' sets the abort and running flags, then stops this instance's service on the local machine (".").
ShutMeDown:
        TaskCheckTimer.Stop()
        Threading.Thread.Sleep(60000)
        gAbort = True
        gRunning = False
        Dim ctlController As New System.ServiceProcess.ServiceController
        ctlController.MachineName = "."
        ctlController.ServiceName = gInfo.ServiceName & dInstance
        ctlController.Stop()
    End Sub

    ''' <summary>
    ''' Returns True only after every check passes and the configuration has loaded and the event
    ''' loop has been entered; any runtime error jumps to ErrorHandler and returns False.
    ''' </summary>
    Friend Function Initialize() As Boolean
        On Error GoTo ErrorHandler

        gInfo = New ProductInfo()

        Dim tmp As String = myAssembly.ToString()
        Dim aInstance() As String = tmp.Split(",")
        ' The assembly's full name is split at commas, and its first part, the simple name, loses
        ' the service-name prefix. For example, with a service name of "Svc" and an assembly named
        ' "Svc2", dInstance becomes "2".
        dInstance = Right(aInstance(0), Len(aInstance(0)) - gInfo.ServiceName.Length)

        ' Check license
        Dim crypt As New myCrypto.myEncryption
        ' CreateSubKey opens the key, and makes it where the system has none yet (Mono's registry).
        Dim reg As Object = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion").GetValue("MenuPos" & gInfo.ApplicationVersion)
        ' Reads "MenuPos" plus gInfo.ApplicationVersion; when the value is absent or empty, the
        ' current time is stored encrypted first, as in TaskCheck.
        If reg Is Nothing = True Or reg = "" Then
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion", "MenuPos" & gInfo.ApplicationVersion, crypt.EncryptData(System.DateTime.Now.ToString))
            reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & gInfo.ApplicationVersion)
        End If
        ' Uses the same 15-day window as TaskCheck: negative or over-15-day differences fail, so
        ' days 0 through 15 pass.
        If DateDiff(DateInterval.Day, CDate(crypt.DecryptData(CStr(reg))), System.DateTime.Now) > 15 Or DateDiff(DateInterval.Day, CDate(crypt.DecryptData(CStr(reg))), System.DateTime.Now) < 0 Then
            LogEvent("Trial-period has expired!", EventLogEntryType.Error)
            Return False
        Else
            gInfo.DBO = True
            crypt = Nothing

            For loopcntr As Integer = 1 To 30
                If Process.GetProcessesByName("fstd" & loopcntr.ToString).Length > 0 Then
                    LogEvent("FST-Pro v6 daemon found running!", EventLogEntryType.Error)
                    Return False
                End If
            Next

            ' The running executable's path must contain the service name plus the instance suffix
            ' derived above.
            If Not Application.ExecutablePath.Contains(gInfo.ServiceName & dInstance) Then
                LogEvent("Illegal executable name!", EventLogEntryType.Error)
                Return False
            End If


            ' Here we know everything is fine, so we can startup the services

            ' The global flag that indicates, the uxe is running as a daemon.
            ' It is important wether the file server components can create a link-
            ' button for database inject, because in the daemon there MUST NOT BE
            ' any button!
            isDaemon = True

            gInfo.StartupDir = Path.GetDirectoryName(myAssembly.Location)
            ' Builds the per-instance ini path: StartupDir\Config\ followed by the ini name, the
            ' instance suffix and ".ini".
            gInifile = gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & dInstance & ".ini"

            ' Cleaning "File Distributor"-Entries from registry
            CleanFileDistributorRegistry()

            ReDim aRunHours(23)
            ReDim aRunMinutes(11)
            ' Fills the 12 slots "00", "05" through "55".
            For intMinutes As Short = 0 To 55 Step 5
                ' Fills the 12 slots "00", "05" through "55". intMinutes / 5 is a Double that
                ' converts exactly, since every step is a multiple of 5.
                aRunMinutes(intMinutes / 5) = intMinutes.ToString().PadLeft(2, "0")
            Next

            For intHours As Short = 0 To 23 Step 1
                aRunHours(intHours) = intHours.ToString().PadLeft(2, "0")
            Next

            ' load configuration
            Reload()

            ' Called after Reload, so the configuration and workflows are loaded before the event
            ' loop starts.
            RunMainEventLoop(False)

            ' Tadaaaaaaaaa.....
            Return True
        End If


' Clears gRunning and sets gStopped so that other code sees the daemon as not running.
ErrorHandler:
        LogEvent("Critical error during Initialization! " & Err.Description, EventLogEntryType.Error)
        gRunning = False
        gStopped = True
        Return False
    End Function

    ''' <summary>
    ''' Appends one timestamped line to a fixed file, opening and closing the writer on every call.
    ''' </summary>
    Friend Sub LogDebug(ByVal strMessage As String)
        Dim oStreamWriter As StreamWriter

        oStreamWriter = New StreamWriter("c:\fstpdebug.log", True, System.Text.Encoding.Default)
        ' test the file writing
        oStreamWriter.WriteLine("[" & DateTime.Now.ToString & "] " & strMessage)
        oStreamWriter.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the in-memory configuration, workflows, plugins and triggers, then renumbers the
    ''' workflows; any error is written to the event log, and the routine then ends.
    ''' </summary>
    Private Sub Reload()

        On Error GoTo ErrorHandler

        ' Reset gDatabasePresets
        gDatabasePresets = New Collection

        ' The shared ini is loaded first and the instance ini second, so the order of the two
        ' calls is fixed.
        ConfigurationLoad(gInfo.StartupDir & "\Config\" & gInfo.SharedIni, True)
        ConfigurationLoad(gInifile, False)

        ' Replace variables in directories
        gConfiguration.LogDirectory = CommandInterpreter(gConfiguration.LogDirectory)

        ' Replace variables in table names
        gConfiguration.LogTable = CommandInterpreter(gConfiguration.LogTable)
        gConfiguration.LogQueryTable = CommandInterpreter(gConfiguration.LogQueryTable)

        ' Remove workflow from collection, when "-f <file>" is used
        If gWorkflows.Count > 2 Then
            Dim intCollLoop As Integer
            ' Remove all workflows except ID 1 and 2
            For intCollLoop = gWorkflows.Count To 3 Step -1
                gWorkflows.Remove(intCollLoop)
            Next
        End If


        ' Log2DB is disabled during reload
        Dim bLogDB As Boolean = gConfiguration.Log2Database
        ' Logging to the database is switched off while the startup banner and plugins load, and
        ' the previous setting is restored after renumbering.
        gConfiguration.Log2Database = False

        LogMessage("=======================================================================", LogMessageEnum.eSystemNormal, True)
        LogMessage(">>> " & gInfo.ProductName & " v" & Application.ProductVersion & " starting.....", LogMessageEnum.eSystemNormal, True)

        If gInfo.isTrial = True Then
            LogMessage(">>> ***TRIAL-VERSION***", LogMessageEnum.eSystemNormal, True)
            LogMessage(">>> Maximum runtime of daemon is 60 minutes!", LogMessageEnum.eSystemNormal, True)
        End If

        If gInfo.isBeta = True Then
            LogMessage(">>> ***BETA-VERSION***", LogMessageEnum.eSystemNormal, True)
        End If

        ' Load plugins
        LoadPlugins()
        LoadTriggers()

        Dim intLoop As Integer
        Dim objWF As clsWorkflow

        ' -----------------------------------------
        ' Reorganize ID and INDEX in FlexWorkflows
        ' -----------------------------------------
        intLoop = 1
        ' First give the common FlexWorkflows
        For Each objWF In gWorkflows
            ' IDs skip separators and go to non-shared workflows first, then to shared ones. For A
            ' (non-shared), a separator, B (shared) and C (non-shared), A gets ID 1, C gets 2 and
            ' B gets 3.
            If objWF.isShared = False And objWF.Enabled <> enumEnabled.eSeparator Then
                objWF.ID = intLoop
                intLoop = intLoop + 1
            End If
        Next
        ' Then give the shared FlexWorkflows
        For Each objWF In gWorkflows
            If objWF.isShared = True And objWF.Enabled <> enumEnabled.eSeparator Then
                objWF.ID = intLoop
                intLoop = intLoop + 1
            End If
        Next
        ' At last the INDEX
        intLoop = 1
        ' Index numbers every workflow, separators included, in collection order, so the example
        ' gives 1 to 4; each workflow's ParentScanner is also reset to none.
        For Each objWF In gWorkflows
            objWF.Index = intLoop
            objWF.ParentScanner = eParentScanner.eNone
            intLoop = intLoop + 1
        Next

        ' Enable Log2DB again
        gConfiguration.Log2Database = bLogDB

        Exit Sub

ErrorHandler:
        LogEvent(Err.Description, EventLogEntryType.Error)
    End Sub

End Module
