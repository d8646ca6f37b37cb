' Runs FTP upload, download and rename jobs, each described by a positional string array Data
' whose fields the methods read by index. Each Friend Retry entry point resets the shared module
' fields with FTPinit and then calls its Run function, repeating it while it returns False, up to
' Data(13)+1 attempts when Data(13) is at least 1. Every attempt copies settings into module
' fields and then calls FTPconnect, which builds a fresh Ftp object; the event handlers read those
' fields, so they must be set before connecting. Downloads build lFileList through
' RetrieveFilelist and GetListing, then pass each entry to GetFile, which may relist through
' FileStable into lStableList. Upload and rename close the session and wait until ConnectedChanged
' sets bDisconnected or TimeoutTimer sets bFTPtimeout.
Imports System.IO
Imports System.Text
Imports System.Timers
Imports System.Threading
Imports Briderix.PowerTCP.Ftp
Imports System.Text.RegularExpressions
Imports System.Net
Imports quanoVan.modCommon

Module modFTPcommon

    ''' <summary>
    ''' Download entries as clsFileInfo objects, appended by GetListing when it is not filling the
    ''' stability list; the Collection is 1-based and its items are Object, so their properties are
    ''' reached late-bound by name at run time.
    ''' </summary>
    Private lFileList As New Collection
    ''' <summary>
    ''' Fresh listing of one directory taken by FileStable after its wait; it is replaced with a new
    ''' Collection at the start of each check and on the unstable exits.
    ''' </summary>
    Private lStableList As New Collection
    ''' <summary>
    ''' Regular expression that every file or link name must match in GetListing; directories are
    ''' not filtered. FTPinit leaves it empty, and an empty pattern matches any name.
    ''' </summary>
    Private lSearchPattern As String
    ''' <summary>
    ''' Number of files fetched by GetFile since the last FTPinit. FTPinit runs once per
    ''' RetryFTPdownload call and not per attempt, so files fetched in an earlier failed attempt
    ''' stay in the count.
    ''' </summary>
    Private lFileCounter As Integer = 0
    Private lCheckStableTime As Boolean = False
    ''' <summary>
    ''' Seconds FileStable waits before relisting; RunFTPdownload reads it from Data(32).
    ''' </summary>
    Private lStableTime As Integer = 0
    ''' <summary>
    ''' Server working directory as last reported by GetDirectory, refreshed by FTPconnect and
    ''' DoCwd. Remote paths are built on it, and DoCheckLink returns to it after probing a link.
    ''' </summary>
    Private lCurrentDirectory As String = ""
    ''' <summary>
    ''' Remote root captured right after the initial change of directory; GetSubdir strips it from
    ''' an entry's directory, and GetFile compares against it to tell root files from files in
    ''' subdirectories.
    ''' </summary>
    Private lRemoteDirectory As String = ""
    Private lRestartSupported As Boolean = False
    ''' <summary>
    ''' When True, the Trace handler appends every control segment to lTraceLogfile; it is set from
    ''' Data(19) and turned off again if a write fails.
    ''' </summary>
    Private lTrace As Boolean = False
    Private lTraceLogfile As String = ""
    ''' <summary>
    ''' Each ignore flag lets CertificateReceived keep the certificate despite one failed check:
    ''' untrusted issuer, name mismatch or invalid date.
    ''' </summary>
    Private lIgnoreCA As Boolean = False
    Private lIgnoreName As Boolean = False
    Private lIgnoreDate As Boolean = False
    Private lRootPath As String = ""
    Private certStore As CertificateStore
    ''' <summary>
    ''' Store location and store name joined by a colon, for example "CurrentUser:My", split apart
    ''' in FTPconnect when a client certificate is named in Data(34).
    ''' </summary>
    Friend lCertificateInfo As String = ""
    Private lUsername As String = ""
    ''' <summary>
    ''' Set by ConnectedChanged when the session drops; ends the disconnect wait in RunFTPupload and
    ''' RunFTPrename.
    ''' </summary>
    Private bDisconnected As Boolean
    ''' <summary>
    ''' Set by TimeoutTimer when no disconnect event arrives in time; being Friend, it can also be
    ''' read outside this module.
    ''' </summary>
    Friend bFTPtimeout As Boolean
    ''' <summary>
    ''' Fires 30000 ms after Start; it is started just before the session is closed and stopped once
    ''' the wait loop ends.
    ''' </summary>
    Private WithEvents TimeoutTimer As New System.Timers.Timer(30000)

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever instance this field holds;
    ''' FTPconnect assigns a new Ftp on each attempt, and the assignment moves the handlers to the
    ''' new object.
    ''' </summary>
    Private WithEvents briderixFTP As Ftp

#Region "Internal functions"

    ''' <summary>
    ''' Called once per Retry call before the first attempt. It clears lists, counters, paths and
    ''' flags, but leaves bDisconnected, bFTPtimeout, certStore and the Ftp object alone; the Run
    ''' functions set those themselves.
    ''' </summary>
    Private Sub FTPinit()
        'Initialize all global variables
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
        lIgnoreName = False
        lIgnoreDate = False
        lRootPath = ""
        lCertificateInfo = ""
        lUsername = ""
        ' New collections are created rather than cleared, so entries held from an earlier job are
        ' dropped with the old objects.
        lFileList = New Collection
        lStableList = New Collection

    End Sub

    ''' <summary>
    ''' Keeps the certificate unless a check fails and its ignore flag is off. Each failed check
    ''' logs its own warning, so a certificate with an untrusted issuer and a bad date logs two
    ''' warnings and then the single rejection error. Any exception is swallowed, leaving Accept as
    ''' it stood when the exception occurred.
    ''' </summary>
    Private Sub briderixFTP_CertificateReceived(ByVal sender As Object, ByVal e As CertificateReceivedEventArgs) Handles briderixFTP.CertificateReceived
        'Raised when a certificate is received from the server; the certificate may be rejected
        Try

            ' Starting from acceptance means only the failing checks below can turn it off.
            e.Accept = True

            'Reject the certificate if its issuer is untrusted
            If (Not e.TrustedRoot) Then
                If Not lIgnoreCA Then
                    LogMessage(WARNING_2008, LogMessageEnum.eWarning, True, False)
                    e.Accept = False
                End If
            End If

            If Not e.ValidName Then
                If Not lIgnoreName Then
                    LogMessage(WARNING_2011, LogMessageEnum.eWarning, True, False)
                    e.Accept = False
                End If
            End If

            'Check certificate validation criteria (optional)
            If Not e.ValidDate Then
                If Not lIgnoreDate Then
                    LogMessage(WARNING_2010, LogMessageEnum.eWarning, True, False)
                    e.Accept = False 'Reject certificate
                End If
            End If

            ' One summary error after all three checks, whichever of them rejected.
            If (e.Accept = False) Then
                LogMessage(ERROR_3010, LogMessageEnum.eError, True, False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only warns; the session goes on without a client certificate, which FTPconnect sets only
    ''' when a matching store entry was found.
    ''' </summary>
    Private Sub briderixFTP_CertificateRequested(ByVal sender As Object, ByVal e As EventArgs) Handles briderixFTP.CertificateRequested
        'Raised when a certificate is requested by the server
        If (briderixFTP.Certificate Is Nothing) Then
            LogMessage(WARNING_2012, LogMessageEnum.eWarning, True, False)

        End If
    End Sub

    ''' <summary>
    ''' A drop sets bDisconnected, ending the wait loops after close; on connect it logs the user
    ''' name that FTPconnect stored before the session opened.
    ''' </summary>
    Private Sub briderixFTP_ConnectedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles briderixFTP.ConnectedChanged
        If Not briderixFTP.Connected Then
            LogMessage(ERROR_3011, LogMessageEnum.eNormal, gAutoLog, False)
            bDisconnected = True
        Else
            LogMessage(INFO_5006 & lUsername, LogMessageEnum.eNormal, gAutoLog, False)
        End If
    End Sub

    Private Sub briderixFTP_Trace(ByVal sender As Object, ByVal e As SegmentEventArgs) Handles briderixFTP.Trace
        Try
            If lTrace Then
                ' The log is opened in Append mode for each segment and disposed right after, so
                ' every line is written out before the next segment arrives.
                Using fstreamTrace As New IO.FileStream(lTraceLogfile, IO.FileMode.Append)
                Dim bytArray As [Byte]()
                Dim strTrace As String
                Dim strSegment As String
                'Hide the password of the PASS command
                strSegment = Regex.Replace(e.Segment.ToString, "^(PASS\s+)[^\r\n]*", "$1********", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                ' ">" marks data sent by the client and "<" data received from the server.
                If e.Segment.Sent Then
                    strTrace = Now.ToString & " > " & strSegment
                Else
                    strTrace = Now.ToString & " < " & strSegment
                End If
                bytArray = System.Text.Encoding.ASCII.GetBytes(strTrace)
                ' ASCII encoding gives one byte per character, so strTrace.Length equals the
                ' number of bytes in the array.
                fstreamTrace.Write(bytArray, 0, strTrace.Length)
                End Using
            End If
        Catch ex As Exception
            LogMessage(ERROR_3012 & ex.Message, LogMessageEnum.eError, True, False)
            LogMessage(WARNING_2013, LogMessageEnum.eWarning, True, False)
            ' With tracing off, later segments skip the file instead of logging the same error
            ' each time.
            lTrace = False
        End Try
    End Sub

    ' Ends the disconnect wait after upload and rename when no ConnectedChanged comes.
    Private Sub TimeoutTimer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles TimeoutTimer.Elapsed
        ' Only raises a flag; the wait loop notices it on its next 100 ms poll.
        bFTPtimeout = True
    End Sub

#End Region

    ''' <summary>
    ''' Builds and configures a new Ftp object from Data and the module fields, returning True once
    ''' GetDirectory has succeeded. Indexes used: 1 host, 2 user, 3 password, 4 port, 12 timeout
    ''' seconds, 15 passive, 20 security, 24 to 28 proxy, 29 rate limit, 34 certificate name, 35
    ''' control address for passive. Any exception, including a non-numeric value in Data, is logged
    ''' and returns False, which makes the Retry loop try again.
    ''' </summary>
    Friend Function FTPconnect(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Try
            Dim strIP, strHostname As String
            Dim hostEntry As IPHostEntry
            briderixFTP = New Ftp

            strHostname = ""
            strIP = ""

            ' When Data(1) does not match RegularExpression_2030 it is resolved through DNS for
            ' the log line, with the first address as strIP. On a match, host and IP are the same
            ' string, which selects the shorter log message below.
            If Not Regex.IsMatch(Data(1), RegularExpression_2030) Then
                LogMessage(INFO_5007 & Data(1) & RegEx_Info_2030, LogMessageEnum.eNormal, gAutoLog, False)

                ' A name that cannot be resolved throws here and ends the attempt in the Catch
                ' before any transfer.
                hostEntry = Dns.GetHostEntry(Data(1))
                strIP = hostEntry.AddressList(0).ToString
                strHostname = hostEntry.HostName
            Else
                strHostname = Data(1)
                strIP = Data(1)
            End If

            lUsername = Data(2)

            With briderixFTP
                .Restart = False
                ' Seconds to milliseconds: "30" gives 30000.
                .Timeout = CType(Data(12), Integer) * 1000
                .MaxTransferRate = CType(Data(29), Integer) * 1024 'Mbps*1024 = Kbps
                .ServerPort = CType(Data(4), Integer)
                .Passive = CType(Data(15), Boolean)
                ' Only the exact text "True" turns the option on; any other value leaves the new
                ' object's setting untouched.
                If Data(35) = "True" Then
                    .UseControlAddressForPassive = True
                End If

                .Server = Data(1)
                .Username = Data(2)
                .Password = Data(3)

                'Proxy
                Select Case Data(24)
                    Case PROXY_NONE
                        .Proxy.Type = FtpProxyType.None
                    Case PROXY_FIREWALL
                        .Proxy.Type = FtpProxyType.Firewall
                    Case PROXY_ANTICIPATE
                        .Proxy.Type = FtpProxyType.Anticipate
                    Case PROXY_STANDARD
                        .Proxy.Type = FtpProxyType.Standard
                    Case PROXY_WEBPROXY
                        .Proxy.Type = FtpProxyType.WebProxy
                    Case PROXY_SITE
                        .Proxy.Type = FtpProxyType.Site
                    Case PROXY_USERATFTPPROXY
                        .Proxy.Type = FtpProxyType.UserAtFtpProxy
                    Case PROXY_OPEN
                        .Proxy.Type = FtpProxyType.Open
                End Select
                ' Proxy server and credentials are copied only for a type other than None; an
                ' unmatched Data(24) leaves whatever type the new object had.
                If .Proxy.Type <> FtpProxyType.None Then
                    .Proxy.Server = Data(25)
                    .Proxy.ServerPort = CType(Data(26), Integer)
                    .Proxy.Username = Data(27)
                    .Proxy.Password = Data(28)
                End If
                'End Proxy

                'Security
                Select Case Data(20)
                    Case SECURITY_NONE
                        .Security = Briderix.PowerTCP.Ftp.Security.None
                    Case SECURITY_EXPLICIT_SSL
                        .Security = Briderix.PowerTCP.Ftp.Security.Explicit
                    Case SECURITY_SSL
                        .Security = Briderix.PowerTCP.Ftp.Security.Implicit
                    Case SECURITY_HTTP_CONNECT
                        .Security = Briderix.PowerTCP.Ftp.Security.Tunnel
                    Case SECURITY_TELNET_AUTH_SSL
                        .Security = Briderix.PowerTCP.Ftp.Security.Telnet
                    Case SECURITY_SSH_TUNNEL
                        .Security = Briderix.PowerTCP.Ftp.Security.Ssh
                    Case SECURITY_SSH_TUNNEL1
                        .Security = Briderix.PowerTCP.Ftp.Security.Ssh1
                    Case SECURITY_SOCKS5_TUNNEL
                        .Security = Briderix.PowerTCP.Ftp.Security.Socks5
                End Select
                ' A client certificate is looked up only when a security mode other than None is
                ' active and Data(34) names one.
                If .Security <> Briderix.PowerTCP.Ftp.Security.None Then
                    If Not Data(34) = "" Then
                        Dim tmpStoreLocation, tmpStoreName As String
                        Dim StoreLocation As CertificateStoreLocation
                        Dim StoreName As CertificateStoreName

                        ' The store comes from lCertificateInfo, which the Run functions copy from
                        ' Data(33), not from Data(34). A value without a colon makes the second
                        ' Split index below throw, ending the connect attempt in the Catch.
                        tmpStoreLocation = lCertificateInfo.Split(":"c)(0)
                        ' Each enum member is compared by its name as text; an unmatched name
                        ' leaves StoreLocation at the enum's default value.
                        If tmpStoreLocation = CertificateStoreLocation.CurrentService.ToString Then
                            StoreLocation = CertificateStoreLocation.CurrentService
                        ElseIf tmpStoreLocation = CertificateStoreLocation.CurrentUser.ToString Then
                            StoreLocation = CertificateStoreLocation.CurrentUser
                        ElseIf tmpStoreLocation = CertificateStoreLocation.CurrentUserGroupPolicy.ToString Then
                            StoreLocation = CertificateStoreLocation.CurrentUserGroupPolicy
                        ElseIf tmpStoreLocation = CertificateStoreLocation.LocalMachine.ToString Then
                            StoreLocation = CertificateStoreLocation.LocalMachine
                        ElseIf tmpStoreLocation = CertificateStoreLocation.LocalMachineEnterprise.ToString Then
                            StoreLocation = CertificateStoreLocation.LocalMachineEnterprise
                        ElseIf tmpStoreLocation = CertificateStoreLocation.LocalMachineGroupPolicy.ToString Then
                            StoreLocation = CertificateStoreLocation.LocalMachineGroupPolicy
                        ElseIf tmpStoreLocation = CertificateStoreLocation.Services.ToString Then
                            StoreLocation = CertificateStoreLocation.Services
                        ElseIf tmpStoreLocation = CertificateStoreLocation.Users.ToString Then
                            StoreLocation = CertificateStoreLocation.Users
                        End If

                        ' Same matching for the store name, so "My" selects
                        ' CertificateStoreName.My.
                        tmpStoreName = lCertificateInfo.Split(":"c)(1)
                        If tmpStoreName = CertificateStoreName.Ca.ToString Then
                            StoreName = CertificateStoreName.Ca
                        ElseIf tmpStoreName = CertificateStoreName.AddressBook.ToString Then
                            StoreName = CertificateStoreName.AddressBook
                        ElseIf tmpStoreName = CertificateStoreName.My.ToString Then
                            StoreName = CertificateStoreName.My
                        ElseIf tmpStoreName = CertificateStoreName.Request.ToString Then
                            StoreName = CertificateStoreName.Request
                        ElseIf tmpStoreName = CertificateStoreName.Root.ToString Then
                            StoreName = CertificateStoreName.Root
                        ElseIf tmpStoreName = CertificateStoreName.Authrootstore.ToString Then
                            StoreName = CertificateStoreName.Authrootstore
                        ElseIf tmpStoreName = CertificateStoreName.Trust.ToString Then
                            StoreName = CertificateStoreName.Trust
                        ElseIf tmpStoreName = CertificateStoreName.TrustedPeople.ToString Then
                            StoreName = CertificateStoreName.TrustedPeople
                        ElseIf tmpStoreName = CertificateStoreName.TrustedPublisher.ToString Then
                            StoreName = CertificateStoreName.TrustedPublisher
                        ElseIf tmpStoreName = CertificateStoreName.Untrusted.ToString Then
                            StoreName = CertificateStoreName.Untrusted
                        ElseIf tmpStoreName = CertificateStoreName.Disallowed.ToString Then
                            StoreName = CertificateStoreName.Disallowed
                        ElseIf tmpStoreName = CertificateStoreName.SmartCardRoot.ToString Then
                            StoreName = CertificateStoreName.SmartCardRoot
                        ElseIf tmpStoreName = CertificateStoreName.UserDS.ToString Then
                            StoreName = CertificateStoreName.UserDS
                        End If

                        certStore = New CertificateStore(StoreLocation, StoreName)


                        Dim dfCert As System.Collections.IEnumerator = certStore.GetEnumerator
                        Dim selCert As Certificate

                        Dim strCertificateInfo(0 To 5) As String

                        ' Takes the first certificate whose Name equals Data(34) exactly; if none
                        ' matches, no certificate is set and nothing is logged.
                        While dfCert.MoveNext
                            selCert = dfCert.Current
                            If selCert.Name = Data(34) Then
                                .Certificate = selCert

                                strCertificateInfo(0) = "Certificate selected: "
                                strCertificateInfo(1) = StoreLocation.ToString
                                strCertificateInfo(2) = ":"
                                strCertificateInfo(3) = StoreName.ToString
                                strCertificateInfo(4) = ":"
                                strCertificateInfo(5) = Data(34)
                                LogMessage(Join(strCertificateInfo, ""), LogMessageEnum.eNormal, gAutoLog, False)
                                Exit While
                            End If
                        End While
                    End If
                End If
                'End SSL

            End With

            ' Three log variants: the proxy form, a bare address when host and IP are equal, and
            ' the host with its resolved address otherwise.
            If briderixFTP.Proxy.Type = FtpProxyType.UserAtFtpProxy Then
                LogMessage(INFO_5008, LogMessageEnum.eNormal, gAutoLog, False)
            ElseIf strHostname = strIP Then
                LogMessage(INFO_5009 & strHostname & INFO_5011, LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage(INFO_5010 & strHostname & "(" & strIP & ")" & INFO_5011, LogMessageEnum.eNormal, gAutoLog, False)
            End If

            ' Reading the working directory requires the server, so a failure to connect or log in
            ' is raised here at the latest and reaches the Catch.
            lCurrentDirectory = briderixFTP.GetDirectory

            Return True
        Catch ex As Exception
            LogMessage(ERROR_3013 & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Data(13) is the retry count. Below 1, one attempt runs and its result is ignored; otherwise
    ''' up to Data(13)+1 attempts run, stopping at the first True, so "2" means three attempts. From
    ''' the second attempt on, the log shows the retry number and the configured count, such as
    ''' retry 1 of 2. A non-numeric Data(13) throws in CType and is logged by the Catch.
    ''' </summary>
    Friend Sub RetryFTPrename(ByVal Data() As String, ByVal DataOrg() As String)
        Try
            Dim i As Integer = 0
            LogMessage(ERROR_3068 & Data(1) & ERROR_3075, LogMessageEnum.eNormal, gAutoLog, False)

            ' FTPinit runs once here, not per attempt, so values set by an earlier attempt carry
            ' into the next unless the Run function sets them again.
            FTPinit()

            If CType(Data(13), Integer) < 1 Then
                RunFTPrename(Data, DataOrg)
            Else
                For i = 1 To CType(Data(13), Integer) + 1
                    Dim tmpMessage(0 To 4) As String
                    tmpMessage(0) = INFO_5016
                    tmpMessage(1) = (i - 1).ToString
                    tmpMessage(2) = INFO_5017
                    tmpMessage(3) = Data(13)
                    tmpMessage(4) = INFO_5018
                    If i > 1 Then
                        LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    If RunFTPrename(Data, DataOrg) Then
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            LogMessage(INFO_5015 & gCommandName & ERROR_3086 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same retry scheme as RetryFTPrename, with RunFTPupload as the attempt; an attempt that
    ''' returns False has already closed its session before the next one starts.
    ''' </summary>
    Friend Sub RetryFTPupload(ByVal Data() As String, ByVal DataOrg() As String)
        Try
            Dim i As Integer = 0
            LogMessage(ERROR_3068 & Data(1) & ERROR_3075, LogMessageEnum.eNormal, gAutoLog, False)

            FTPinit()

            If CType(Data(13), Integer) < 1 Then
                RunFTPupload(Data, DataOrg)
            Else
                For i = 1 To CType(Data(13), Integer) + 1
                    Dim tmpMessage(0 To 4) As String
                    tmpMessage(0) = INFO_5016
                    tmpMessage(1) = (i - 1).ToString
                    tmpMessage(2) = INFO_5017
                    tmpMessage(3) = Data(13)
                    tmpMessage(4) = INFO_5018
                    If i > 1 Then
                        LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    If RunFTPupload(Data, DataOrg) Then
                        Exit For
                    End If
                Next
            End If


        Catch ex As Exception
            LogMessage(ERROR_3085 & gCommandName & ERROR_3086 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Data layout: 5 local file, 6 remote root, 7 create-directory option, 8 final remote name, 14
    ''' transfer mode, 19 debug mode, 21 to 23 certificate ignore flags, 30 trace file, 33
    ''' certificate store, 36 rename option, 37 given temporary name, 38 random temporary name
    ''' option. Returns True whenever it reaches Done, including after a failed directory step; only
    ''' a failed connect or an exception returns False, which is what triggers a retry.
    ''' </summary>
    Private Function RunFTPupload(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Try
            Dim oFile As FileInfo
            Dim check As Integer = 0

            ' FileInfo does not touch the disk yet; a missing local file throws at the first
            ' Length read below, inside the Try.
            oFile = New FileInfo(Data(5))

            Dim RemoteFilename As String
            Dim RenameFilename As String
            Dim tmpFilename As String
            Dim starttime, endtime As DateTime
            Dim Timediff As Long
            Dim kbps As String

            RemoteFilename = ""
            RenameFilename = ""
            tmpFilename = ""
            kbps = ""

            'Copy input into globals
            lRootPath = Data(6)
            ' Only switches tracing on; nothing here switches it off, so once set it stays on
            ' until FTPinit or a trace write failure.
            If Data(19) = MODE_DEBUG Then
                lTrace = True
            End If
            lIgnoreCA = CType(Data(21), Boolean)
            lIgnoreName = CType(Data(22), Boolean)
            lIgnoreDate = CType(Data(23), Boolean)
            lCertificateInfo = Data(33)
            lTraceLogfile = Data(30)

            'Establish connection with remote server
            If Not FTPconnect(Data, DataOrg) Then
                ' Exit Try skips Done and falls to the cleanup block after End Try, which closes
                ' and returns False.
                Exit Try
            End If

            'Create remote root directory if it doesn't exist
            If Data(7) = CREATEDIR_CREATE Then
                If lRootPath <> "" Then
                    If Not CreateDirectoryTree(lRootPath) Then
                        GoTo Done
                    End If
                End If
            End If

            'Change to remote root directory
            If lRootPath <> "" Then
                ' A root that cannot be entered also ends at Done, so the attempt counts as
                ' finished and is not retried.
                If Not DoCwd(lRootPath) Then
                    GoTo Done
                End If
            End If

            LogMessage(INFO_5020 & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog, False)

            If Not Data(8) = "" And Data(36) = RENAME_ID Then
                LogMessage(INFO_5012, LogMessageEnum.eNormal, gAutoLog, False)
            End If
            If Data(38) = TEMP_FILENAME_ID Then
                LogMessage(INFO_5013, LogMessageEnum.eNormal, gAutoLog, False)
            End If
            ' Sizes are logged in whole KB only from 1024 bytes upward: 1500 bytes logs 1, and
            ' 1000 bytes logs nothing.
            If Int(oFile.Length / 1024) > 0 Then
                LogMessage(INFO_5070 & Int(oFile.Length / 1024).ToString & INFO_5071, LogMessageEnum.eNormal, gAutoLog, False)
            End If

            lRemoteDirectory = lCurrentDirectory

            'Create remote filename
            RemoteFilename = lCurrentDirectory & "/" & System.IO.Path.GetFileName(Data(5))
            ' Joining with "/" doubles the slash when the directory is the root: "/" plus "/a.txt"
            ' gives "//a.txt", collapsed here to "/a.txt". Only the file name part of Data(5) is
            ' kept.
            RemoteFilename = Replace(RemoteFilename, "//", "/")
            If Data(8) <> "" Then
                ' Data(8) is a bare name placed in the same remote directory as the upload.
                RenameFilename = lCurrentDirectory & "/" & Data(8)
                RenameFilename = Replace(RenameFilename, "//", "/")
            End If

            'Get unique or temporary filename
            If Not Data(37) = "" And Not Data(38) = TEMP_FILENAME_ID Then
                ' A given name in Data(37) is used only when the random option is off; with the
                ' option on, a fresh 20-character name is generated for every attempt.
                tmpFilename = lCurrentDirectory & "/" & Data(37)
                tmpFilename = Replace(tmpFilename, "//", "/")
            ElseIf Data(38) = TEMP_FILENAME_ID Then
                tmpFilename = lCurrentDirectory & "/" & RandomFilename()
                tmpFilename = Replace(tmpFilename, "//", "/")
            End If

            ' The log shows the name the data is first written to.
            If tmpFilename <> "" Then
                LogMessage(INFO_5018 & Data(5) & INFO_5019 & tmpFilename & INFO_5014, LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage(INFO_5018 & Data(5) & INFO_5019 & RemoteFilename & INFO_5014, LogMessageEnum.eNormal, gAutoLog, False)
            End If

            ' Any mode other than ASCII_DESC, including an empty one, uploads in binary.
            Select Case Data(14)
                Case ASCII_DESC
                    briderixFTP.FileType = FileType.Ascii
                Case Else
                    briderixFTP.FileType = FileType.Binary
            End Select

            ' Replace overwrites an existing remote file of the same name.
            briderixFTP.StoreType = StoreType.Replace

            starttime = DateTime.Now
            ' Four outcomes: with a final name and the rename option, put to the temporary name if
            ' any, otherwise to the plain name, then rename to the final name; with a final name
            ' but no rename option, use the temporary name and rename, or put straight to the
            ' final name; without a final name, use the temporary name and rename to the plain
            ' name, or put to the plain name directly.
            If Data(8) <> "" Then
                If Data(36) = RENAME_ID Then
                    If tmpFilename <> "" Then
                        briderixFTP.Put(Data(5), tmpFilename)
                        LogMessage(INFO_5045 & tmpFilename & INFO_5046 & RenameFilename & INFO_5047, LogMessageEnum.eNormal, gAutoLog, False)
                        briderixFTP.Rename(tmpFilename, RenameFilename)
                    Else
                        briderixFTP.Put(Data(5), RemoteFilename)
                        LogMessage(INFO_5045 & RemoteFilename & INFO_5046 & RenameFilename & INFO_5047, LogMessageEnum.eNormal, gAutoLog, False)
                        briderixFTP.Rename(RemoteFilename, RenameFilename)
                    End If
                Else
                    If tmpFilename <> "" Then
                        briderixFTP.Put(Data(5), tmpFilename)
                        LogMessage(INFO_5045 & tmpFilename & INFO_5046 & RenameFilename & INFO_5047, LogMessageEnum.eNormal, gAutoLog, False)
                        briderixFTP.Rename(tmpFilename, RenameFilename)
                    Else
                        briderixFTP.Put(Data(5), RenameFilename)
                    End If
                End If
            Else
                If tmpFilename <> "" Then
                    briderixFTP.Put(Data(5), tmpFilename)
                    LogMessage(INFO_5045 & tmpFilename & INFO_5046 & RemoteFilename & INFO_5047, LogMessageEnum.eNormal, gAutoLog, False)
                    briderixFTP.Rename(tmpFilename, RemoteFilename)
                Else
                    briderixFTP.Put(Data(5), RemoteFilename)
                End If
            End If

            ' The timed span covers both the put and any rename.
            endtime = DateTime.Now
            ' The rate is bytes over whole seconds over 1024: 5242880 bytes in 4 seconds gives
            ' 1280, logged as " (1280 Kbps)". A difference of 0 seconds or a result of 0 logs no
            ' rate.
            Timediff = DateDiff(DateInterval.Second, starttime, endtime)
            kbps = ""
            If Timediff > 0 Then
                kbps = Int((CType(oFile.Length, Double) / CType(Timediff, Double) / 1024)).ToString
                If kbps <> "0" Then
                    kbps = " (" & kbps & " Kbps)"
                Else
                    kbps = ""
                End If
            Else
                kbps = ""
            End If

            ' Reports the final name the file ended up under.
            If Data(8) <> "" Then
                LogMessage(INFO_5043 & RenameFilename & INFO_5044 & kbps, LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage(INFO_5043 & RemoteFilename & INFO_5044 & kbps, LogMessageEnum.eNormal, gAutoLog, False)
            End If

' Closes the connection and polls every 100 ms, pumping messages with DoEvents, until
' ConnectedChanged sets bDisconnected or, after 30 s, TimeoutTimer sets bFTPtimeout.
Done:
            ' Reached after success and by the GoTo from a failed directory step; both return True
            ' below.
            LogMessage(INFO_5021, LogMessageEnum.eNormal, gAutoLog, False)
            ' Both flags are cleared before the timer starts and the session closes, so a value
            ' left by an earlier wait cannot end this one at once.
            bDisconnected = False
            bFTPtimeout = False
            TimeoutTimer.Start()
            ' The underlying connection is closed first, then the component.
            briderixFTP.Connection.Close()
            briderixFTP.Close()
            While bDisconnected = False And bFTPtimeout = False

                System.Windows.Forms.Application.DoEvents()

                Thread.Sleep(100)
            End While
            ' Stopped here so the next Start counts a full 30 seconds and no later tick sets
            ' bFTPtimeout during another step.
            TimeoutTimer.Stop()

            Return True

        Catch ex As Exception
            LogMessage(ERROR_3085 & gCommandName & ERROR_3087 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
        ' Cleanup for the failure paths; errors while closing, for example when the session never
        ' opened, are ignored.
        Try
            briderixFTP.Connection.Close()
            briderixFTP.Close()
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Builds a 20-character name from the 62 letters and digits, then adds TEMP_FILE_EXTENSION.
    ''' Random.Next(1, 63) yields 1 to 62, and subtracting 1 gives a string index from 0 to 61. On
    ''' an error it logs and returns an empty string.
    ''' </summary>
    Private Function RandomFilename() As String
        Dim i As Integer
        Dim FileChars As String
        Dim Filename As String
        Dim intNumber As String
        Dim objRandom As Random
        Try
            RandomFilename = ""

            FileChars = "abcdefghijklmnopqrstuvwxyz"
            intNumber = "0123456789"

            Filename = ""
            i = 0
            Filename = Filename & FileChars
            Filename = Filename & FileChars.ToUpper
            Filename = Filename & intNumber

            objRandom = New Random
            For i = 1 To 20
                RandomFilename = RandomFilename & Filename.Substring(objRandom.Next(1, Filename.Length + 1) - 1, 1)
            Next
            RandomFilename = RandomFilename & TEMP_FILE_EXTENSION
        Catch ex As Exception
            LogMessage(ERROR_3093 & ex.Message, LogMessageEnum.eError, True, False)
            RandomFilename = ""
        End Try
    End Function

    ''' <summary>
    ''' Walks strDir one segment at a time from the current server directory, entering each segment
    ''' and creating it with MKD only when CWD fails, then returns to the starting directory.
    ''' Backslashes become slashes and empty segments are skipped, so "/a/b", "a\b" and "a//b" all
    ''' create a and then b under the current directory. A failed MKD or following CWD logs the
    ''' segment and returns False, leaving the session inside the part already built; an error from
    ''' the final CWD is not caught here.
    ''' </summary>
    Private Function CreateDirectoryTree(ByVal strDirectory As String) As Boolean
        Dim strCurrentdirectory As String
        Dim dirsplit() As String
        Dim index As Integer

        strCurrentdirectory = briderixFTP.GetDirectory

        strDirectory = strDirectory.Replace("\", "/")
        dirsplit = strDirectory.Split("/"c)
        For index = 0 To dirsplit.Length - 1
            If dirsplit(index) <> "" Then
                'Now create each directory
                Try
                    briderixFTP.Invoke(FtpCommand.Cwd, dirsplit(index))
                Catch exCwd As Exception
                    Try
                        briderixFTP.Invoke(FtpCommand.Mkd, dirsplit(index))
                        briderixFTP.Invoke(FtpCommand.Cwd, dirsplit(index))
                        LogMessage(INFO_5048 & dirsplit(index) & INFO_5049, LogMessageEnum.eNormal, gAutoLog, False)
                    Catch ex As Exception
                        LogMessage(ERROR_3091 & dirsplit(index) & ERROR_3044 & ex.Message, LogMessageEnum.eError, True, False)
                        Return False
                    End Try
                End Try
            End If
        Next

        ' Returning to the saved directory lets the caller's DoCwd(lRootPath) resolve the path
        ' from where it started.
        briderixFTP.Invoke(FtpCommand.Cwd, strCurrentdirectory)

        Return True
    End Function

    ''' <summary>
    ''' Sends REST 1 and reports whether the server accepted it; any error, including a refusal,
    ''' gives False.
    ''' </summary>
    Private Function DoCheckRestart() As Boolean
        Try
            briderixFTP.Invoke(FtpCommand.Rest, "1")
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads the directory back after CWD so lCurrentDirectory holds the server's form of the path,
    ''' which later path building and link probing depend on. Errors are logged with the server's
    ''' message and give False.
    ''' </summary>
    Private Function DoCwd(ByVal d As String) As Boolean
        Try
            briderixFTP.Invoke(FtpCommand.Cwd, d)
            lCurrentDirectory = briderixFTP.GetDirectory
            Return True
        Catch ex As Exception
            LogMessage(ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Errors are not logged; the callers in RunFTPdownload treat False as not removed this time
    ''' and may try the same directory again.
    ''' </summary>
    Private Function RemoveDirectory(ByVal d As String) As Boolean
        Try
            briderixFTP.Invoke(FtpCommand.Rmd, d)
            LogMessage(INFO_5056 & d & INFO_5032, LogMessageEnum.eNormal, gAutoLog, False)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same retry scheme as the other Retry subs, with RunFTPdownload as the attempt.
    ''' </summary>
    Friend Sub RetryFTPdownload(ByVal Data() As String, ByVal DataOrg() As String)
        Try
            Dim i As Integer = 0
            LogMessage(ERROR_3068 & Data(1) & ERROR_3075, LogMessageEnum.eNormal, gAutoLog, False)

            FTPinit()

            If CType(Data(13), Integer) < 1 Then
                RunFTPdownload(Data, DataOrg)
            Else
                For i = 1 To CType(Data(13), Integer) + 1
                    Dim tmpMessage(0 To 4) As String
                    tmpMessage(0) = INFO_5016
                    tmpMessage(1) = (i - 1).ToString
                    tmpMessage(2) = INFO_5017
                    tmpMessage(3) = Data(13)
                    tmpMessage(4) = INFO_5018
                    If i > 1 Then
                        LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    If RunFTPdownload(Data, DataOrg) Then
                        Exit For
                    End If

                Next
            End If



        Catch ex As Exception
            LogMessage(ERROR_3023 & gCommandName & ERROR_3086 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Data layout: 5 remote root, 6 file name pattern, 7 link option for RetrieveFilelist, 8
    ''' "copy" or another mode, 9 local directory, 10 overwrite option, 14 transfer mode, 16 removal
    ''' depth, 17 delete option, 18 local subdirectory option, 31 and 32 stability check and its
    ''' seconds. Returns True whenever it reaches Exitsub, which includes an empty listing, a failed
    ''' root change and a failed GetFile; only a failed connect or an exception returns False and
    ''' triggers a retry.
    ''' </summary>
    Private Function RunFTPdownload(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Dim lFile As clsFileInfo
        Dim lcount As Integer = 0
        Dim i As Integer
        Dim lastdirectory As String = ""
        Dim directoryList As String = ROOTPATHESCAPED
        Try

            'Copy input into globals
            lFile = New clsFileInfo
            lRootPath = Data(5)
            lSearchPattern = Data(6)
            If Data(19) = MODE_DEBUG Then
                lTrace = True
            End If
            lIgnoreCA = CType(Data(21), Boolean)
            lIgnoreName = CType(Data(22), Boolean)
            lIgnoreDate = CType(Data(23), Boolean)
            lCertificateInfo = Data(33)
            lTraceLogfile = Data(30)
            lCheckStableTime = CType(Data(31), Boolean)
            ' A value such as "10" becomes 10 seconds; a non-numeric value throws into the Catch.
            lStableTime = CInt(CLng(Data(32)))

            'Establish connection with remote server
            If Not FTPconnect(Data, DataOrg) Then
                ' As in RunFTPupload, Exit Try leads to the cleanup block and a False result.
                Exit Try
            End If

            'Change to remote root directory
            If lRootPath <> "" Then
                If Not DoCwd(lRootPath) Then
                    GoTo Exitsub
                End If
            End If

            'store current directory
            LogMessage(INFO_5020 & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog, False)
            lRemoteDirectory = lCurrentDirectory

            ' Cleared here so entries from an earlier attempt are not listed twice.
            lFileList = New Collection
            ' The Boolean result is not checked; a listing failure keeps whatever entries were
            ' gathered, and the count below decides what happens next.
            RetrieveFilelist(Data(7))

            ' The logged count leaves out directory entries, including folder links
            ' RetrieveFilelist has marked as directories; an empty collection ends the run at
            ' Exitsub with nothing fetched.
            If lFileList.Count > 0 Then
                For i = 1 To lFileList.Count
                    If Not lFileList.Item(i).isDirectory Then
                        lcount = lcount + 1
                    End If
                Next
                LogMessage(INFO_5022 & lcount.ToString, LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage(INFO_5023, LogMessageEnum.eNormal, gAutoLog, False)
                GoTo Exitsub
            End If
            'get files
            'first files in root path, than directories
            If Data(8) = "copy" Then
                For Each lFile In lFileList
                    If Not lFile.isDirectory Then
                        'get file
                        If Not GetFile(lFile, Data(9), Data(18), Data(10), Data(14), Data(17)) Then
                            ' A failed file stops the whole pass through Exitsub, and the attempt
                            ' still returns True, so no retry follows.
                            GoTo Exitsub
                        Else
                            ' DoEvents lets the UI process pending events, which is how gAbort can
                            ' change during the pass; the check runs only after a successful file.
                            System.Windows.Forms.Application.DoEvents()
                            If gAbort Then
                                LogMessage(INFO_5024, LogMessageEnum.eNormal, gAutoLog, False)
                                Exit For
                            End If
                        End If

                    End If
                Next
                'Empty directory tree

                If Data(17) = DELETEDIR_DELETE Then
                    ' Removal here runs only for DELETEDIR_ONLY_FIRST_LEVEL; with any other depth
                    ' value, copy mode removes nothing.
                    If Data(16) = DELETEDIR_ONLY_FIRST_LEVEL Then
                        Dim tmpFile As clsFileInfo
                        Dim tmpStrDirectory As String

                        Dim booExit As Boolean

                        ' Moving to "/" first means no directory targeted below is the session's
                        ' working directory.
                        DoCwd("/")
                        Do
                            booExit = False
                            ' Walks the list from the end. For a file the candidate is its
                            ' containing directory; for a directory entry it is the entry's own
                            ' path built with ESCAPEDPATH. A candidate equal to the last one
                            ' tried, already in directoryList, or equal to lRootPath is skipped.
                            For index As Integer = lFileList.Count To 1 Step -1
                                tmpFile = lFileList.Item(index)
                                tmpStrDirectory = tmpFile.Directory
                                If tmpFile.isDirectory Then
                                    tmpStrDirectory = tmpFile.Directory & ESCAPEDPATH & tmpFile.FileName
                                End If

                                ' The delimiter on both sides keeps one path from matching inside
                                ' a longer one held in directoryList.
                                If Not tmpStrDirectory = lastdirectory And Not directoryList.Contains(DIRECTORY_DELIMITER & tmpStrDirectory & DIRECTORY_DELIMITER) Then

                                    If Not tmpStrDirectory = lRootPath Then
                                        ' Each successful RMD records the path and forces another
                                        ' pass, so a parent that failed earlier while it still
                                        ' held this child is tried again; the loop ends after a
                                        ' pass that removes nothing.
                                        If RemoveDirectory(tmpStrDirectory) Then
                                            booExit = True
                                            directoryList = directoryList & tmpStrDirectory & DIRECTORY_DELIMITER
                                        End If
                                    End If
                                    lastdirectory = tmpStrDirectory
                                End If
                                System.Windows.Forms.Application.DoEvents()
                                ' Abort leaves only the current pass; booExit still decides
                                ' whether another pass begins.
                                If gAbort Then
                                    LogMessage(INFO_5024, LogMessageEnum.eNormal, gAutoLog, False)
                                    Exit For
                                End If
                            Next

                        Loop While booExit
                    End If

                End If
            Else

                For Each lFile In lFileList
                    If Not lFile.isDirectory Then
                        If Not GetFile(lFile, Data(9), Data(18), Data(10), Data(14), Data(17)) Then
                            GoTo Exitsub
                        Else
                            ' Depth values other than DELETEDIR_ONLY_FIRST_LEVEL remove the file's
                            ' own directory right after each file, never the root. The result is
                            ' ignored, so a directory the server refuses to remove stays, and the
                            ' next file from it tries again.
                            If Data(17) = DELETEDIR_DELETE Then
                                If Not Data(16) = DELETEDIR_ONLY_FIRST_LEVEL Then
                                    If Not lFile.Directory = lRootPath Then

                                        DoCwd("/")

                                        RemoveDirectory(lFile.Directory)

                                    End If
                                End If
                            End If

                        End If
                    End If
                Next
            End If
            ' Exactly one file selects the singular message pair; any other count, including 0,
            ' selects the plural pair.
            If lFileCounter = 1 Then
                LogMessage(INFO_5025 & lFileCounter.ToString & INFO_5028, LogMessageEnum.eNormal, gAutoLog, False)
            Else

                LogMessage(INFO_5026 & lFileCounter.ToString & INFO_5029, LogMessageEnum.eNormal, gAutoLog, False)
            End If

' Exitsub closes only the component, without the disconnect wait used by upload and rename.
Exitsub:    LogMessage(INFO_5031, LogMessageEnum.eNormal, gAutoLog, False)
            briderixFTP.Close()

            Return True
        Catch ex As Exception
            LogMessage(ERROR_3087 & gCommandName & ERROR_3085 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
        ' Failure cleanup, as in RunFTPupload; close errors are ignored.
        Try
            briderixFTP.Connection.Close()
            briderixFTP.Close()
        Catch

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns True without downloading when the file is unstable or already exists without
    ''' OVERWRITE_RECREATE. Returns False, which stops the caller's pass, when it resolves outside
    ''' LocalDir, its directory cannot be entered, or any step throws.
    ''' </summary>
    Private Function GetFile(ByVal lFile As clsFileInfo, ByVal LocalDir As String, ByVal KeepDir As String, ByVal Overwrite As String, ByVal TransferMode As String, ByVal AutoDelete As String) As Boolean
        Dim start, endtime As DateTime
        Dim LocalFilesize As Long
        Dim localFilename As String
        Dim RemoteFilename As String
        Dim localDirectory As String
        Dim Timediff As Long
        Dim kbps As String = ""
        Try

            'Check stable time if enabled
            If lCheckStableTime Then
                ' An unstable file is skipped with True, so the pass continues with the next
                ' entry.
                If Not FileStable(lFile.FileName, lFile.Timestamp, lFile.FileSize, lFile.Directory) Then
                    Return True
                End If
            End If

            RemoteFilename = ""
            localFilename = ""
            ' localDirectory keeps the original base so the containment test below checks against
            ' it even after LocalDir gains a subdirectory.
            localDirectory = LocalDir
            kbps = ""
            RemoteFilename = lFile.FileName

            'Add the remote subdirectory to the local directory
            If KeepDir = DONOT_KEEP_DIR AndAlso Not lRemoteDirectory = lFile.Directory Then
                ' With DONOT_KEEP_DIR and a file below the remote root, the subpath is appended:
                ' root "/in", file directory "/in/a/b" and LocalDir "C:\data" give "C:\data/a/b".
                LocalDir = Replace(localDirectory & "/" & GetSubdir(lFile.Directory), "//", "/")
            End If

            ' A name with ".." segments, or a rooted one that Path.Combine returns as it is, can
            ' resolve outside the base; IsInsideFolder rejects that before anything is written.
            localFilename = Path.Combine(LocalDir, lFile.FileName)
            If Not IsInsideFolder(localDirectory, localFilename) Then
                LogMessage(ERROR_3027 & localFilename, LogMessageEnum.eError, True, False)
                Return False
            End If
            If File.Exists(localFilename) Then
                Dim oLocalFile As New FileInfo(localFilename)
                LocalFilesize = oLocalFile.Length
            Else
                LocalFilesize = 0
                'Create local directory if it doesn't exist
                If Not Directory.Exists(LocalDir) Then
                    Directory.CreateDirectory(LocalDir)
                    LogMessage(INFO_5048 & LocalDir & INFO_5049, LogMessageEnum.eNormal, gAutoLog, False)
                End If
            End If

            ' OVERWRITE_RECREATE deletes the local copy before downloading; otherwise an existing
            ' local file is skipped.
            If Overwrite = OVERWRITE_RECREATE Then
                If File.Exists(localFilename) Then
                    File.Delete(localFilename)
                End If
            Else
                If File.Exists(localFilename) Then
                    LogMessage(INFO_5038 & RemoteFilename & INFO_5039, LogMessageEnum.eNormal, gAutoLog, False)
                    Return True
                End If
            End If

            ' Links and plain files get different opening text; both messages show the remote
            ' name, local path and listed size.
            If lFile.isLink Then
                Dim tmpMessage(0 To 6) As String
                tmpMessage(0) = INFO_5042
                tmpMessage(1) = RemoteFilename
                tmpMessage(2) = INFO_5033
                tmpMessage(3) = localFilename
                tmpMessage(4) = INFO_5035
                tmpMessage(5) = CStr(lFile.FileSize)
                tmpMessage(6) = INFO_5041
                LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)
            Else
                Dim tmpMessage(0 To 6) As String
                tmpMessage(0) = INFO_5034
                tmpMessage(1) = RemoteFilename
                tmpMessage(2) = INFO_5033
                tmpMessage(3) = localFilename
                tmpMessage(4) = INFO_5035
                tmpMessage(5) = CStr(lFile.FileSize)
                tmpMessage(6) = INFO_5041
                LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)
            End If

            Select Case TransferMode
                Case ASCII_DESC
                    briderixFTP.FileType = FileType.Ascii
                Case Else
                    briderixFTP.FileType = FileType.Binary
            End Select

            'Change to remote directory incl. subdirectory
            If Not DoCwd(lFile.Directory) Then
                ' The transfer below uses the bare name, so the session must be in the entry's
                ' directory; a failed change returns False and stops the caller's pass.
                Return False
            End If

            start = Now()
            'Transferfile
            briderixFTP.Get(RemoteFilename, localFilename)
            endtime = Now()
            ' The rate uses the listed size, not the bytes written: 3145728 bytes over 3 seconds
            ' gives Int(3145728 / 3 / 1024) = 1024, logged as " (1024 Kbps)".
            Timediff = DateDiff(DateInterval.Second, start, endtime)
            If Timediff > 0 Then
                kbps = Int((CType(lFile.FileSize, Double) / CType(Timediff, Double) / 1024)).ToString
            Else
                kbps = ""
            End If

            If kbps <> "0" And kbps <> "" Then
                kbps = kbps & " Kbps"
            End If
            ' Counted after a completed transfer and before any remote delete, so a file whose
            ' delete then throws is still counted although GetFile returns False.
            lFileCounter = lFileCounter + 1
            If kbps <> "" Then
                kbps = " (" & kbps & ")"
            End If
            LogMessage(INFO_5024 & kbps, LogMessageEnum.eNormal, gAutoLog, False)

            ' AutoDelete receives Data(17), the same field the caller compares with
            ' DELETEDIR_DELETE; the delete uses the bare name in the directory entered above.
            If AutoDelete = DELETE_REMOTE_FILE Then
                briderixFTP.Delete(RemoteFilename)
                LogMessage(INFO_5036 & RemoteFilename & INFO_5040, LogMessageEnum.eNormal, gAutoLog, False)
            End If

            Return True
        Catch ex As Exception
            LogMessage(ERROR_3027 & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both paths are normalized. The base gets exactly one trailing separator, so "C:\out" does
    ''' not match "C:\outside\x". The length test rejects the folder itself, and case is ignored as
    ''' on Windows. An empty base becomes the root of the current drive; relative paths resolve
    ''' against the process directory.
    ''' </summary>
    Private Function IsInsideFolder(ByVal basePath As String, ByVal filePath As String) As Boolean
        Dim fullBase As String = Path.GetFullPath(If(basePath = "", "\", basePath)).TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(filePath)
        ' For base "C:\data" and file "C:\data\..\x.txt", the full forms are "C:\data\" and
        ' "C:\x.txt", so the prefix test fails and False is returned.
        Return fullPath.Length > fullBase.Length AndAlso fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Waits lStableTime seconds, relists the file's directory into lStableList and calls the file
    ''' stable only when the first entry with the same name has the same size and the same timestamp
    ''' text. Thread.Sleep blocks without DoEvents, so the UI does not update during the wait. A
    ''' listing that throws, a vanished file or any difference returns False with a warning; a
    ''' GetListing failure returns False without it.
    ''' </summary>
    Private Function FileStable(ByVal strFilename As String, ByVal strTimestamp As String, ByVal fSize As Long, ByVal strDir As String) As Boolean
        Dim tmpFile As clsFileInfo
        Try

            lStableList = New Collection
            LogMessage(INFO_5047 & strFilename & INFO_5048, LogMessageEnum.eNormal, gAutoLog, False)
            DoCwd(strDir)
            Dim oListing As Listing = Nothing

            'Wait for the stable time and list the directory again
            Thread.Sleep(lStableTime * 1000)
            ' Listings are requested in ASCII type, as in RetrieveFilelist; GetFile sets the
            ' transfer type again before each file.
            briderixFTP.FileType = FileType.Ascii
            Try
                ' An exception leaves oListing as Nothing, which GetListing treats as an empty
                ' listing, so the file is then reported unstable.
                oListing = briderixFTP.List("", True)
            Catch ex As Exception

            End Try
            ' bStableList True sends the entries to lStableList instead of lFileList; GetListing
            ' also filters by lSearchPattern, which the file already matched.
            If GetListing(oListing, strDir, True) = True Then

                'compare the file with the new listing
                For Each tmpFile In lStableList
                    If tmpFile.FileName = strFilename Then
                        If fSize = tmpFile.FileSize Then
                            If strTimestamp = tmpFile.Timestamp Then
                                LogMessage(INFO_5049 & strFilename & INFO_5050, LogMessageEnum.eNormal, gAutoLog, False)
                                Return True
                            End If
                        End If
                        ' Only the first entry with the name is compared; a mismatch falls through
                        ' to the unstable warning.
                        Exit For
                    End If
                Next

            Else
                lStableList = New Collection
                Return False
            End If
            LogMessage(INFO_5049 & strFilename & INFO_5051, LogMessageEnum.eWarning, gAutoLog, False)
            lStableList = New Collection

            Return False

        Catch ex As Exception
            lStableList = New Collection
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Sends STOU with the file name and reads the outcome inversely: an error from the server
    ''' returns True and a success returns False. strDir only shapes the log message, gaining
    ''' DIRECTORY_DELIMITER unless it already ends in ESCAPEDPATH or "/".
    ''' </summary>
    Private Function CheckLock(ByVal strFilename As String, ByVal strDir As String) As Boolean
        Try
            If Not Right(strDir, 1) = ESCAPEDPATH And Not Right(strDir, 1) = "/" Then
                strDir = strDir & DIRECTORY_DELIMITER
            End If


            LogMessage(INFO_5047 & strDir & strFilename & INFO_5058, LogMessageEnum.eWarning, True, False)

            briderixFTP.Invoke(FtpCommand.Stou, strFilename)
            Return False
        Catch ex As Exception
            LogMessage(INFO_5047 & ex.Message, LogMessageEnum.eWarning, True, False)

            Return True
        End Try
    End Function

    ''' <summary>
    ''' Strips one trailing "/" from both strDir and lRemoteDirectory, then drops the root's length
    ''' plus the joining slash from the front of strDir. Root "/in" and "/in/a/b" give "a/b"; a root
    ''' of "/" becomes empty after trimming, so "/a/b" gives "a/b". Equal or empty paths give "".
    ''' Only lengths are used, so strDir is assumed to start with the root; a shorter strDir makes
    ''' Right throw, and the Catch logs it and returns "".
    ''' </summary>
    Private Function GetSubdir(ByVal strDir As String) As String
        Dim strRemoteroot As String
        Try
            'Remove any trailing slash
            If Right(strDir, 1) = "/" Or Right(strDir, 1) = "/" Then
                If strDir.Length > 1 Then
                    strDir = Left(strDir, strDir.Length - 1)
                Else
                    strDir = ""
                End If
            End If

            strRemoteroot = lRemoteDirectory

            'Remove trailing slash if existing
            If Right(strRemoteroot, 1) = "/" Or Right(strRemoteroot, 1) = "/" Then
                If strRemoteroot.Length > 1 Then
                    strRemoteroot = Left(strRemoteroot, strRemoteroot.Length - 1)
                Else
                    strRemoteroot = ""
                End If
            End If
            If strRemoteroot = "/" Then
                If strDir = "" Then
                    GetSubdir = ""
                ElseIf strDir = strRemoteroot Then
                    GetSubdir = ""
                Else
                    GetSubdir = Right(strDir, strDir.Length - strRemoteroot.Length)
                End If
            Else
                If strDir = "" Then
                    GetSubdir = ""
                ElseIf strDir <> strRemoteroot Then
                    GetSubdir = Right(strDir, strDir.Length - strRemoteroot.Length - 1)
                Else
                    GetSubdir = ""
                End If
            End If
        Catch ex As Exception
            LogMessage(ERROR_3007 & ex.Message, LogMessageEnum.eError, True, False)
            GetSubdir = ""
        End Try
    End Function

    ''' <summary>
    ''' Lists the current directory into lFileList and, when Subdir is "no", follows folder links:
    ''' each unvisited link is marked as a directory, entered, and its listing appended. Ordinary
    ''' directories are never entered, only links. The While repeats because links found in an
    ''' appended listing lie past the For bound, which is fixed when the For starts; it ends after a
    ''' pass that finds none. A failed change or listing returns False, keeping the entries gathered
    ''' so far.
    ''' </summary>
    Private Function RetrieveFilelist(ByVal Subdir As String) As Boolean
        Dim i As Integer
        Dim booExit As Boolean
        Try

            LogMessage(INFO_5053, LogMessageEnum.eNormal, gAutoLog, False)
            'Get directory listing
            briderixFTP.FileType = FileType.Ascii
            Dim oListing As Listing = Nothing
            Try
                ' Errors are swallowed; a Nothing listing is treated as empty by GetListing.
                oListing = briderixFTP.List("", True)
            Catch ex As Exception

            End Try
            'Retrieve listing in current directory
            If Not GetListing(oListing, lCurrentDirectory, False) Then
                Return False
            End If
            'Retrieve listing in linked directories
            If Subdir = "no" Then
                If lFileList.Count > 0 Then
                    booExit = False
                    While Not booExit
                        booExit = True
                        For i = 1 To lFileList.Count
                            If lFileList.Item(i).isFolderLink And Not lFileList.Item(i).isDirectory Then
                                ' Marking the entry before entering it keeps it from being visited
                                ' twice and makes the count and GetFile skip it.
                                lFileList.Item(i).isDirectory = True
                                booExit = False
                                ' DoCwd updates lCurrentDirectory, so the appended entries carry
                                ' the link target's path as the server reports it.
                                If Not DoCwd(lFileList.Item(i).Directory & "/" & lFileList.Item(i).FileName) Then
                                    Return False
                                End If

                                oListing = Nothing
                                Try
                                    oListing = briderixFTP.List("", True)
                                Catch ex As Exception

                                End Try
                                If Not GetListing(oListing, lCurrentDirectory, False) Then
                                    Return False
                                End If
                            End If
                        Next

                    End While
                End If
            End If

            Return True
        Catch ex As Exception
            LogMessage(ERROR_3018 & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends clsFileInfo entries for one listing to lStableList when bStableList is True,
    ''' otherwise to lFileList, each tagged with strDir. Directory entries come first, unfiltered,
    ''' then files and links whose names match lSearchPattern; Unknown entries and names equal to
    ''' DIRECTORY_DELIMITER or ESCAPEDPATH are skipped. A Nothing listing returns True with nothing
    ''' added. An exception, such as an invalid pattern, is logged and returns False after any
    ''' partial additions.
    ''' </summary>
    Private Function GetListing(ByVal le As Listing, ByVal strDir As String, ByVal bStableList As Boolean) As Boolean
        Dim entry As ListEntry
        Dim lFile As clsFileInfo

        Try
            If le Is Nothing Then
                Return True
            End If

            'parse result
            lFile = New clsFileInfo
            ' A name-only Nlst listing carries no types or sizes, so no entries are built; its
            ' text, if any, goes to InvalidList and the result is still True.
            If Not le.Format = ListingFormat.Nlst Then
                'First the directories
                For Each entry In le
                    If entry.Type = EntryType.Directory Then
                        If entry.Name <> DIRECTORY_DELIMITER And entry.Name <> ESCAPEDPATH Then
                            lFile = New clsFileInfo
                            lFile.FileName = entry.Name
                            lFile.FileSize = entry.Size
                            lFile.Timestamp = entry.TimeStamp
                            lFile.isDirectory = True
                            lFile.isLink = False
                            lFile.isFolderLink = False
                            lFile.Directory = strDir
                            If bStableList Then
                                lStableList.Add(lFile)
                            Else
                                lFileList.Add(lFile)
                            End If
                        End If
                    End If
                Next

                'Then the files and links matching the search pattern
                For Each entry In le
                    If entry.Name <> DIRECTORY_DELIMITER And entry.Name <> ESCAPEDPATH And entry.Type <> EntryType.Directory And entry.Type <> EntryType.Unknown Then
                        ' Regex.IsMatch finds the pattern anywhere in the name unless it is
                        ' anchored, so "txt" matches "a.txt.bak".
                        If Regex.IsMatch(entry.Name, lSearchPattern) Then
                            If entry.Type = EntryType.Link Then
                                'Add link information
                                lFile = New clsFileInfo
                                lFile.FileName = entry.Name
                                lFile.FileSize = entry.Size
                                lFile.Timestamp = entry.TimeStamp
                                lFile.Directory = strDir
                                ' A link whose target can be entered with CWD is flagged as a
                                ' folder link for RetrieveFilelist; any other link is kept as a
                                ' file to download.
                                If DoCheckLink(entry.Destination) Then
                                    lFile.isDirectory = False
                                    lFile.isLink = False
                                    lFile.isFolderLink = True
                                Else
                                    lFile.isDirectory = False
                                    lFile.isLink = True
                                    lFile.isFolderLink = False
                                End If
                            Else
                                lFile = New clsFileInfo
                                lFile.FileName = entry.Name
                                lFile.FileSize = entry.Size
                                lFile.Timestamp = entry.TimeStamp
                                lFile.isDirectory = False
                                lFile.isLink = False
                                lFile.isFolderLink = False
                                lFile.Directory = strDir
                            End If
                            If bStableList Then
                                lStableList.Add(lFile)
                            Else
                                lFileList.Add(lFile)
                            End If
                        End If
                    End If
                Next

            Else
                If le.ToString <> "" Then
                    Call InvalidList(le.ToString)
                End If
            End If

            Return True
        Catch ex As Exception
            LogMessage(ERROR_3078 & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Probes a link target with CWD; a failure means it is not a directory and returns False.
    ''' After success it returns to lCurrentDirectory so the listing context is restored; an error
    ''' on that return is logged only when its message is non-empty, and True is returned either
    ''' way.
    ''' </summary>
    Private Function DoCheckLink(ByVal entry As String) As Boolean

        'Check if entry is actually a link
        Try
            briderixFTP.Invoke(FtpCommand.Cwd, entry)

        Catch

            Return False
        End Try
        Try
            briderixFTP.Invoke(FtpCommand.Cwd, lCurrentDirectory)
        Catch ex As Exception
            If Not ex.Message.Trim = "" Then
                LogMessage(ERROR_3079 & ex.Message, LogMessageEnum.eError, True, False)

            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Logs the unparsed listing text as a warning; errors while logging are ignored.
    ''' </summary>
    Private Sub InvalidList(ByVal ln As String)
        Try

            Dim strMsg As String = WARNING_2014
            strMsg = strMsg & INFO_5059
            strMsg = strMsg & INFO_5060 & ln

            LogMessage(strMsg, LogMessageEnum.eWarning, gAutoLog, False)
        Catch ex As Exception

        End Try
    End Sub


#Region "Instructions"
    ''' <summary>
    ''' Renames Data(5) to Data(6) on the server, both relative to the login directory since no root
    ''' change is made here. Settings are copied into the module fields before FTPconnect because
    ''' the event handlers read them. On success the session is closed with the same disconnect wait
    ''' as RunFTPupload and True is returned; a failed connect, an exception, or a failed type
    ''' setting outside rename mode reaches Closeconnection and returns False, which the Retry loop
    ''' retries.
    ''' </summary>
    Private Function RunFTPrename(ByVal Data() As String, ByVal DataOrg() As String) As Boolean
        Try
            Dim tmpMessage(0 To 4) As String

            If Data(19) = MODE_DEBUG Then
                lTrace = True
            End If
            lIgnoreCA = CType(Data(21), Boolean)
            lIgnoreName = CType(Data(22), Boolean)
            lIgnoreDate = CType(Data(23), Boolean)
            lTraceLogfile = Data(30)
            lCertificateInfo = Data(33)
            'Establish connection with remote server
            If Not FTPconnect(Data, DataOrg) Then
                GoTo Closeconnection
            End If
            tmpMessage(0) = INFO_5062
            tmpMessage(1) = Data(5)
            tmpMessage(2) = INFO_5063
            tmpMessage(3) = Data(6)
            tmpMessage(4) = INFO_5064
            LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)

            Try

                briderixFTP.FileType = FileType.Ascii
                briderixFTP.StoreType = StoreType.Replace

            Catch ex As Exception
                ' When setting the type fails, only RENAME_ID mode goes on to the rename; any
                ' other mode closes the session.
                If Not Data(36) = RENAME_ID Then
                    GoTo Closeconnection
                End If
            End Try


            ' A rename the server refuses throws and is logged by the Catch below, and the session
            ' is then closed.
            briderixFTP.Rename(Data(5), Data(6))
            tmpMessage(0) = INFO_5065
            tmpMessage(1) = Data(5)
            tmpMessage(2) = INFO_5027
            tmpMessage(3) = Data(6)
            tmpMessage(4) = INFO_5066
            LogMessage(Join(tmpMessage, ""), LogMessageEnum.eNormal, gAutoLog, False)

            LogMessage(INFO_5067, LogMessageEnum.eNormal, gAutoLog, False)
            ' Flags are cleared before the close so values left from an earlier wait cannot end
            ' this one early.
            bDisconnected = False
            bFTPtimeout = False
            TimeoutTimer.Start()
            briderixFTP.Connection.Close()
            briderixFTP.Close()
            While bDisconnected = False And bFTPtimeout = False
                System.Windows.Forms.Application.DoEvents()
                Thread.Sleep(100)
            End While

            TimeoutTimer.Stop()

            Return True

        Catch ex As Exception
            LogMessage(ERROR_2034 & gCommandName & ERROR_3080 & ex.Message, LogMessageEnum.eError, True, False)
        End Try
' Reached by GoTo and by falling out of the Catch; close errors are ignored, as the session may
' never have opened.
Closeconnection:
        Try
            briderixFTP.Connection.Close()

            briderixFTP.Close()
        Catch ex As Exception

        End Try
        Return False
    End Function
#End Region


End Module
