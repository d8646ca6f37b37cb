' Runs a TCP listener whose accepted client is served by a modServer object on a background
' thread, and runs a timed database pass that records the status of local Windows services.
' StartServer reads the port and bind address from HKLM\SOFTWARE\<Company>\<ProductNameShort>,
' then calls ConfigurationLoad to fill presetTRACKING from an INI-style file beside the
' executable. UpdateFlowStatus needs that preset and gInfo, so it runs once synchronously and then
' every 10 seconds from statusTimer. The accept loop then replaces the worker whenever its Status
' turns False.
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.ServiceProcess

Module modMain

    ''' <summary>
    ''' Only dbOdbc and dbSQLserver are ever assigned by ConfigurationLoad or handled by
    ''' UpdateFlowStatus.
    ''' </summary>
    Friend Enum DatabaseDriver
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3
        dbmsOracle = 4
        dbAccess = 5
        dbRecordset = 6
        dbText = 7
    End Enum

    'Global variables
    Public gInfo As ProductInfo
    ''' <summary>
    ''' The wait loop in StartServer runs while this is True; it is set True only after the first
    ''' worker thread starts.
    ''' </summary>
    Friend gRunning As Boolean
    Private gTimer As Integer
    Private WithEvents lTimer As System.Timers.Timer
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread, so UpdateFlowStatus runs
    ''' concurrently with the accept loop.
    ''' </summary>
    Private WithEvents statusTimer As System.Timers.Timer
    Private gReadLogsize As Long

    ''' <summary>
    ''' Shared between ConfigurationLoad, which writes it, and UpdateFlowStatus, which reads it on
    ''' the timer thread.
    ''' </summary>
    Private presetTRACKING As clsDBpreset

    ''' <summary>
    ''' A module's constructor runs once before any of its members is first used, so the timers and
    ''' preset exist before Main runs; the log read size is 1024 * 40 = 40960 bytes.
    ''' </summary>
    Sub New()

        'Timer for per-second operations (not used currently)
        gTimer = 0
        lTimer = New System.Timers.Timer(1000.0)

        statusTimer = New System.Timers.Timer(1000.0 * 10)

        'Max logfile read size (bytes)
        gReadLogsize = 1024 * 40

        presetTRACKING = New clsDBpreset
    End Sub

    ''Program entry point
    Public Sub Main()

        StartServer()

    End Sub


    ''Start the SOCKS server
    Friend Sub StartServer()

        Dim svr As modServer
        Dim lSocket As System.Net.Sockets.Socket
        Dim aSocket As System.Net.Sockets.Socket
        Dim socketThread As System.Threading.Thread

        Dim listenIP As System.Net.IPAddress
        Dim listenPort As String
        Dim iep As System.Net.IPEndPoint

        Try
            gInfo = New ProductInfo

            ' If the registry key is absent, OpenSubKey returns Nothing and GetValue throws, which
            ' the Catch below logs before ending the process.
            Dim portValue As Object = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "", False).GetValue("Port")

            ' End terminates the whole process at once, with no further cleanup in this routine.
            If portValue Is Nothing Then
                Log("")
                End
            End If

            listenPort = portValue.ToString()

            If listenPort = "" Then
                Log("")
                End
            End If

            ' This value is later parsed as the IPv4 address to bind, not as a file path.
            Dim path As String = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "", False).GetValue("Path")

            If path = "" Then
                Log("registry path not set")
                End
            End If

            ' Must precede UpdateFlowStatus, which reads the driver and credentials this stores in
            ' presetTRACKING.
            ConfigurationLoad(String.Concat(System.Windows.Forms.Application.StartupPath, "\" & gInfo.SharedIni))

            UpdateFlowStatus()
            statusTimer.Start()

            'IP address and socket to listen on
            listenIP = System.Net.IPAddress.Parse(path)
            ' Both IPAddress.Parse and Integer.Parse throw on malformed text; the Catch logs the
            ' message and ends the process.
            iep = New System.Net.IPEndPoint(listenIP, Integer.Parse(listenPort))
            lSocket = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)

            Log(String.Concat("SOCKS proxy listening for connections at ", path, " on port ", listenPort))
            lSocket.Bind(iep)
            ' Up to 20 pending connections queue while the loop below is busy.
            lSocket.Listen(20)

            ' Blocks until the first client connects.
            aSocket = lSocket.Accept()

            'Once the proxy client connects, modServer will do the work
            svr = New modServer(aSocket)

            socketThread = New System.Threading.Thread(AddressOf svr.HandleConnection)
            ' A background thread does not keep the process alive once the main thread exits.
            socketThread.IsBackground = True
            socketThread.Priority = ThreadPriority.BelowNormal
            socketThread.Start()

            gRunning = True

            'Wait while process runs
            Do While gRunning = True
                ' Polled every 50 ms; when the worker reports False it is aborted and the loop
                ' blocks in Accept until the next client, so this loop keeps at most one worker
                ' running and does nothing else while waiting.
                If svr.Status = False Then
                    socketThread.Abort()
                    aSocket = lSocket.Accept()
                    svr = New modServer(aSocket)
                    socketThread = New System.Threading.Thread(AddressOf svr.HandleConnection)
                    socketThread.IsBackground = True
                    socketThread.Priority = ThreadPriority.BelowNormal
                    socketThread.Start()
                End If
                System.Threading.Thread.Sleep(50)
                ' Pumps any pending Windows messages on the main thread between polls.
                System.Windows.Forms.Application.DoEvents()
            Loop

        Catch ex As Exception
            Log(ex.Message)
            End
        End Try

    End Sub


    'Check the Windows service status (running, installed...)
    Friend Function ServiceStatus(ByVal strService As String) As System.ServiceProcess.ServiceControllerStatus
        Dim sc As System.ServiceProcess.ServiceController


        ' MachineName "." targets the local computer.
        sc = New System.ServiceProcess.ServiceController()
        sc.ServiceName = strService

        sc.MachineName = "."

        ' Reading Status throws when no service has this name; inside UpdateFlowStatus that ends
        ' the whole pass in its Catch.
        Return sc.Status

    End Function


    'Determine if a Windows service is installed
    Private Function ServiceInstalled(ByVal strServiceName As String) As Boolean
        Dim sc As System.ServiceProcess.ServiceController
        Dim status As System.ServiceProcess.ServiceControllerStatus


        ' Installation is tested by reading Status: success returns True, while the exception for
        ' an unknown service maps to False, and the controller is disposed on both paths.
        sc = New System.ServiceProcess.ServiceController()
        sc.ServiceName = strServiceName
        sc.MachineName = "."

        Try
            status = sc.Status
            sc.ServiceName = strServiceName
            sc.Dispose()
            Return True

        Catch ex As Exception
            sc.Dispose()
            Return False
        End Try

    End Function


    'Determine if a Windows service is disabled (i.e. will not automatically start)
    Private Function ServiceDisabled(ByVal strServiceName As String) As Boolean
        ' In the Services registry key, a Start value of 4 is the disabled start type; automatic
        ' (2) and manual (3) return False.
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Start", "") = 4 Then
            Return True
        Else
            Return False
        End If
    End Function


    'Once-per-second tasks (like flushing the log to disk)(Not used currently)
    Private Sub lTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles lTimer.Elapsed

        gTimer += 1

    End Sub

    Private Sub statusTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles statusTimer.Elapsed

        ' Each tick repeats the pass on the current preset; a pass's failure is only logged, so
        ' the next tick tries again.
        UpdateFlowStatus()

    End Sub


    Private Sub UpdateFlowStatus()

        Try
            ' oDatabase is late-bound, so member names are resolved only at run time, and a
            ' misspelled member fails only when called.
            Dim oDatabase As Object = New Object

            ' For any other driver oDatabase stays a plain Object, so the late-bound Connect call
            ' throws and the pass is logged as a process error.
            Select Case presetTRACKING.dbDriver
                Case DatabaseDriver.dbOdbc
                    oDatabase = New DatabaseODBC
                    oDatabase.dbDSN = presetTRACKING.dbDSN
                    oDatabase.dbUID = presetTRACKING.dbUID
                    oDatabase.dbPWD = presetTRACKING.dbPWD
                    oDatabase.dbDB = presetTRACKING.dbDB

                Case DatabaseDriver.dbSQLserver
                    oDatabase = New DatabaseSQLSERVER
                    oDatabase.dbServer = presetTRACKING.dbServer
                    oDatabase.dbUID = presetTRACKING.dbUID
                    oDatabase.dbPWD = presetTRACKING.dbPWD
                    oDatabase.dbDB = presetTRACKING.dbDB
                    oDatabase.dbUseLogonIdentity = presetTRACKING.dbUseLogonIdentity
                    oDatabase.dbPersistSecurityInfo = presetTRACKING.dbPersistSecurityInfo

            End Select

            ' Flow: connect, run a query keyed by this machine's name, then for each returned row
            ' check the service named by gInfo.ServiceName plus a row field and run a follow-up
            ' statement.
            If oDatabase.Connect Then
                If oDatabase.Execute("" & System.Environment.MachineName & "") Then
                    Do While oDatabase.Recordset.Read
                        Select Case ServiceStatus(gInfo.ServiceName & oDatabase.Fields()("").ToString())
                            Case ServiceControllerStatus.Running
                                ' A failed statement is logged with the driver's LastError and the
                                ' loop continues with the next row.
                                If Not oDatabase.Execute("" & System.Environment.MachineName & "" & oDatabase.Fields()("") & "") Then
                                    Log("" & oDatabase.LastError)
                                End If

                            Case ServiceControllerStatus.Stopped
                                If Not oDatabase.Execute("" & System.Environment.MachineName & "" & oDatabase.Fields()("") & "") Then
                                    Log("" & oDatabase.LastError)
                                End If
                                ' Only the Stopped case runs two statements per row.
                                If Not oDatabase.Execute("" & oDatabase.Fields()("") & "" & oDatabase.Fields()("") & "") Then
                                    Log("" & oDatabase.LastError)
                                End If

                            Case Else
                                If Not oDatabase.Execute("" & System.Environment.MachineName & "" & oDatabase.Fields()("") & "") Then
                                    Log("" & oDatabase.LastError)
                                End If

                        End Select
                    Loop
                End If
            End If

            ' Reached whether or not Connect or the first Execute succeeded.
            oDatabase.Disconnect()

        Catch ex As Exception
            Log("PROCESS ERROR: " & ex.Message)
        End Try

    End Sub


    ''Read the proxy configuration file
    Friend Sub ConfigurationLoad(ByVal strConfigFile As String)

        Try

            Dim sr As System.IO.StreamReader
            Dim sSection As String = Nothing
            Dim sKey As String = Nothing
            Dim raw As String = Nothing
            Dim sLine As String
            Dim fields() As String


            'Quick check: test the config file exists and can be read
            If Not System.IO.File.Exists(strConfigFile) Then
                Exit Sub
            End If

            ' Encoding.Default reads the file in the system's ANSI code page.
            sr = New System.IO.StreamReader(strConfigFile, System.Text.Encoding.Default)

            Do While Not sr.Peek = -1   'i.e. "Do While Not EOF()
                sLine = sr.ReadLine()

                If Regex.IsMatch(sLine, "") Then
                    ' Lines are read in order; a header line sets the section applied to the key
                    ' lines after it.
                    sSection = Regex.Replace(sLine, "", "")
                ElseIf sSection <> "" AndAlso Not Regex.IsMatch(sLine, "") Then
                    ' Keys are upper-cased so that matching them is case-insensitive.
                    sKey = Regex.Replace(sLine, "", "").ToUpper()
                    raw = Regex.Replace(sLine, "", "")

                    Select Case sSection
                        Case ""
                            Select Case sKey
                                Case ""
                                    ' A limit of -1 splits on every delimiter, and
                                    ' CompareMethod.Text matches the delimiter case-insensitively.
                                    fields = Split(raw, "", -1, CompareMethod.Text)
                                    If fields.Length > 6 AndAlso fields(0) = "" Then
                                        ' If field 1 matches neither case, dbDriver keeps its
                                        ' previous value; when several lines match, the last one
                                        ' read wins.
                                        Select Case fields(1)
                                            Case ""
                                                presetTRACKING.dbDriver = DatabaseDriver.dbOdbc
                                            Case ""
                                                presetTRACKING.dbDriver = DatabaseDriver.dbSQLserver
                                        End Select

                                        presetTRACKING.dbMDB = fields(2)
                                        presetTRACKING.dbDSN = fields(3)
                                        presetTRACKING.dbUID = fields(4)
                                        presetTRACKING.dbPWD = fields(5)
                                        presetTRACKING.dbDB = fields(6)
                                        ' CInt and CBool throw on unconvertible text; fields
                                        ' assigned before the failing one remain set, and the
                                        ' Catch logs the message and stops reading.
                                        presetTRACKING.dbConnectionTimeout = CInt(fields(7))
                                        presetTRACKING.dbQueryTimeout = CInt(fields(8))
                                        presetTRACKING.dbDescription = fields(9)
                                        presetTRACKING.dbServer = fields(10)
                                        presetTRACKING.dbUseLogonIdentity = CBool(fields(11))
                                        presetTRACKING.dbPersistSecurityInfo = CBool(fields(12))
                                        presetTRACKING.dbTrustedConnection = CBool(fields(13))
                                    End If
                            End Select
                    End Select
                End If
            Loop

            sr.Close()

        Catch ex As Exception
            Log("" & ex.Message)
        End Try

    End Sub

End Module
