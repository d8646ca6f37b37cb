Imports Briderix.PowerTCP.Ftp
Imports System.IO
Imports System.Text
Module modFTPcommon

    ''' <summary>
    ''' Download candidates gathered by GetListing: directories, files and links, each held as a
    ''' clsFileInfo and appended in listing order. Collection indexes start at 1, and the counting
    ''' and cleanup loops in RunFTPdownload rely on that.
    ''' </summary>
    Private lFileList As New Collection
    ''' <summary>
    ''' Second listing, filled only by FileStable and compared against the first to see whether a
    ''' file changed while waiting. It is replaced by a new empty Collection on each check.
    ''' </summary>
    Private lStableList As New Collection
    ''' <summary>
    ''' Regular expression tested with Regex.IsMatch against file and link names. IsMatch accepts a
    ''' match anywhere in the name, so a pattern like \.txt also accepts report.txt.bak unless it is
    ''' anchored.
    ''' </summary>
    Private lSearchPattern As String
    ''' <summary>
    ''' Counts only files that GetFile actually fetched; files skipped as unstable or already
    ''' present are not counted. The total selects the singular or plural summary line.
    ''' </summary>
    Private lFileCounter As Integer = 0
    Private lCheckStableTime As Boolean = False
    ''' <summary>
    ''' Wait in seconds before FileStable takes its second listing; together with lCheckStableTime
    ''' it comes from Data(31) and Data(32).
    ''' </summary>
    Private lStableTime As Integer = 0
    ''' <summary>
    ''' Directory the server reported after the last DoCwd, or after login in FTPconnect.
    ''' DoCheckLink changes back to it after probing a link, so it must hold the directory currently
    ''' being listed.
    ''' </summary>
    Private lCurrentDirectory As String = ""
    ''' <summary>
    ''' Remote root of a download, taken after the initial change of directory. GetFile and
    ''' GetSubdir compare each entry's directory against it to derive the local subfolder.
    ''' </summary>
    Private lRemoteDirectory As String = ""
    Private lRestartSupported As Boolean = False
    ''' <summary>
    ''' Turned on per run when Data(19) matches its marker, and off again by FTPinit or by a failed
    ''' trace write; the log file path comes from Data(30).
    ''' </summary>
    Private lTrace As Boolean = False
    Private lTraceLogfile As String = ""
    Private lIgnoreCA As Boolean = False
    Private lIgnoreName As Boolean = False
    Private lIgnoreDate As Boolean = False
    ''' <summary>
    ''' Remote base path: the upload target folder from Data(6), or the download start folder from
    ''' Data(5). The directory cleanup in RunFTPdownload never removes this path.
    ''' </summary>
    Private lRootPath As String = ""
    Private certStore As CertificateStore
    Friend lCertificateInfo As String = ""
    Private lUsername As String = ""
    'timeout stuff
    Private bDisconnected As Boolean
    ''' <summary>
    ''' Set by the timer's Elapsed handler, which runs on a thread-pool thread, and polled by the
    ''' close loops together with bDisconnected.
    ''' </summary>
    Friend bFTPtimeout As Boolean
    ''' <summary>
    ''' FTPinit replaces this timer and attaches the Elapsed handler, so it must run before any
    ''' worker. Without that step the close loops end only on the disconnect event.
    ''' </summary>
    Private TimeoutTimer As New System.Timers.Timer(30000)
    'FTP object
    Private WithEvents briderixFTP As Ftp

    ''' <summary>
    ''' Resets every per-run field and creates a fresh timer and fresh lists, so trace settings,
    ''' file lists and counters never carry over from an earlier command. The RetryFTP* entry points
    ''' call it once before the first attempt, not before each retry.
    ''' </summary>
    Private Sub FTPinit()
        Try
            'timeout stuff
            TimeoutTimer = New System.Timers.Timer(30000)
            ' A new timer is built on each call, so the handler is attached exactly once per timer
            ' instance.
            AddHandler TimeoutTimer.Elapsed, AddressOf TimeoutTimer_Timeout
            lSearchPattern = ""
            lFileCounter = 0
            lCheckStableTime = False
            lStableTime = 0
            lCurrentDirectory = ""
            lRemoteDirectory = ""
            lRestartSupported = False
            lTrace = False
            lTraceLogfile = ""
            lIgnoreCA = False
            lIgnoreDate = False
            lIgnoreName = False
            lRootPath = ""
            lCertificateInfo = ""
            lUsername = ""
            lFileList = New Collection
            lStableList = New Collection
        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage(ts(25322) & ex.Message, LogMessageEnum.eError)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread once 30 seconds have passed since Start. The flag ends the
    ''' close loops even when no disconnect event arrives.
    ''' </summary>
    Private Sub TimeoutTimer_Timeout()

        'this gets called when timer elapses
        bFTPtimeout = True

    End Sub

    ''' <summary>
    ''' Starts from acceptance and applies three independent checks: trusted root, host name and
    ''' validity date. Each failed check logs its own warning and rejects the certificate unless its
    ''' lIgnore flag is set. A certificate with two problems therefore produces two warnings and is
    ''' accepted only when both flags allow it.
    ''' </summary>
    Private Sub briderixFTP_CertificateReceived(ByVal sender As Object, ByVal e As CertificateReceivedEventArgs) Handles briderixFTP.CertificateReceived

        Try

            Call LogMessage(ts(25368), LogMessageEnum.eWarning)

            e.Accept = True

            If Not e.TrustedRoot Then
                If (Not lIgnoreCA) Then
                    Call LogMessage(ts(25522), LogMessageEnum.eWarning)
                    e.Accept = False
                End If
            End If

            If Not e.ValidName Then
                If (Not lIgnoreName) Then
                    Call LogMessage(ts(25602), LogMessageEnum.eWarning)
                    e.Accept = False
                End If
            End If

            If Not e.ValidDate Then
                If (Not lIgnoreDate) Then
                    Call LogMessage(ts(25678), LogMessageEnum.eWarning)
                    e.Accept = False
                End If
            End If

            ' The error line is written once whenever at least one check rejected the certificate.
            If Not e.Accept Then
                Call LogMessage(ts(25754), LogMessageEnum.eError)
            End If
        Catch ex As Exception
            'receive fails if accept set to false.
        End Try
    End Sub

    ''' <summary>
    ''' Only logs a warning when the server asks for a client certificate and none is assigned to
    ''' the connection; it does not supply one.
    ''' </summary>
    Private Sub briderixFTP_CertificateRequested(sender As Object, ByVal e As EventArgs) Handles briderixFTP.CertificateRequested

        If briderixFTP.Certificate Is Nothing Then
            Call LogMessage(ts(25816), LogMessageEnum.eWarning)
        End If

    End Sub

    ''' <summary>
    ''' Fires whenever the connection state flips. On disconnect it raises bDisconnected, which the
    ''' close loops in the Run* workers wait for. On connect it logs the user name saved by
    ''' FTPconnect.
    ''' </summary>
    Private Sub briderixFTP_ConnectedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles briderixFTP.ConnectedChanged

        Select Case briderixFTP.Connected
            Case False
                Call LogMessage(ts(25938), LogMessageEnum.eNormal, gAutoLog)
                bDisconnected = True

            Case Else
                Call LogMessage(ts(25982) & lUsername, LogMessageEnum.eNormal, gAutoLog)
        End Select

    End Sub

    ''' <summary>
    ''' While lTrace is set, appends every control-channel segment to lTraceLogfile. Each line gets
    ''' the local time and a marker chosen by whether the segment was sent or received.
    ''' </summary>
    Private Sub briderixFTP_Trace(
           ByVal sender As Object, ByVal e As SegmentEventArgs) Handles briderixFTP.Trace
        Try

            If lTrace = True Then
                Dim dtmNow As DateTime

                ' The file is opened in append mode and closed again for every segment, so no
                ' handle stays open between events.
                Dim traceFile As FileStream = New FileStream(lTraceLogfile, FileMode.Append)
                Dim msg As String
                If e.Segment.Sent Then

                    ' With IgnoreCase and Multiline, any line starting with PASS and whitespace
                    ' keeps that prefix while the rest of the line becomes asterisks. For example
                    ' "PASS abc123" is written as "PASS ********".
                    dtmNow = Now
                    ' the password must not end up in the trace file
                    msg = dtmNow.ToString & ts(26018) & System.Text.RegularExpressions.Regex.Replace(e.Segment.ToString, "^(PASS\s)[^\r\n]*", "$1********", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)
                Else
                    dtmNow = Now()
                    msg = dtmNow.ToString & ts(26030) & e.Segment.ToString
                End If
                ' ASCII encoding yields one byte per character, so msg.Length equals the byte
                ' count; non-ASCII characters are written as question marks.
                traceFile.Write(Encoding.ASCII.GetBytes(msg), 0, msg.Length)
                traceFile.Close()
            End If
        Catch ex As Exception
            Call LogMessage(ts(26042) & ex.Message, LogMessageEnum.eError)
            Call LogMessage(ts(26094), LogMessageEnum.eWarning)
            ' A write failure switches tracing off for the rest of this attempt, so later segments
            ' do not repeat the same error. The next Run* call turns it back on when Data(19)
            ' matches.
            lTrace = False
        End Try
    End Sub


    ''' <summary>
    ''' Creates a new connection object; through WithEvents, the Handles methods above are wired to
    ''' it automatically. It is configured from Data: host Data(1), user Data(2), password Data(3),
    ''' port Data(4), timeout Data(12), rate limit Data(29), passive mode from Data(15) and proxy
    ''' from Data(24) to Data(28). Any exception, including failed name resolution or a failed
    ''' directory query, is logged and returns False.
    ''' </summary>
    Friend Function FTPconnect(ByVal Data() As String, ByVal DataOrg() As String) As Boolean

        Dim l As Ftp
        Dim strIP As String
        Dim strServer As String
        Try
            briderixFTP = New Ftp
            bDisconnected = False
            strServer = ""
            strIP = ""
            ' When Data(1) does not match the pattern in ts(26154), it is resolved through DNS.
            ' The first address and the canonical host name are used only for the log line; the
            ' connection itself still targets Data(1).
            If System.Text.RegularExpressions.Regex.IsMatch(Data(1), ts(26154)) = False Then
                'hostname given. try to resolve
                Call LogMessage(ts(26234) & Data(1) & ts(26276), LogMessageEnum.eNormal, gAutoLog)
                Dim ipEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(Data(1))
                strIP = ipEntry.AddressList(0).ToString
                strServer = ipEntry.HostName
            Else
                strServer = Data(1)
                strIP = Data(1)
            End If
            lUsername = Data(2)

            l = briderixFTP
            l.Restart = False
            ' Data(12) is in seconds: "30" becomes 30000.
            l.Timeout = CInt(Data(12)) * 1000
            ' Data(29) is multiplied by 1024: "50" gives a limit of 51200.
            l.MaxTransferRate = CInt(Data(29)) * 1024
            l.ServerPort = CInt(Data(4))
            ' Passive mode is on only for the exact lower-case text "yes".
            l.Passive = (Data(15) = "yes")

            If Data(35) = ts(26288) Then
                l.UseControlAddressForPassive = True
            End If

            l.Server = Data(1)
            l.Username = Data(2)
            l.Password = Data(3)

            ' A Data(24) value that matches none of the cases leaves the proxy type as the new
            ' object was created.
            Select Case Data(24)
                Case ts(26294)
                    l.Proxy.Type = FtpProxyType.None
                Case ts(26306)
                    l.Proxy.Type = FtpProxyType.Socks4
                Case ts(26326)
                    l.Proxy.Type = FtpProxyType.Socks4a
                Case ts(26346)
                    l.Proxy.Type = FtpProxyType.Socks5
                Case ts(26376)
                    l.Proxy.Type = FtpProxyType.Wingate
                Case ts(26388)
                    l.Proxy.Type = FtpProxyType.Generic
                Case ts(26400)
                    l.Proxy.Type = FtpProxyType.Http11
                Case ts(26412)
                    l.Proxy.Type = FtpProxyType.HttpNoConnect
            End Select

            ' Proxy server, port and credentials are applied only when a proxy type is active;
            ' CInt on Data(26) throws for a non-numeric port.
            If l.Proxy.Type <> FtpProxyType.None Then
                l.Proxy.Server = Data(25)
                l.Proxy.ServerPort = CInt(Data(26))
                l.Proxy.Username = Data(27)
                l.Proxy.Password = Data(28)
            End If

            l.Security = Briderix.PowerTCP.Ftp.Security.None

            If l.Proxy.Type = FtpProxyType.Http11 Then
                Call LogMessage(ts(26440), LogMessageEnum.eNormal, gAutoLog)
            ElseIf strServer = strIP Then
                Call LogMessage(ts(26492) & strServer & ts(26530), LogMessageEnum.eNormal, gAutoLog)
            Else
                Call LogMessage(ts(26540) & strServer & ts(26578) & strIP & ts(26586), LogMessageEnum.eNormal, gAutoLog)
            End If

            ' When Data(36) matches the marker, the directory query is skipped and
            ' lCurrentDirectory keeps whatever the caller set before connecting. RunFTPupload, for
            ' example, presets it to the root path.
            If Data(36) = ts(26598) Then
                Call LogMessage(ts(26604), LogMessageEnum.eNormal, gAutoLog)
            Else
                lCurrentDirectory = l.GetDirectory
            End If

            ' Only clears the local alias; briderixFTP still holds the connection for the caller.
            l = Nothing
            FTPconnect = True
        Catch ex As Exception
            Call LogMessage(ts(26648) & ex.Message, LogMessageEnum.eError)
            FTPconnect = False
        End Try

    End Function


    ''' <summary>
    ''' Runs one upload with retries. A Data(13) below 1 means a single attempt whose result is not
    ''' checked; otherwise up to Data(13)+1 attempts run until RunFTPupload returns True. A
    ''' non-numeric Data(13) throws in CInt and is logged without any attempt.
    ''' </summary>
    Friend Sub RetryFTPupload(ByVal Data() As String, ByVal DataOrg() As String)

        Dim retries As Integer
        Dim max_retries As Integer
        Try

            retries = 0

            Call LogMessage(ts(26702) & Data(1) & ts(26740), LogMessageEnum.eNormal, gAutoLog)
            FTPinit()
            If CInt(Data(13)) < 1 Then
                RunFTPupload(Data, DataOrg)
                Exit Sub
            End If
            ' Example: Data(13) = "2" gives max_retries 3. Attempt 1 runs without a retry message,
            ' and attempts 2 and 3 log retry 1 of 2 and 2 of 2.
            max_retries = CInt(Data(13)) + 1
            retries = 1

            Do While retries <= max_retries

                If retries > 1 Then
                    Call LogMessage(ts(26752) & (retries - 1).ToString & ts(26774) & Data(13) & ts(26780), LogMessageEnum.eNormal, gAutoLog)
                    ' gError is cleared only before repeated attempts, never before the first one.
                    gError = False
                End If

                If RunFTPupload(Data, DataOrg) Then
                    Exit Do
                Else
                    retries = retries + 1
                End If

            Loop
        Catch ex As Exception
            Call LogMessage(ts(26790) & gCommandName & ts(26830) & ex.Message, LogMessageEnum.eError)
        End Try

    End Sub

    ''' <summary>
    ''' Renames the remote file Data(5) to Data(6) over one connection. It returns True after a
    ''' normal close. On a connect failure or any exception it goes through skip2, closes without
    ''' waiting and returns False.
    ''' </summary>
    Private Function RunFTPrename(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Try
            If Data(19) = ts(26838) Then
                lTrace = True
            End If
            lTraceLogfile = Data(30)
            ' Trace settings are applied before connecting so that the login exchange is traced as
            ' well.
            If FTPconnect(Data, DataOrg) = False Then GoTo skip2

            Call LogMessage(ts(26844) & Data(5) & ts(26874) & Data(6) & ts(26890), LogMessageEnum.eNormal, gAutoLog)
            Try
                briderixFTP.FileType = FileType.Binary
                briderixFTP.StoreType = StoreType.Overwrite
            Catch ex As Exception
                ' If setting the transfer type fails and Data(36) does not match the marker, the
                ' run aborts; with the marker the failure is ignored and the rename goes ahead.
                If Data(36) <> ts(26902) Then
                    GoTo skip2
                End If
            End Try

            briderixFTP.Rename(Data(5), Data(6))
            Call LogMessage(ts(26908) & Data(5) & ts(26936) & Data(6) & ts(26952), LogMessageEnum.eNormal, gAutoLog)

            Call LogMessage(ts(26958), LogMessageEnum.eNormal, gAutoLog)
            ' Both flags are cleared before closing, so the loop below waits for this close and
            ' not for a state left over from an earlier one.
            bDisconnected = False
            bFTPtimeout = False

            ' The timer is started before Close, so both end signals are armed before the
            ' disconnect can happen.
            TimeoutTimer.Start()
            briderixFTP.Connection.Close()
            briderixFTP.Close()

            ' Polls every 100 ms while keeping the window message queue serviced, until the
            ' disconnect event or the timer sets its flag.
            While bDisconnected = False And bFTPtimeout = False
                Application.DoEvents()
                Threading.Thread.Sleep(100)
            End While
            TimeoutTimer.Stop()
            RunFTPrename = True
        Catch ex As Exception

            Call LogMessage(ts(27000) & gCommandName & ts(27030) & ex.Message, LogMessageEnum.eError)
            GoTo skip2
        End Try
        ' Success leaves here; skip2 below is reached only by GoTo from failures.
        Exit Function
' Failure path: closes the connection without waiting for the disconnect event and reports False,
' so the retry loop tries again while attempts remain.
skip2:
        briderixFTP.Connection.Close()
        briderixFTP.Close()
        Return False

    End Function

    ''' <summary>
    ''' Uploads the local file Data(5) into the remote folder Data(6); the multi-file mode selected
    ''' by Data(16) instead sends many files through one Put call. Up to three remote paths are
    ''' built: lstrRemote from the current directory and the local file name, lstrRemoteTmp from the
    ''' current directory and Data(8), and lstrBefore from Data(38) or a random name. When
    ''' lstrBefore is set, the file is stored under it first and then renamed, so the final name
    ''' appears only after the data is on the server.
    ''' </summary>
    Private Function RunFTPupload(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Dim rc As Long
        Dim errpos As Integer
        Dim lf As FileInfo = Nothing
        Dim lstrRemote As String = ""
        Dim lstrRemoteTmp As String = ""
        Dim lstrBefore As String = ""
        Dim lstrLogRate As String = ""
        Dim lblnOverwrite As Boolean = False
        Dim lFTPfiles() As FtpFile
        Dim lFTPfile As FtpFile
        Dim lstrSize As String
        Dim ldtmStart As DateTime


        Try

            errpos = 0
            ' lCurrentDirectory is preset to the root so that, if FTPconnect skips its directory
            ' query, the remote paths below are still built against Data(6).
            lRootPath = Data(6)
            lCurrentDirectory = lRootPath

            If Data(19) = ts(27038) Then
                lTrace = True
            End If
            lTraceLogfile = Data(30)
            If FTPconnect(Data, DataOrg) = False Then
                GoTo skip2
            End If

            ' Multi-file mode rewrites Data(7), Data(37) and Data(39) to marker values and clears
            ' Data(8). This steers the branches below to directory creation and the plain
            ' multi-file Put. ByVal passes only the array reference, so these changes stay in the
            ' caller's Data for every later retry.
            If Data(16) = ts(27044) Then
                lblnOverwrite = True
                Data(7) = ts(27050) 'default remote path to root dir
                Data(37) = ts(27056)
                Data(39) = ts(27062)

                Data(8) = ""

            Else
                ' Single-file mode keeps a FileInfo for the local file, used only for the size
                ' message and the rate calculation.
                lf = New FileInfo(Data(5))
            End If

            'Make sure that the directory exists ONLY AFTER LOGIN AND ONLY IF NOT IN ACTIVE MODE!!
            If Data(36) <> ts(27068) Then
                ' The remote folder tree is created only when Data(7) matches its marker and a
                ' root path exists. A creation failure jumps to skip1, which closes normally and
                ' returns True, so the retry loop does not repeat it.
                If Data(7) = ts(27074) AndAlso lRootPath <> "" Then 'if root path is empty there is nothing to create
                    If CreateDirectoryTree(lRootPath) = False Then
                        GoTo skip1

                    End If 'createdir
                End If   'if dir
            End If

            ' A failed change into the root also goes to skip1 and likewise ends the attempt with
            ' True.
            If lRootPath <> "" And Data(36) <> ts(27080) Then
                If DoCwd(lRootPath) = False Then GoTo skip1
            End If

            If Data(36) <> ts(27086) Then
                Call LogMessage(ts(27092) & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog)
            End If

            If Data(8) <> "" And Data(37) = ts(27144) Then
                Call LogMessage(ts(27150), LogMessageEnum.eNormal, gAutoLog)
            End If

            If Data(39) = ts(27226) Then
                Call LogMessage(ts(27232), LogMessageEnum.eNormal, gAutoLog)
            End If
            ' The size line appears from 1024 bytes up: 1536 bytes logs 1, while 800 bytes logs
            ' nothing.
            If lf IsNot Nothing AndAlso Int(lf.Length / 1024) > 0 Then
                Call LogMessage(ts(27304) & Int(lf.Length / 1024).ToString & ts(27338), LogMessageEnum.eNormal, gAutoLog)
            End If

            lRemoteDirectory = lCurrentDirectory

            If lCurrentDirectory <> "" Then
                lstrRemote = lCurrentDirectory & ts(27348) & Path.GetFileName(Data(5))
            Else
                lstrRemote = Path.GetFileName(Data(5))
            End If
            lstrRemote = Replace(lstrRemote, ts(27354), ts(27362))

            ' The Data(8) name is built the same way; whenever Data(8) is set, this is the name
            ' the uploaded file finally carries.
            If Data(8) <> "" Then
                If lCurrentDirectory <> "" Then
                    lstrRemoteTmp = lCurrentDirectory & ts(27368) & Data(8)

                Else
                    lstrRemoteTmp = Data(8)
                End If
                lstrRemoteTmp = Replace(lstrRemoteTmp, ts(27374), ts(27382))
            End If

            ' A non-empty Data(38) gives a fixed staging name unless Data(39) matches ts(27388).
            ' Otherwise, when Data(39) matches ts(27414), a random name from RandomFilename is
            ' used. If neither applies, lstrBefore stays empty and the file is stored directly.
            If Data(38) <> "" And Data(39) <> ts(27388) Then
                If lCurrentDirectory <> "" Then
                    lstrBefore = lCurrentDirectory & ts(27394) & Data(38)
                Else
                    lstrBefore = Data(38)
                End If
                lstrBefore = Replace(lstrBefore, ts(27400), ts(27408))
            ElseIf Data(39) = ts(27414) Then
                If lCurrentDirectory <> "" Then
                    lstrBefore = lCurrentDirectory & ts(27420) & RandomFilename()
                Else
                    lstrBefore = RandomFilename()
                End If
                lstrBefore = Replace(lstrBefore, ts(27426), ts(27434))
            End If

            If lstrBefore <> "" Then
                Call LogMessage(ts(27440) & Data(5) & ts(27472) & lstrBefore & ts(27488), LogMessageEnum.eNormal, gAutoLog)
            Else
                Call LogMessage(ts(27500) & Data(5) & ts(27532) & lstrRemote & ts(27548), LogMessageEnum.eNormal, gAutoLog)
            End If
            Try
                ' Only the value in ts(27560) selects binary; every other value selects ASCII.
                Select Case Data(14)
                    Case ts(27560)
                        briderixFTP.FileType = FileType.Binary
                    Case ts(27574)
                        briderixFTP.FileType = FileType.Ascii
                    Case Else
                        briderixFTP.FileType = FileType.Ascii
                End Select
                briderixFTP.StoreType = StoreType.Overwrite
            Catch ex As Exception
                If Data(36) <> ts(27588) Then
                    GoTo skip2
                End If
            End Try
            ldtmStart = DateTime.Now

            ' With Data(8) set, the file ends up under the Data(8) name. It gets there either by
            ' renaming a staged copy (lstrBefore, or lstrRemote when Data(37) matches and no
            ' staging name exists) or by being stored there directly. Without Data(8), the file is
            ' staged and renamed to lstrRemote, sent by the multi-file Put, or stored directly as
            ' lstrRemote.
            If Data(8) <> "" Then
                If Data(37) = ts(27594) Then
                    If lstrBefore <> "" Then
                        briderixFTP.Put(Data(5), lstrBefore)
                        Call LogMessage(ts(27600) & lstrBefore & ts(27630) & lstrRemoteTmp & ts(27646), LogMessageEnum.eNormal, gAutoLog)
                        briderixFTP.Rename(lstrBefore, lstrRemoteTmp)
                    Else
                        briderixFTP.Put(Data(5), lstrRemote)
                        Call LogMessage(ts(27658) & lstrRemote & ts(27688) & lstrRemoteTmp & ts(27704), LogMessageEnum.eNormal, gAutoLog)
                        briderixFTP.Rename(lstrRemote, lstrRemoteTmp)
                    End If
                Else
                    If lstrBefore <> "" Then
                        briderixFTP.Put(Data(5), lstrBefore)
                        Call LogMessage(ts(27716) & lstrBefore & ts(27746) & lstrRemoteTmp & ts(27762), LogMessageEnum.eNormal, gAutoLog)
                        briderixFTP.Rename(lstrBefore, lstrRemoteTmp)
                    Else
                        briderixFTP.Put(Data(5), lstrRemoteTmp)
                    End If
                End If
            Else
                If lstrBefore <> "" Then
                    briderixFTP.Put(Data(5), lstrBefore)
                    Call LogMessage(ts(27774) & lstrBefore & ts(27804) & lstrRemote & ts(27820), LogMessageEnum.eNormal, gAutoLog)
                    briderixFTP.Rename(lstrBefore, lstrRemote)
                ElseIf lblnOverwrite Then
                    Call LogMessage(ts(27832), LogMessageEnum.eNormal, gAutoLog)
                    ' Data(41), Data(6) and the two flags from Data(42) and Data(40) are handed
                    ' straight to the component. Each returned FtpFile is logged with its local
                    ' name and size.
                    lFTPfiles = briderixFTP.Put(Data(5), Data(41), Data(6), (Data(42) = "yes"), (Data(40) = "yes"), True)
                    For Each lFTPfile In lFTPfiles
                        lstrSize = lFTPfile.Length.ToString & ts(27876)
                        ' Sizes of 1024 bytes or more are shown in whole kilobytes (2500 bytes
                        ' shows 2); smaller ones are shown in bytes.
                        If Int(lFTPfile.Length / 1024) > 0 Then
                            lstrSize = Int(lFTPfile.Length / 1024).ToString & ts(27892)
                        End If
                        Call LogMessage(ts(27900) & lFTPfile.LocalFileName & ts(27910) & lstrSize & ts(27918), LogMessageEnum.eNormal, gAutoLog)
                    Next
                Else
                    briderixFTP.Put(Data(5), lstrRemote)
                End If
            End If
            ' DateDiff counts whole seconds, so a transfer shorter than one second gives rc = 0
            ' and no rate. For example, 1048576 bytes over 4 seconds logs 256.
            rc = DateDiff(DateInterval.Second, ldtmStart, DateTime.Now)
            lstrLogRate = ""
            If lf IsNot Nothing Then
                If rc > 0 Then
                    lstrLogRate = Int(lf.Length / rc / 1024).ToString
                    ' A computed rate equal to ts(27968) is suppressed as well.
                    If lstrLogRate = ts(27968) Then
                        lstrLogRate = ""
                    Else
                        lstrLogRate = ts(27974) & lstrLogRate & ts(27980)
                    End If
                Else
                    lstrLogRate = ""
                End If
            End If
            If lblnOverwrite = False Then
                If Data(8) <> "" Then
                    Call LogMessage(ts(27994) & lstrRemoteTmp & ts(28024) & lstrLogRate, LogMessageEnum.eNormal, gAutoLog)
                Else
                    Call LogMessage(ts(28030) & lstrRemote & ts(28060) & lstrLogRate, LogMessageEnum.eNormal, gAutoLog)
                End If
            End If
' Shared exit, reached after a completed upload and by the directory failures above. It logs,
' closes, waits for the disconnect or the timer and returns True.
skip1:

            Call LogMessage(ts(28066), LogMessageEnum.eNormal, gAutoLog)
            bDisconnected = False
            bFTPtimeout = False

            TimeoutTimer.Start()
            briderixFTP.Connection.Close()
            briderixFTP.Close()

            While bDisconnected = False And bFTPtimeout = False
                Application.DoEvents()
                Threading.Thread.Sleep(100)
            End While
            TimeoutTimer.Stop()
            RunFTPupload = True
        Catch ex As Exception

            Call LogMessage(ts(28108) & gCommandName & ts(28138) & ex.Message, LogMessageEnum.eError)
            GoTo skip2
        End Try
        Exit Function
' Closes immediately without waiting and returns False, which makes RetryFTPupload try again while
' attempts remain.
skip2:
        briderixFTP.Connection.Close()
        briderixFTP.Close()
        Return False

    End Function

    ''' <summary>
    ''' Builds a 20-character name by drawing characters from the allowed set, its upper-case copy
    ''' and the extra characters, then appends the suffix in ts(28226). On error it logs and returns
    ''' an empty string.
    ''' </summary>
    Private Function RandomFilename() As String
        Try

            Dim sAllowableChars As String
            Dim sExtraChars As String
            Dim sAvailableChars As String
            Dim iCurrentRandomNum As Integer
            Const iFinalLoop As Integer = 20

            RandomFilename = ""
            'sAllowableChars=Good Random Characters To Appear In File Name
            sAllowableChars = ts(28146)
            sExtraChars = ts(28202)
            sAvailableChars = ""
            iCurrentRandomNum = 0
            'Populate Available Characters
            sAvailableChars = sAvailableChars & sAllowableChars
            sAvailableChars = sAvailableChars & sAllowableChars.ToUpper
            sAvailableChars = sAvailableChars & sExtraChars
            ' Random.Next(1, n + 1) returns 1 to n, and subtracting 1 gives an index from 0 to
            ' n-1. With n = 10, each of the 10 characters can be picked.
            Dim myRand As New Random 'random object
            'File Name Will Be 20 Characters
            For iCurrentRandomNum = 1 To iFinalLoop
                ' the 1 char string is randomly selected from sAvailableChars and concatenated to the filename
                RandomFilename = RandomFilename & sAvailableChars.Substring(myRand.Next(1, sAvailableChars.Length + 1) - 1, 1)
            Next
            RandomFilename = RandomFilename & ts(28226)
        Catch ex As Exception
            Call LogMessage(ts(28238) & ex.Message, LogMessageEnum.eError)
            RandomFilename = ""
        End Try
    End Function

    ''' <summary>
    ''' Walks the path one segment at a time with relative CWD commands, creating any segment that
    ''' cannot be entered, then returns to the directory it started in. It returns False only when a
    ''' segment can neither be entered nor created. Any other error ends the walk without a message
    ''' and still returns True.
    ''' </summary>
    Private Function CreateDirectoryTree(ByVal strDirectory As String) As Boolean
        Try

            Dim OldDirectory As String
            Dim aryDirectory() As String
            Dim i As Integer

            OldDirectory = briderixFTP.GetDirectory

            strDirectory = strDirectory.Replace(ts(28300), ts(28306))

            ' Example: "/data/in" splits into "", "data" and "in". The empty piece from the
            ' leading slash, or from a doubled slash, is skipped, so CWD data and then CWD in are
            ' issued relative to the starting directory.
            aryDirectory = strDirectory.Split(Chr(47)) 'cut into pieces based on / (UNIX separator)

            For i = 0 To aryDirectory.Length - 1
                If aryDirectory(i) = "" Then Continue For
                Try
                    ' A failing CWD is taken to mean the segment does not exist; it is then
                    ' created with MKD, entered and logged.
                    briderixFTP.Invoke(FtpCommand.Cwd, aryDirectory(i)) 'try to cwd to indicated dir
                Catch ex As Exception

                    Try
                        briderixFTP.Invoke(FtpCommand.Mkd, aryDirectory(i)) 'create dir
                        briderixFTP.Invoke(FtpCommand.Cwd, aryDirectory(i)) 'cwd to directory just created
                        Call LogMessage(ts(28312) & aryDirectory(i) & ts(28360), LogMessageEnum.eNormal, gAutoLog)
                    Catch ex2 As Exception
                        Call LogMessage(ts(28366) & aryDirectory(i) & ts(28430) & ex2.Message, LogMessageEnum.eError)
                        ' Returning here leaves the server in the partly walked directory, and the
                        ' caller goes on to skip1.
                        Return False
                    End Try
                End Try
            Next

            ' Going back to the starting directory lets the caller change into the full path
            ' afterwards with DoCwd.
            briderixFTP.Invoke(FtpCommand.Cwd, OldDirectory)

        Catch ex As Exception
            'we're safe; directory stays the same
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Sends REST with the argument in ts(28438) and returns True if the server accepts it; any
    ''' exception returns False.
    ''' </summary>
    Private Function DoCheckRestart() As Boolean

        Try
            briderixFTP.Invoke(FtpCommand.Rest, ts(28438))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' On success, refreshes lCurrentDirectory from the path the server reports rather than from
    ''' the argument, so later path building and DoCheckLink use that form. On failure it logs the
    ''' error and leaves lCurrentDirectory unchanged.
    ''' </summary>
    Private Function DoCwd(ByVal strDirectory As String) As Boolean

        Try

            briderixFTP.Invoke(FtpCommand.Cwd, strDirectory)
            lCurrentDirectory = briderixFTP.GetDirectory

            DoCwd = True
        Catch ex As Exception
            Call LogMessage(ex.Message, LogMessageEnum.eError)
            DoCwd = False
        End Try

    End Function

    ''' <summary>
    ''' Any failure returns False without logging; the cleanup loop in RunFTPdownload relies on this
    ''' to try again on later passes.
    ''' </summary>
    Private Function RemoveDirectory(ByVal strDirectory As String) As Boolean

        Try
            briderixFTP.Invoke(FtpCommand.Rmd, strDirectory)
            Call LogMessage(ts(28446) & strDirectory & ts(28494), LogMessageEnum.eNormal, gAutoLog)
            RemoveDirectory = True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same retry scheme as RetryFTPupload, driving RunFTPcommand.
    ''' </summary>
    Friend Sub RetryFTPcommand(ByVal Data() As String, ByVal DataOrg() As String)

        Dim retries As Integer
        Dim max_retries As Integer
        Try
            retries = 0
            Call LogMessage(ts(28500) & Data(1) & ts(28568), LogMessageEnum.eNormal, gAutoLog)
            FTPinit()
            If CInt(Data(13)) < 1 Then
                RunFTPcommand(Data, DataOrg)
                Exit Sub
            End If
            max_retries = CInt(Data(13)) + 1
            retries = 1

            Do While retries <= max_retries

                If retries > 1 Then
                    Call LogMessage(ts(28580) & (retries - 1).ToString & ts(28602) & Data(13) & ts(28608), LogMessageEnum.eNormal, gAutoLog)
                    gError = False
                End If

                If RunFTPcommand(Data, DataOrg) Then
                    Exit Do
                Else
                    retries = retries + 1
                End If

            Loop
        Catch ex As Exception

            Call LogMessage(ts(28618) & gCommandName & ts(28658) & ex.Message, LogMessageEnum.eError)
        End Try

    End Sub

    ''' <summary>
    ''' Same retry scheme as RetryFTPupload, driving RunFTPrename.
    ''' </summary>
    Friend Sub RetryFTPrename(ByVal Data() As String, ByVal DataOrg() As String)

        Dim retries As Integer
        Dim max_retries As Integer
        Try
            retries = 0
            Call LogMessage(ts(28666) & Data(1) & ts(28712), LogMessageEnum.eNormal, gAutoLog)
            FTPinit()
            If CInt(Data(13)) < 1 Then
                RunFTPrename(Data, DataOrg)
                Exit Sub
            End If
            max_retries = CInt(Data(13)) + 1
            retries = 1
            Do While retries <= max_retries

                If retries > 1 Then
                    Call LogMessage(ts(28724) & (retries - 1).ToString & ts(28746) & Data(13) & ts(28752), LogMessageEnum.eNormal, gAutoLog)
                    gError = False
                End If
                If RunFTPrename(Data, DataOrg) Then
                    Exit Do
                Else
                    retries = retries + 1
                End If

            Loop
        Catch ex As Exception
            Call LogMessage(ts(28762) & gCommandName & ts(28802) & ex.Message, LogMessageEnum.eError)
        End Try

    End Sub

    ''' <summary>
    ''' Same retry scheme as RetryFTPupload, driving RunFTPdownload.
    ''' </summary>
    Friend Sub RetryFTPdownload(ByVal Data() As String, ByVal DataOrg() As String)

        Dim retries As Integer
        Dim max_retries As Integer
        Try
            retries = 0
            Call LogMessage(ts(28810) & Data(1) & ts(28856), LogMessageEnum.eNormal, gAutoLog)
            FTPinit()
            If CInt(Data(13)) < 1 Then
                RunFTPdownload(Data, DataOrg)
                Exit Sub
            End If
            max_retries = CInt(Data(13)) + 1
            retries = 1
            Do While retries <= max_retries

                If retries > 1 Then
                    Call LogMessage(ts(28868) & (retries - 1).ToString & ts(28890) & Data(13) & ts(28896), LogMessageEnum.eNormal, gAutoLog)
                    gError = False
                End If

                If RunFTPdownload(Data, DataOrg) Then
                    Exit Do
                Else
                    retries = retries + 1
                End If

            Loop

        Catch ex As Exception

            Call LogMessage(ts(28906) & gCommandName & ts(28946) & ex.Message, LogMessageEnum.eError)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads from the remote folder Data(5) the entries whose names match the pattern Data(6).
    ''' Data(7) enables recursion, Data(31) and Data(32) the stability check, and Data(17) and
    ''' Data(43) the remote removal afterwards. Data(8) chooses between fetching every listed file
    ''' and fetching only the first one. The function returns True whenever it reaches skip1,
    ''' including when a GetFile failure ends the loop.
    ''' </summary>
    Private Function RunFTPdownload(ByVal Data() As String, ByVal DataOrg() As String) As Boolean

        Dim i As Integer
        Dim rc As Integer = 0
        Dim errpos As Integer
        Dim bRemoved As Boolean
        Dim fi As clsFileInfo = New clsFileInfo
        Dim strSubdir As String
        Dim strLastDir As String = ""
        Dim strRmlist As String = ts(28954)

        Try

            lRootPath = Data(5)

            lSearchPattern = Data(6)

            If Data(19) = ts(28960) Then
                lTrace = True
            End If

            lTraceLogfile = Data(30)
            ' Data(32) is in seconds. The CLng result is narrowed into an Integer field, so it
            ' must fit the Integer range or the conversion throws.
            lCheckStableTime = (Data(31) = "yes")
            lStableTime = CLng(Data(32))

            If FTPconnect(Data, DataOrg) = False Then
                GoTo skip2
            End If

            'lrootpath is the root folder for subsequent transfers (only internal use)
            If lRootPath <> "" Then
                If DoCwd(lRootPath) = False Then
                    GoTo skip1
                End If
            End If

            Call LogMessage(ts(28966) & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog)

            lRemoteDirectory = lCurrentDirectory

            'retrieve file list
            RetrieveFilelist(Data(7))

            ' Counts entries whose transfered flag is not set. In recursive mode RetrieveFilelist
            ' sets that flag on every visited directory, so the count covers files and links only;
            ' in flat mode listed directories are counted too.
            If lFileList.Count > 0 Then

                For i = 1 To lFileList.Count
                    If Not lFileList(i).transfered Then rc = rc + 1
                Next

                Call LogMessage(ts(29044) & rc.ToString, LogMessageEnum.eNormal, gAutoLog)
            Else

                Call LogMessage(ts(29118), LogMessageEnum.eNormal, gAutoLog)
                ' An empty listing is not an error: the run closes normally and returns True.
                GoTo skip1
            End If

            ' All-files mode: every non-directory entry, links of both kinds included, goes
            ' through GetFile in list order. A GetFile failure stops the loop and jumps to skip1.
            If Data(8) = ts(29158) Then
                For Each fi In lFileList
                    If fi.isDirectory = False Then
                        'is file (file or link)

                        If GetFile(fi, Data(9), Data(18), Data(10), Data(14), Data(17)) = False Then
                            GoTo skip1
                        End If

                        System.Windows.Forms.Application.DoEvents()
                        ' gAbort is checked after each file, and the message queue is serviced
                        ' first so that an abort request can be registered.
                        If gAbort Then
                            Call LogMessage(ts(29164), LogMessageEnum.eNormal, gAutoLog)
                            Exit For
                        End If

                    End If
                Next
                ' Directory cleanup runs only when both Data(17) and Data(43) match their markers.
                If Data(17) = ts(29208) Then
                    If Data(43) = ts(29214) Then
                        'make sure we are still in root directory (we cwd'd back while traversing subdirs)
                        DoCwd(ts(29220))
                        Do

                            ' Passes repeat until one removes nothing; each pass walks the list
                            ' backwards. RetrieveFilelist appends subdirectories after their
                            ' parents, so children are tried first, and a parent that still holds
                            ' a child fails now but succeeds on a later pass. For a file entry the
                            ' candidate is the folder it was listed in; for a directory entry it
                            ' is the directory itself.
                            bRemoved = False
                            For errpos = lFileList.Count To 1 Step -1

                                fi = lFileList(errpos)

                                strSubdir = fi.Directory

                                If fi.isDirectory = True Then strSubdir = fi.Directory & ts(29226) & fi.FileName
                                'skip duplicate
                                If strSubdir <> strLastDir And Not strRmlist.Contains(ts(29232) & strSubdir & ts(29238)) Then
                                    ' strRmlist records each removed path between delimiters so
                                    ' none is tried twice, and strLastDir skips a path equal to
                                    ' the one before. The root path is never removed.
                                    If strSubdir <> lRootPath AndAlso RemoveDirectory(strSubdir) Then
                                        bRemoved = True
                                        strRmlist = strRmlist & strSubdir & ts(29244)
                                    End If
                                    strLastDir = strSubdir
                                End If

                                System.Windows.Forms.Application.DoEvents()
                                If gAbort Then
                                    Call LogMessage(ts(29250), LogMessageEnum.eNormal, gAutoLog)
                                    Exit For
                                End If

                            Next
                        Loop While bRemoved
                    End If
                End If
            Else
                ' First-file mode: only the first non-directory entry is downloaded, and then the
                ' loop ends.
                For Each fi In lFileList

                    If fi.isDirectory = False Then
                        'is file (file or link)

                        If GetFile(fi, Data(9), Data(18), Data(10), Data(14), Data(17)) = False Then
                            GoTo skip1
                        End If
                        If Data(17) = ts(29294) Then
                            ' Here the file's folder is removed when Data(43) does not match its
                            ' marker, the opposite of the all-files condition. The root is skipped
                            ' and failures are ignored.
                            If Data(43) <> ts(29300) Then
                                'clean up directory
                                If fi.Directory <> lRootPath Then
                                    DoCwd(ts(29306))
                                    RemoveDirectory(fi.Directory)
                                End If
                            End If
                        End If
                        Exit For
                    End If
                Next
            End If
            ' Exactly one file selects the singular line; any other count, zero included, selects
            ' the plural one.
            If lFileCounter = 1 Then
                Call LogMessage(ts(29312) & lFileCounter.ToString & ts(29344), LogMessageEnum.eNormal, gAutoLog)
            Else
                Call LogMessage(ts(29358) & lFileCounter.ToString & ts(29390), LogMessageEnum.eNormal, gAutoLog)
            End If

' Shared success exit, also reached when the root cannot be entered, the list is empty or GetFile
' fails.
skip1:
            Call LogMessage(ts(29406), LogMessageEnum.eNormal, gAutoLog)

            bDisconnected = False
            bFTPtimeout = False

            TimeoutTimer.Start()
            briderixFTP.Connection.Close()
            briderixFTP.Close()
            While bDisconnected = False And bFTPtimeout = False
                Application.DoEvents()
                Threading.Thread.Sleep(100)
            End While
            TimeoutTimer.Stop()
            RunFTPdownload = True
        Catch ex As Exception

            Call LogMessage(ts(29448) & gCommandName & ts(29478) & ex.Message, LogMessageEnum.eError)
            GoTo skip2
        End Try
        Exit Function
skip2:
        briderixFTP.Connection.Close()
        briderixFTP.Close()
        Return False
    End Function

    ''' <summary>
    ''' Downloads one listed entry into LocalDir. It also returns True when the file is skipped as
    ''' unstable or already present, so only real errors stop the caller's loop. KeepDir mirrors the
    ''' remote subfolder below LocalDir, and Overwrite decides whether an existing local file is
    ''' replaced. TransferMode picks binary or ASCII, and AutoDelete removes the remote file after a
    ''' successful download.
    ''' </summary>
    Private Function GetFile(ByVal lFile As clsFileInfo, ByVal LocalDir As String, ByVal KeepDir As String, ByVal Overwrite As String, ByVal TransferMode As String, ByVal AutoDelete As String) As Boolean
        Try

            Dim dtmStart As DateTime
            Dim dtmEnd As DateTime
            Dim lngTimeElapsed As Long
            Dim strTransfertime As String
            Dim strRemoteFile As String
            Dim strLocalFile As String
            Dim lngLocalFileSize As Long
            Dim fi As System.IO.FileInfo
            Dim strLocalDir As String

            If lCheckStableTime Then
                If FileStable(lFile.FileName, lFile.Timestamp, lFile.FileSize, lFile.Directory) = False Then
                    ' An unstable file is skipped but reported as success, so the caller moves on
                    ' to the next entry.
                    Return True
                End If
            End If

            strRemoteFile = ""
            strLocalFile = ""
            strLocalDir = LocalDir
            strTransfertime = ""

            strRemoteFile = lFile.FileName

            If KeepDir = ts(29486) Then
                If lRemoteDirectory <> lFile.Directory Then
                    ' The subfolder is the entry's directory minus the download root, as computed
                    ' by GetSubdir, joined to the configured local folder.
                    LocalDir = Replace(strLocalDir & ts(29492) & GetSubdir(lFile.Directory), ts(29498), ts(29504))
                End If
            End If

            strLocalFile = LocalDir & ts(29510) & lFile.FileName

            ' Both the target folder and the target file must resolve inside the configured local
            ' folder. A remote name or subfolder whose ".." parts climb out of it is refused, and
            ' the entry fails.
            If Not IsInsideFolder(strLocalDir, LocalDir) OrElse Not IsInsideFolder(strLocalDir, strLocalFile) Then
                Call LogMessage("Remote file leads outside the local folder: " & lFile.Directory & "/" & strRemoteFile, LogMessageEnum.eError)
                Return False
            End If

            If File.Exists(strLocalFile) Then
                fi = New System.IO.FileInfo(strLocalFile)
                lngLocalFileSize = fi.Length
            Else
                lngLocalFileSize = 0
                If Not Directory.Exists(LocalDir) Then
                    Directory.CreateDirectory(LocalDir)
                    Call LogMessage(ts(29516) & LocalDir & ts(29564), LogMessageEnum.eNormal, gAutoLog)
                End If
            End If

            ' Without the overwrite marker, an existing local file is kept and the entry counts as
            ' done. With it, the file is deleted first so that Get writes a fresh copy.
            If Overwrite <> ts(29570) Then

                If File.Exists(strLocalFile) Then
                    Call LogMessage(ts(29592) & strRemoteFile & ts(29630), LogMessageEnum.eNormal, gAutoLog)
                    Return True
                End If
            Else

                If File.Exists(strLocalFile) Then
                    File.Delete(strLocalFile)
                End If
            End If

            If lFile.isLink Then
                Call LogMessage(ts(29700) & strRemoteFile & ts(29760) & strLocalFile & ts(29776) & lFile.FileSize & ts(29786), LogMessageEnum.eNormal, gAutoLog)
            Else
                Call LogMessage(ts(29812) & strRemoteFile & ts(29848) & strLocalFile & ts(29864) & lFile.FileSize & ts(29874), LogMessageEnum.eNormal, gAutoLog)
            End If

            Select Case TransferMode
                Case ts(29900)
                    briderixFTP.FileType = FileType.Binary
                Case ts(29914)
                    briderixFTP.FileType = FileType.Ascii
                Case Else
                    briderixFTP.FileType = FileType.Ascii

            End Select

            ' Get receives the bare file name, so the server must first be in the entry's own
            ' directory; this also makes the later Delete act on the same file.
            If Not DoCwd(lFile.Directory) Then
                Return False
            End If
            dtmStart = DateTime.Now
            briderixFTP.Get(strRemoteFile, strLocalFile)
            dtmEnd = DateTime.Now
            ' The rate uses the size from the listing, not the local file. For example, 2097152
            ' bytes over 8 seconds gives 256, and a transfer under one whole second gives no rate.
            lngTimeElapsed = DateDiff(DateInterval.Second, dtmStart, dtmEnd)
            If lngTimeElapsed > 0 Then
                strTransfertime = Int(lFile.FileSize / lngTimeElapsed / 1024).ToString
            Else
                strTransfertime = ""
            End If

            ' A result equal to ts(29928) gets no unit, and an empty result gets no wrapper below.
            If strTransfertime <> ts(29928) And strTransfertime <> "" Then
                strTransfertime = strTransfertime & ts(29934)
            End If

            ' Counted after every completed Get, even when no rate could be computed.
            lFileCounter = lFileCounter + 1

            If strTransfertime <> "" Then
                strTransfertime = ts(29948) & strTransfertime & ts(29956)
            End If
            Call LogMessage(ts(29962) & strTransfertime, LogMessageEnum.eNormal, gAutoLog)

            If AutoDelete = ts(30006) Then
                briderixFTP.Delete(strRemoteFile)
                Call LogMessage(ts(30012) & strRemoteFile & ts(30064), LogMessageEnum.eNormal, gAutoLog)
            End If

            Return True
        Catch ex As Exception

            Call LogMessage(ts(30070) & ex.Message, LogMessageEnum.eError)

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Both paths are normalised with Path.GetFullPath, which resolves ".." and relative parts, and
    ''' given a trailing separator before the prefix test. Base C:\in therefore accepts C:\in\a.txt
    ''' but not C:\inbox\a.txt, and C:\in\..\out\a.txt resolves outside the base and is rejected.
    ''' The comparison ignores case.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseDir As String, ByVal target As String) As Boolean
        Dim sep As String = Path.DirectorySeparatorChar.ToString
        Dim baseFull As String = Path.GetFullPath(baseDir & sep)
        Dim targetFull As String = Path.GetFullPath(target)
        ' The trailing separator also makes the base folder itself count as inside, since C:\in
        ' becomes C:\in\ on both sides.
        If Not baseFull.EndsWith(sep) Then baseFull = baseFull & sep
        If Not targetFull.EndsWith(sep) Then targetFull = targetFull & sep
        Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' A remote file counts as stable when, after waiting lStableTime seconds, a fresh listing of
    ''' its directory shows an entry with the same name whose size and timestamp both equal the
    ''' earlier values. A mismatch, a missing entry or an error returns False, which GetFile treats
    ''' as a skip, not a failure.
    ''' </summary>
    Private Function FileStable(ByVal strFilename As String, ByVal strTimestamp As String, ByVal fSize As Long, ByVal strDir As String) As Boolean

        Dim fi As clsFileInfo

        Try

            lStableList = New Collection
            Call LogMessage(ts(30118) & strFilename & ts(30154), LogMessageEnum.eNormal, gAutoLog)

            ' The result of the directory change is not checked; a failure only shows up as the
            ' file missing from the new listing.
            DoCwd(strDir) 'changing to correct dir for obtaining stable filelist

            ' Blocks the calling thread for the whole wait: 10 seconds means Thread.Sleep(10000).
            System.Threading.Thread.Sleep(lStableTime * 1000)

            briderixFTP.FileType = FileType.Binary
            Dim le As Listing = Nothing
            ' A listing error leaves le as Nothing. GetListing then returns True with an empty
            ' list, and the check ends in the not-stable branch.
            Try
                le = briderixFTP.List("", True)
            Catch ex As Exception
            End Try

            If GetListing(le, strDir, True) = False Then
                Return False
            End If

            ' Only the first entry with the same name is compared; Exit For stops after it whether
            ' or not it matched.
            For Each fi In lStableList

                If fi.FileName = strFilename Then

                    If fSize = fi.FileSize Then

                        If strTimestamp = fi.Timestamp Then

                            Call LogMessage(ts(30190) & strFilename & ts(30212), LogMessageEnum.eNormal, gAutoLog)

                            Return True

                        End If

                    End If
                    Exit For

                End If

            Next

            ' we'd like to see when a file was not transfered because it was not stable.
            Call LogMessage(ts(30248) & strFilename & ts(30270), LogMessageEnum.eWarning, gAutoLog)

            lStableList = New Collection
            Return False

        Catch ex As Exception

            lStableList = New Collection
            Return False
        End Try

    End Function

    '++++++++ Small function to check if a file is locked.
    Private Function CheckLock(ByVal strFilename As String, ByVal strDir As String) As Boolean
        ' Returns False when the server accepts RNFR for the file and True on any exception.
        ' strDir is used only in the log message, after making sure it ends in one of the two
        ' separator strings.
        Try
            ' make sure the directory ends with a separator
            If Right(strDir, 1) = ts(30306) Or Right(strDir, 1) = ts(30312) Then
            Else
                strDir = strDir & ts(30318)
            End If
            Call LogMessage(ts(30324) & strDir & strFilename & ts(30358), LogMessageEnum.eWarning, True)

            ' RNFR is sent relative to the current server directory, not to strDir.
            briderixFTP.Invoke(FtpCommand.Rnfr, strFilename)

            Return False
        Catch ex As Exception

            Call LogMessage(ts(30364) & ex.Message, LogMessageEnum.eWarning, True)
            Return True
        End Try
    End Function
    '----------------------- CheckLock

    Private Function GetSubdir(ByVal strDir As String) As String

        ' Returns the part of strDir below lRemoteDirectory after stripping one trailing separator
        ' from each. Example: with the root "/pub" (not equal to ts(30446)) and "/pub/x/y", Right
        ' keeps 8 - 4 - 1 = 3 characters, "x/y". When the root equals ts(30446), only its own
        ' length is removed. Equal paths or an empty strDir give "". On an exception it logs and
        ' returns strDir as modified so far.
        Try

            Dim strTmpDir As String

            ' remove trailing separator
            If Right(strDir, 1) = ts(30410) Or Right(strDir, 1) = ts(30416) Then

                ' Root dir?
                If strDir.Length <= 1 Then
                    strDir = ts(30422)
                Else
                    strDir = Left(strDir, strDir.Length - 1)
                End If

            End If

            strTmpDir = lRemoteDirectory

            If Right(strTmpDir, 1) = ts(30428) Or Right(strTmpDir, 1) = ts(30434) Then

                ' Root dir?
                If strTmpDir.Length <= 1 Then
                    strTmpDir = ts(30440)
                Else
                    strTmpDir = Left(strTmpDir, strTmpDir.Length - 1)
                End If

            End If

            If strTmpDir = ts(30446) Then
                If strDir <> "" Then
                    If strDir <> strTmpDir Then
                        GetSubdir = Right(strDir, strDir.Length - strTmpDir.Length)
                    Else
                        GetSubdir = ""
                    End If
                Else
                    GetSubdir = ""
                End If
            ElseIf strDir = "" Then
                GetSubdir = ""
            ElseIf strDir <> strTmpDir Then
                ' if the root dir is at the start of the path string it has to be cut out
                GetSubdir = Right(strDir, strDir.Length - strTmpDir.Length - 1)
            Else
                GetSubdir = ""
            End If

        Catch ex As Exception

            Call LogMessage(ts(30452) & ex.Message, LogMessageEnum.eError)
            Return strDir

        End Try

    End Function

    ''' <summary>
    ''' Lists the current directory into lFileList. When Subdir matches ts(30558), it keeps visiting
    ''' directories that have not been visited until none remain, using the transfered flag as the
    ''' visited mark.
    ''' </summary>
    Private Function RetrieveFilelist(ByVal Subdir As String) As Boolean

        Dim le As Listing
        Dim i As Integer
        Dim reRun As Boolean

        Try

            'retrieve file list
            Call LogMessage(ts(30504), LogMessageEnum.eNormal, gAutoLog)
            briderixFTP.FileType = FileType.Binary
            ' A failed LIST is swallowed: le stays Nothing and that directory adds no entries.
            le = Nothing
            Try
                le = briderixFTP.List("", True)
            Catch ex As Exception
            End Try

            If GetListing(le, lCurrentDirectory, False) = False Then
                Return False
            End If

            If Subdir = ts(30558) Then

                If lFileList.Count > 0 Then

                    reRun = True  ' set to true for Do Loop

                    Do While reRun

                        reRun = False ' here set to false

                        ' The For bound is evaluated once per pass, so entries appended while
                        ' listing a subdirectory are examined on the next Do pass. Example: the
                        ' root holds a, and a holds b. Pass 1 visits a and appends b, pass 2
                        ' visits b, and pass 3 finds nothing and ends.
                        For i = 1 To lFileList.Count

                            If lFileList(i).isDirectory And Not lFileList(i).transfered Then
                                lFileList(i).transfered = True
                                reRun = True
                                ' Each directory is entered by the parent path stored in its entry
                                ' plus its name, so the order of visits does not depend on where
                                ' the last listing left the server. A directory that cannot be
                                ' entered aborts the whole listing with False.
                                If Not DoCwd(lFileList(i).directory & ts(30644) & lFileList(i).FileName) Then
                                    Return False
                                End If
                                le = Nothing
                                Try
                                    le = briderixFTP.List("", True)
                                Catch ex As Exception
                                End Try

                                If GetListing(le, lCurrentDirectory, False) = False Then
                                    Return False
                                End If
                            End If
                        Next

                    Loop

                End If
            End If

            Return True

        Catch ex As Exception

            Call LogMessage(ts(30670) & ex.Message, LogMessageEnum.eError)
            Return False
        End Try

    End Function

    'read file infos from listing
    Private Function GetListing(ByVal le As Listing, ByVal strDir As String, ByVal bStableList As Boolean) As Boolean

        Dim lep As ListEntry
        Dim fi As clsFileInfo

        Try

            ' A missing listing counts as success with no entries; this is how the LIST errors
            ' swallowed by the callers are absorbed.
            If le Is Nothing Then
                Return True
            End If

            fi = New clsFileInfo

            ' Only parsed formats are read. NLST output carries names only, so it is merely
            ' reported through InvalidList and adds no entries.
            If le.Format <> ListingFormat.Nlst Then

                ' directories first
                For Each lep In le

                    If lep.Type = EntryType.Directory Then
                        ' The two names in ts(30736) and ts(30742) are left out. Directories are
                        ' added regardless of the search pattern, so recursion reaches every
                        ' subfolder.
                        If lep.Name <> ts(30736) And lep.Name <> ts(30742) Then
                            fi = New clsFileInfo
                            fi.FileName = lep.Name
                            fi.FileSize = lep.Size
                            fi.Timestamp = lep.TimeStamp
                            fi.isDirectory = True
                            fi.isLink = False
                            fi.isFolderLink = False
                            fi.Directory = strDir

                            If bStableList = True Then
                                lStableList.Add(fi)
                            Else
                                lFileList.Add(fi)
                            End If
                        End If
                    End If

                Next

                ' files and links, but only if they match the search pattern
                For Each lep In le

                    ' Second pass: entries of unknown type and the same two special names are
                    ' dropped, and everything else must match lSearchPattern.
                    If lep.Name <> ts(30750) And lep.Name <> ts(30756) And lep.Type <> EntryType.Directory And lep.Type <> EntryType.Unknown Then

                        If System.Text.RegularExpressions.Regex.IsMatch(lep.Name, lSearchPattern) = True Then

                            Select Case lep.Type

                                Case EntryType.Link

                                    fi = New clsFileInfo
                                    fi.FileName = lep.Name
                                    fi.FileSize = lep.Size
                                    fi.Timestamp = lep.TimeStamp
                                    fi.Directory = strDir
                                    ' A link is classified by trying to change into its target:
                                    ' success marks it a folder link, failure a plain link. Both
                                    ' kinds keep isDirectory False.
                                    If DoCheckLink(lep.Destination) Then
                                        fi.isDirectory = False
                                        fi.isLink = False
                                        fi.isFolderLink = True
                                    Else
                                        fi.isDirectory = False
                                        fi.isLink = True
                                        fi.isFolderLink = False
                                    End If

                                    If bStableList Then
                                        lStableList.Add(fi)
                                    Else
                                        lFileList.Add(fi)
                                    End If

                                Case Else
                                    fi = New clsFileInfo
                                    fi.FileName = lep.Name
                                    fi.FileSize = lep.Size
                                    fi.Timestamp = lep.TimeStamp
                                    fi.isDirectory = False
                                    fi.isLink = False
                                    fi.isFolderLink = False
                                    fi.Directory = strDir

                                    If bStableList Then
                                        lStableList.Add(fi)
                                    Else
                                        lFileList.Add(fi)
                                    End If

                            End Select

                        End If

                    End If

                Next

            Else
                'nlst return, not implemented for this format yet
                If le.ToString <> "" Then InvalidList(le.ToString)
            End If

            Return True

        Catch ex As Exception

            Call LogMessage(ts(30764) & ex.Message, LogMessageEnum.eError)

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Probes a link target with CWD. Failure returns False; success returns True after changing
    ''' back to lCurrentDirectory. A failed change back is logged when its message is not blank but
    ''' does not alter the result, and the server then stays in the target directory.
    ''' </summary>
    Private Function DoCheckLink(ByVal entry As String) As Boolean

        Try
            briderixFTP.Invoke(FtpCommand.Cwd, entry)
        Catch ex As Exception
            Return False
        End Try

        Try
            briderixFTP.Invoke(FtpCommand.Cwd, lCurrentDirectory)

        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                Call LogMessage(ts(30818) & ex.Message, LogMessageEnum.eError)
            End If
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Logs the raw NLST text as one warning after the fixed texts in ts(30874), ts(30984) and
    ''' ts(31094); any error while logging is ignored.
    ''' </summary>
    Private Sub InvalidList(ByVal ln As String)

        Try

            Dim logstring As String = ts(30874)
            logstring = logstring & ts(30984)
            logstring = logstring & ts(31094) & ln
            LogMessage(logstring, LogMessageEnum.eWarning, gAutoLog)

        Catch ex As Exception
            'not necessary to comment
        End Try

    End Sub

    ''' <summary>
    ''' Sends the raw FTP commands listed in Data(5) over one connection, logs each reply and can
    ''' store it in a variable named in DataOrg(5). An unknown command name, a missing parameter
    ''' separator or a server error jumps to skip2 and returns False. The retry loop then repeats
    ''' the whole list from the first command.
    ''' </summary>
    Friend Function RunFTPcommand(ByVal Data() As String, ByVal DataOrg() As String) As Boolean

        Dim res As Invoke
        Dim cmd As String
        Dim pars As String
        Dim strVarName As String
        Dim errpos As Integer
        Dim imax As Integer
        Dim strEntry As String

        Try

            If Data(19) = ts(31186) Then
                lTrace = True
            End If
            lTraceLogfile = Data(30)

            If FTPconnect(Data, DataOrg) = False Then
                GoTo skip2
            End If

            ' imax is the index of the last entry: three entries separated by ts(31192) give imax
            ' = 2, so errpos runs 0, 1, 2.
            imax = Split(Data(5), ts(31192), -1, CompareMethod.Text).Length - 1

            For errpos = 0 To imax

                strEntry = Split(Data(5), ts(31202), -1, CompareMethod.Text)(errpos)

                If strEntry = "" Then Continue For
                ' Index 1 of the split needs a separator in the entry; an entry without one throws
                ' IndexOutOfRangeException and aborts the list.
                cmd = Split(strEntry, ts(31212), -1, CompareMethod.Text)(0)
                pars = Split(strEntry, ts(31222), -1, CompareMethod.Text)(1)
                ' The entry at the same position in DataOrg(5) is split, and its third field
                ' (index 2) names the variable. DataOrg(5) must therefore hold at least as many
                ' entries as Data(5), each with three fields.
                strVarName = Split(Split(DataOrg(5), ts(31232), -1, CompareMethod.Text)(errpos), ts(31242), -1, CompareMethod.Text)(2)

                ' Write protocol step
                If pars = "" Then
                    Call LogMessage(ts(31252) & cmd & ts(31300), LogMessageEnum.eNormal, gAutoLog)
                Else
                    Call LogMessage(ts(31312) & cmd & ts(31360) & pars & ts(31388), LogMessageEnum.eNormal, gAutoLog)
                End If

                If pars = "" Then
                    ' Enum.Parse is called without ignoreCase, so cmd must match an FtpCommand
                    ' member name exactly; otherwise it throws ArgumentException.
                    res = briderixFTP.Invoke(CType(System.Enum.Parse(GetType(FtpCommand), cmd), FtpCommand))
                Else
                    res = briderixFTP.Invoke(CType(System.Enum.Parse(GetType(FtpCommand), cmd), FtpCommand), pars)
                End If

                Call LogMessage(ts(31400) & res.Response.ToString, LogMessageEnum.eNormal, gAutoLog)

                If strVarName <> "" Then
                    ' The variable receives res.ToString, while the log line above shows
                    ' res.Response.
                    Save2Variable(strVarName, res.ToString)
                End If

            Next

            ' Write protocol step
            Call LogMessage(ts(31430), LogMessageEnum.eNormal, gAutoLog)

            ' Same close-and-wait sequence as the other workers: clear both flags, start the
            ' timer, close, then poll until the disconnect or the timeout.
            bDisconnected = False
            bFTPtimeout = False
            TimeoutTimer.Start()
            briderixFTP.Connection.Close()
            briderixFTP.Close()
            While bDisconnected = False And bFTPtimeout = False
                Application.DoEvents()
                Threading.Thread.Sleep(100)
            End While
            TimeoutTimer.Stop()
            RunFTPcommand = True
        Catch ex As Exception
            Call LogMessage(ts(31472) & gCommandName & ts(31502) & ex.Message, LogMessageEnum.eError)
            GoTo skip2
        End Try
        Exit Function
skip2:
        briderixFTP.Connection.Close()
        briderixFTP.Close()
        Return False

    End Function

End Module
