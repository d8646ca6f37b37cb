Imports System.Text
Imports System.IO

Imports Briderix.PowerTCP.Ftp
Imports Briderix.PowerTCP.Ftp.Security
Imports SBSftpCommon
Imports SBSimpleSftp
Imports System.Windows.Forms

''' <summary>
''' All state for one trigger check lives in module-level fields, so calls share it and checks must
''' not overlap. TriggerFTP reads the settings array and connects over FTP or SFTP. It fills
''' lFileList with clsFileInfo entries, descending into subdirectories when asked, and reports
''' whether any non-directory entry matched the search pattern.
''' </summary>
Module modFTP

    Dim lUsername As String = ""
    ''' <summary>
    ''' Directory last reported by the FTP server. DoCwd updates it, and DoCheckLink returns to it
    ''' after probing a link, so it must name the directory currently being listed.
    ''' </summary>
    Friend lCurrentDirectory As String = ""
    Friend lRemoteDirectory As String = ""
    Dim lRestartSupported As Boolean = False
    Friend lTrace As Boolean = False
    Friend lTraceLogfile As String = ""
    ''' <summary>
    ''' Each of these three flags relaxes one certificate check in briderixFTP_CertificateReceived.
    ''' TriggerFTP overwrites a flag only when its setting is non-empty, so an empty setting keeps
    ''' the value from an earlier call.
    ''' </summary>
    Friend lIgnoreCA As Boolean = False
    Friend lIgnoreName As Boolean = False
    Friend lIgnoreDate As Boolean = False
    Friend lRootPath As String = ""
    ''' <summary>
    ''' Store opened in FTPconnect for the client certificate lookup; it stays referenced until the
    ''' next connect replaces it.
    ''' </summary>
    Private certStore As CertificateStore
    Friend lCertificateInfo As String = ""
    ''' <summary>
    ''' Collects clsFileInfo entries across all listings of one call. TriggerFTP replaces it at the
    ''' start of each call and sets it to Nothing before returning.
    ''' </summary>
    Private lFileList As New Collection
    Private iTotalSize As Integer = 0

    ''' <summary>
    ''' Accept starts True, and each failed check (trusted root, name, date) sets it False unless
    ''' that check's ignore flag is set. Example: an untrusted root with lIgnoreCA True and a valid
    ''' name and date leaves Accept True. An invalid date with lIgnoreDate False rejects the
    ''' certificate even when the other checks were ignored. Errors are swallowed, leaving Accept at
    ''' whatever value it had reached.
    ''' </summary>
    Private Sub briderixFTP_CertificateReceived(ByVal sender As Object, ByVal e As Briderix.PowerTCP.Ftp.CertificateReceivedEventArgs) Handles briderixFTP.CertificateReceived
        Try
            LogMessage("" & gTriggerName & "", LogMessageEnum.eWarning, True)
            e.Accept = True
            If Not e.TrustedRoot AndAlso Not lIgnoreCA Then
                LogMessage("" & gTriggerName & "", LogMessageEnum.eWarning, True)
                e.Accept = False
            End If
            If Not e.ValidName AndAlso Not lIgnoreName Then
                LogMessage("" & gTriggerName & "", LogMessageEnum.eWarning, True)
                e.Accept = False
            End If
            If Not e.ValidDate AndAlso Not lIgnoreDate Then
                LogMessage("" & gTriggerName & "", LogMessageEnum.eWarning, True)
                e.Accept = False
            End If
            ' The error is logged once after all three checks, however many of them failed.
            If Not e.Accept Then
                LogMessage("" & gTriggerName & "", LogMessageEnum.eError, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only warns when FTPconnect chose no client certificate; nothing is supplied here.
    ''' </summary>
    Private Sub briderixFTP_CertificateRequested(ByVal sender As Object, ByVal e As System.EventArgs) Handles briderixFTP.CertificateRequested
        If briderixFTP.Certificate Is Nothing Then
            LogMessage("", LogMessageEnum.eWarning, True)
        End If
    End Sub

    Private Sub briderixFTP_ConnectedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles briderixFTP.ConnectedChanged
    End Sub

    ''' <summary>
    ''' Appends one line per protocol segment to lTraceLogfile, opening and closing the file for
    ''' each segment. Any failure logs the error and switches tracing off, so later segments do not
    ''' retry the write.
    ''' </summary>
    Private Sub briderixFTP_Trace(ByVal sender As Object, ByVal e As Briderix.PowerTCP.Ftp.SegmentEventArgs) Handles briderixFTP.Trace
        Dim TraceLine As String = ""
        Dim TraceFile As FileStream
        Try
            If lTrace Then
                TraceFile = New FileStream(lTraceLogfile, FileMode.Append)
                Dim SegmentText As String = e.Segment.ToString
                ' Masks the password so the login command never reaches the trace file in clear
                ' text.
                If SegmentText.StartsWith("PASS ", StringComparison.OrdinalIgnoreCase) Then
                    SegmentText = "PASS ********"
                End If
                If e.Segment.Sent Then
                    TraceLine = Now.ToString & "" & SegmentText
                Else
                    TraceLine = Now.ToString & "" & SegmentText
                End If
                ' Encoding.ASCII yields one byte per character (non-ASCII characters become '?'),
                ' so the character count equals the number of bytes written.
                TraceFile.Write(Encoding.ASCII.GetBytes(TraceLine), 0, TraceLine.Length)
                TraceFile.Close()
            End If
        Catch ex As Exception
            LogMessage("" & gTriggerName & "" & ex.Message, LogMessageEnum.eError, True)
            LogMessage("", LogMessageEnum.eWarning, True)
            lTrace = False
        End Try
    End Sub

    ''' <summary>
    ''' Data is a positional settings array. This method reads indexes 5, 6, 7, 10, 11, 13 to 15, 17
    ''' and 23, and the connect methods read more (up to 22 for FTP and 27 for SFTP). A short array
    ''' throws, and the error is logged below. Returns True only when the collected list holds at
    ''' least one entry that is not a directory.
    ''' </summary>
    Friend Function TriggerFTP(ByVal Data() As String) As Boolean

        Try
            Dim oFileInfo As New clsFileInfo

            lRootPath = Data(5)

            lSearchPattern = Data(6)

            ' Only "True" switches tracing on. Nothing here switches it off, so lTrace stays True
            ' for later calls until a trace write fails.
            If Data(10) = "True" Then
                lTrace = True
            End If
            lTraceLogfile = Data(11)
            'Get rid of empty ones	
            If Data(13) <> "" Then
                ' Implicit string-to-Boolean conversion: "True" or "False" convert, and any other
                ' text throws and ends the call through the Catch below.
                lIgnoreCA = Data(13)
            End If
            If Data(14) <> "" Then
                lIgnoreName = Data(14)
            End If
            If Data(15) <> "" Then
                lIgnoreDate = Data(15)
            End If

            lCertificateInfo = Data(17)
            lFileList = New Collection

            ' Protocol text other than "FTP" or "SFTP" skips both branches and leaves lFileList
            ' empty, so the result is False.
            Select Case Data(23)

                Case "FTP"
                    If Not FTPconnect(Data) Then
                        ' Exit Try jumps to the cleanup block after the Catch. The function then
                        ' ends without a Return, which yields False.
                        Exit Try
                    Else
                        If lRootPath <> "" Then
                            ' The root is entered before listing, so lCurrentDirectory, which
                            ' GetListing stores on each entry, names the root.
                            If Not DoCwd(lRootPath) Then
                                Exit Try
                            End If
                        End If

                        'add Cwd functionality
                        lRemoteDirectory = lCurrentDirectory

                        RetrieveFilelist(Data(7))

                        briderixFTP.Close()

                    End If
                Case "SFTP"
                    sFTPinit()
                    If Not SFTPconnect(Data) Then
                        Exit Try
                    Else

                        ' The SFTP path never changes directory. currentDir and orgCurrentDir hold
                        ' the root, and SFTPGetListing resolves every path from them.
                        currentDir = Data(5)

                        orgCurrentDir = Data(5)

                        SFTPRetrieveFilelist(Data(7))

                        SFTPDisconnect()

                    End If
            End Select

            ' Directory entries alone never fire the trigger; one file or link entry at any depth
            ' does. Example: {dir "in", file "in/a.csv"} returns True, while {dir "in"} returns
            ' False.
            If lFileList.Count > 0 Then
                For Ctr As Integer = 1 To lFileList.Count
                    If Not lFileList.Item(Ctr).isDirectory Then
                        lFileList = Nothing
                        Return True
                    End If
                Next
            End If
            lFileList = Nothing
            Return False
        Catch ex As Exception
            LogMessage("Interface " & gTriggerName & " has problems (" & ex.Message, LogMessageEnum.eError, True)
        End Try
        ' Reached only after Exit Try or an exception, because the success paths return earlier.
        ' On the SFTP path briderixFTP may never have been created, and any error from these
        ' closes is swallowed.
        Try
            briderixFTP.Connection.Close()

            briderixFTP.Close()

            lFileList = Nothing
        Catch ex As Exception
        End Try


    End Function

    ''' <summary>
    ''' Sends the command for enum value 1 with the path, then reads the server's working directory
    ''' back into lCurrentDirectory. Later listings and link probes therefore use the path as the
    ''' server reports it. Any exception is logged and gives False.
    ''' </summary>
    Private Function DoCwd(ByVal d As String) As Boolean
        Try

            briderixFTP.Invoke(CType(1, FtpCommand), d)             'what if cwd failed??

            lCurrentDirectory = briderixFTP.GetDirectory()
            DoCwd = True

        Catch ex As Exception
            LogMessage(ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Recreated by each FTPconnect; WithEvents lets the Handles clauses above attach to every new
    ''' instance.
    ''' </summary>
    Private WithEvents briderixFTP As Briderix.PowerTCP.Ftp.Ftp

    ''' <summary>
    ''' Configures a new FTP component from Data and returns True once GetDirectory succeeds. Any
    ''' exception is logged and gives False, including a bad index, unparsable numeric text or a
    ''' failing server call.
    ''' </summary>
    Private Function FTPconnect(ByVal Data() As String) As Boolean

        Try

            Dim nc As Briderix.PowerTCP.Ftp.Certificate

            'Set up the FTP connection properties
            briderixFTP = New Briderix.PowerTCP.Ftp.Ftp()

            lUsername = Data(2)

            With briderixFTP

                .Restart = False
                ' Data(8) is multiplied by 1000, so "30" becomes 30000; non-numeric text throws.
                .Timeout = CInt(Data(8)) * 1000
                .MaxTransferRate = 0		'unlimited

                .ServerPort = Data(4)                   '21 default
                .Passive = Data(9)                      '1 = active, 0 = passive
                .Server = Data(1)
                .Username = Data(2)
                .Password = Data(3)
                ' The text must match one of these names exactly. Unknown text leaves the proxy
                ' type as the new component had it.
                Select Case Data(18)

                    Case "FTP_PROXY_NONE"
                        .Proxy.Type = FtpProxyType.None
                    Case "FTP_PROXY_FTPONE"
                        .Proxy.Type = CType(1, FtpProxyType)
                    Case "FTP_PROXY_FTPONEALT"
                        .Proxy.Type = CType(2, FtpProxyType)
                    Case "FTP_PROXY_FTPPLUS"
                        .Proxy.Type = CType(3, FtpProxyType)
                    Case "FTP_PROXY_FTPSITE"
                        .Proxy.Type = CType(4, FtpProxyType)
                    Case "FTP_PROXY_DIRECT"
                        .Proxy.Type = CType(5, FtpProxyType)
                    Case "FTP_PROXY_USERNAMEATHOSTINUSERNAME"
                        .Proxy.Type = CType(6, FtpProxyType)
                    Case "FTP_PROXY_SITEHOST"
                        .Proxy.Type = CType(7, FtpProxyType)

                End Select

                ' Proxy host, port and credentials are applied only when a proxy type other than
                ' None is in effect.
                If .Proxy.Type <> FtpProxyType.None Then
                    .Proxy.Server = Data(19)
                    .Proxy.ServerPort = Data(20)
                    .Proxy.Username = Data(21)
                    .Proxy.Password = Data(22)
                End If

                ' Same pattern as the proxy mapping: the settings text picks an enum value, and
                ' unknown text keeps the component's existing Security value.
                Select Case Data(12)

                    Case "FTPS_NONE"
                        .Security = Briderix.PowerTCP.Ftp.Security.None       'default
                    Case "FTPS_SSLV3"
                        .Security = CType(5, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_EXPLICIT_TLS"    'also FTPS
                        .Security = CType(6, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_TLS"
                        .Security = CType(2, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_IMPLICIT_TLS"
                        .Security = CType(3, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_IMPLICIT_SSL"
                        .Security = CType(4, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_SSLV2"
                        .Security = CType(1, Briderix.PowerTCP.Ftp.Security)
                    Case "FTPS_SSL"         'Also FTPIS
                        .Security = CType(7, Briderix.PowerTCP.Ftp.Security)

                End Select

                ' A client certificate is looked up only when a security mode is set and
                ' certificate settings exist. lCertificateInfo holds the same text as Data(17),
                ' set in TriggerFTP, in the form "Location:StoreName", for example
                ' "CurrentUser:My". Text without a colon makes MyList(1) throw and fails the
                ' connect.
                If .Security <> Briderix.PowerTCP.Ftp.Security.None And Data(17) <> "" Then

                    Dim MyList As String() = lCertificateInfo.Split(":")
                    'THis needs to determine the storelocation
                    Dim LocationString As String = MyList(0)
                    Dim NameString As String = MyList(1)
                    Dim CertificateStoreLocation As Briderix.PowerTCP.Ftp.CertificateStoreLocation


                    ' Compared against the enum member names, so the text must spell a member
                    ' exactly. Unmatched text leaves the variable at its default value.
                    Select Case LocationString

                        Case CertificateStoreLocation.CurrentService.ToString
                            CertificateStoreLocation = CertificateStoreLocation.CurrentService

                        Case CertificateStoreLocation.CurrentUser.ToString
                            CertificateStoreLocation = CertificateStoreLocation.CurrentUser

                        Case CertificateStoreLocation.CurrentUserGroupPolicy.ToString
                            CertificateStoreLocation = CertificateStoreLocation.CurrentUserGroupPolicy

                        Case CertificateStoreLocation.LocalMachine.ToString
                            CertificateStoreLocation = CertificateStoreLocation.LocalMachine

                        Case CertificateStoreLocation.LocalMachineEnterprise.ToString
                            CertificateStoreLocation = CertificateStoreLocation.LocalMachineEnterprise

                        Case CertificateStoreLocation.LocalMachineGroupPolicy.ToString
                            CertificateStoreLocation = CertificateStoreLocation.LocalMachineGroupPolicy

                        Case CertificateStoreLocation.Services.ToString
                            CertificateStoreLocation = CertificateStoreLocation.Services

                        Case CertificateStoreLocation.Users.ToString
                            CertificateStoreLocation = CertificateStoreLocation.Users

                    End Select


                    Dim CertificateStoreName As Briderix.PowerTCP.Ftp.CertificateStoreName

                    Select Case NameString

                        Case CertificateStoreName.Ca.ToString
                            CertificateStoreName = CertificateStoreName.Ca

                        Case CertificateStoreName.My.ToString
                            CertificateStoreName = CertificateStoreName.My

                        Case CertificateStoreName.Root.ToString
                            CertificateStoreName = CertificateStoreName.Root

                        Case CertificateStoreName.Address.ToString
                            CertificateStoreName = CertificateStoreName.Address

                        Case CertificateStoreName.AuthRoot.ToString
                            CertificateStoreName = CertificateStoreName.AuthRoot

                        Case CertificateStoreName.CertificateAuthority.ToString
                            CertificateStoreName = CertificateStoreName.CertificateAuthority

                        Case CertificateStoreName.Disallowed.ToString
                            CertificateStoreName = CertificateStoreName.Disallowed

                        Case CertificateStoreName.Mail.ToString
                            CertificateStoreName = CertificateStoreName.Mail

                        Case CertificateStoreName.Remote.ToString
                            CertificateStoreName = CertificateStoreName.Remote

                        Case CertificateStoreName.Revoked.ToString
                            CertificateStoreName = CertificateStoreName.Revoked

                        Case CertificateStoreName.Trust.ToString
                            CertificateStoreName = CertificateStoreName.Trust

                        Case CertificateStoreName.TrustedPeople.ToString
                            CertificateStoreName = CertificateStoreName.TrustedPeople

                        Case CertificateStoreName.TrustedPublisher.ToString
                            CertificateStoreName = CertificateStoreName.TrustedPublisher
                    End Select


                    ' Keeps the first certificate in the store whose Name equals the whole
                    ' Data(17) text. If none matches, no certificate is set and
                    ' CertificateRequested will warn.
                    certStore = New CertificateStore(CertificateStoreLocation, CertificateStoreName)

                    For Each nc In certStore

                        If nc.Name = Data(17) Then
                            briderixFTP.Certificate = nc
                            Exit For
                        End If

                    Next
                End If

                ' Reads the starting directory that DoCheckLink and GetListing rely on; an
                ' exception here is caught below and fails the connect.
                lCurrentDirectory = briderixFTP.GetDirectory()

            End With

            Return True

        Catch ex As Exception
            LogMessage("Unable to connect to FTP server " & gTriggerName & " (" & ex.Message, LogMessageEnum.eError, True)
            FTPconnect = False
        End Try

    End Function

    ''' <summary>
    ''' Lists the current directory into lFileList and, when Subdir is "YES", keeps descending into
    ''' directories not yet visited. Returns False when a change of directory or a listing fails,
    ''' leaving the entries gathered so far in lFileList.
    ''' </summary>
    Private Function RetrieveFilelist(ByVal Subdir As String) As Boolean
        Dim le As Briderix.PowerTCP.Ftp.Listing
        Dim Ctr As Integer
        Dim bSubDirExists As Boolean

        Try

            briderixFTP.FileType = CType(1, Briderix.PowerTCP.Ftp.FileType)

            le = Nothing 'request new listing, so clear possible old one

            Try
                ' A List failure is swallowed and leaves le as Nothing. GetListing treats that as
                ' an empty directory, so an unlistable directory adds nothing instead of failing
                ' the run.
                le = briderixFTP.List("", True)
            Catch ex As Exception
            End Try

            If Not GetListing(le, lCurrentDirectory) Then
                Return False
            End If


            If Subdir = "YES" Then
                'if subdir exists then recurse into root()
                If lFileList.Count > 0 Then

                    bSubDirExists = True
                    ' A For loop fixes its upper bound when it starts, so entries appended during
                    ' a pass are seen only on the next pass. The While repeats until a pass finds
                    ' no unvisited directory. Example: root holds dir A and A holds dir B. Pass 1
                    ' visits A and appends B, pass 2 visits B, and pass 3 finds nothing and stops.
                    While bSubDirExists
                        bSubDirExists = False

                        For Ctr = 1 To lFileList.Count

                            'if Dir=True en subdir = false
                            If lFileList(Ctr).isDirectory And Not lFileList(Ctr).SubDirectory Then
                                ' Marking the entry before descending keeps each directory from
                                ' being visited twice.
                                lFileList(Ctr).SubDirectory = True

                                bSubDirExists = True

                                ' The path is rebuilt from the directory the entry was listed in
                                ' plus its name, so nesting depth is unlimited. DoCwd then
                                ' refreshes lCurrentDirectory, which the new entries record.
                                If DoCwd(lFileList(Ctr).Directory & "/" & lFileList(Ctr).FileName) = False Then
                                    Return False
                                End If
                                'only get listing in subdir, don't recurse
                                Try
                                    le = briderixFTP.List("", True)
                                Catch ex As Exception
                                End Try


                                If Not GetListing(le, lCurrentDirectory) Then
                                    Return False        'get listing failed, but try to continue?
                                End If

                            End If

                        Next
                    End While
                End If
            End If

            RetrieveFilelist = True
        Catch ex As Exception
            LogMessage("Trigger " & gTriggerName & " has problems (" & ex.Message, LogMessageEnum.eError, True)
            RetrieveFilelist = False
        End Try

    End Function

    ''' <summary>
    ''' Converts one FTP listing into clsFileInfo entries appended to lFileList, each tagged with
    ''' strDir. Directories are added first and unfiltered so the recursion can reach them; other
    ''' entries must match the search pattern. A Nothing listing returns True.
    ''' </summary>
    Private Function GetListing(ByVal le As Briderix.PowerTCP.Ftp.Listing, ByVal strDir As String) As Boolean
        Dim le1 As Briderix.PowerTCP.Ftp.ListEntry
        Dim oFileInfo As clsFileInfo

        Try

            If le Is Nothing Then
                'Return true, er. geen files in dir
                Return True
            End If

            oFileInfo = New clsFileInfo

            ' For listing format value 2 the entries are not read. Any raw text is logged through
            ' InvalidList, nothing is added, and the method still returns True.
            If le.Format = CType(2, Briderix.PowerTCP.Ftp.ListingFormat) Then

                If le.ToString <> "" Then
                    'dus wel enige info
                    Call InvalidList(le.ToString)       'log

                End If


            Else

                For Each le1 In le

                    ' Entries of type 1 are recorded with isDirectory True, which is what
                    ' RetrieveFilelist descends into. The "." and ".." entries are skipped so the
                    ' recursion never loops back.
                    If le1.Type = CType(1, Briderix.PowerTCP.Ftp.EntryType) Then

                        If Not le1.Name = "." And Not le1.Name = ".." Then
                            'For FTP purposes
                            oFileInfo = New clsFileInfo
                            oFileInfo.FileName = le1.Name
                            oFileInfo.FileSize = le1.Size
                            oFileInfo.Timestamp = le1.TimeStamp

                            oFileInfo.isDirectory = True

                            oFileInfo.isLink = False
                            oFileInfo.isFolderLink = False
                            oFileInfo.Directory = strDir
                            lFileList.Add(oFileInfo)

                        End If

                    End If

                Next
                'Herhaal voor de files. En metreeen filteren ook aangebracht...
                For Each le1 In le

                    ' Second pass over the same listing. It skips the dot entries and types 1 and
                    ' 3, and keeps names the pattern matches anywhere. Regex.IsMatch is not
                    ' anchored, so "csv" also matches "old.csv.bak".
                    If le1.Name <> "." And le1.Name <> ".." And le1.Type <> CType(1, Briderix.PowerTCP.Ftp.EntryType) And le1.Type <> CType(3, Briderix.PowerTCP.Ftp.EntryType) Then
                        If System.Text.RegularExpressions.Regex.IsMatch(le1.Name, lSearchPattern) Then
                            Select Case le1.Type
                                ' Type 2 entries are probed with DoCheckLink on their destination,
                                ' and its result chooses between isLink and isFolderLink. Neither
                                ' sets isDirectory, so these entries count as files in
                                ' TriggerFTP's final check and are never descended into.
                                Case CType(2, Briderix.PowerTCP.Ftp.EntryType)

                                    oFileInfo = New clsFileInfo
                                    oFileInfo.FileName = le1.Name
                                    oFileInfo.FileSize = le1.Size
                                    oFileInfo.Timestamp = le1.TimeStamp
                                    oFileInfo.Directory = strDir

                                    If DoCheckLink(le1.Destination) Then        'integreer in doCwd??
                                        oFileInfo.isDirectory = False
                                        oFileInfo.isLink = True
                                        oFileInfo.isFolderLink = False
                                    Else
                                        oFileInfo.isDirectory = False
                                        oFileInfo.isLink = False
                                        oFileInfo.isFolderLink = True

                                    End If


                                    lFileList.Add(oFileInfo)
                                ' Every other surviving type is recorded as a plain file.
                                Case Else

                                    oFileInfo = New clsFileInfo()
                                    oFileInfo.FileName = le1.Name
                                    oFileInfo.FileSize = le1.Size
                                    oFileInfo.Timestamp = le1.TimeStamp
                                    oFileInfo.isDirectory = False
                                    oFileInfo.isLink = False
                                    oFileInfo.isFolderLink = False
                                    oFileInfo.Directory = strDir
                                    lFileList.Add(oFileInfo)

                            End Select

                        End If
                    End If
                Next
            End If
            GetListing = True
        Catch ex As Exception
            LogMessage("GetListing for " & gTriggerName & " goes wrong (" & ex.Message, LogMessageEnum.eError, True)
            GetListing = False
        End Try

    End Function

    ''' <summary>
    ''' Probes an entry by sending the same command DoCwd uses; a failure gives False. On success
    ''' the command is sent again with lCurrentDirectory to return. A failure there is only logged
    ''' and the result is still True, so the session can be left in the link's target.
    ''' </summary>
    Private Function DoCheckLink(ByVal entry As String) As Boolean


        Try

            briderixFTP.Invoke(CType(1, FtpCommand), entry)       'Enter link as if it is a dir.
        Catch
            Return False
        End Try

        Try
            briderixFTP.Invoke(CType(1, FtpCommand), lCurrentDirectory)       'go back
        Catch ex As Exception
            LogMessage("CWD goes wrong for " & gTriggerName & " (" & ex.Message, LogMessageEnum.eError, True)
        End Try
        Return True

    End Function


    ''' <summary>
    ''' Puts the raw listing text on its own line under a fixed prefix; gAutoLog is passed through,
    ''' and errors while logging are swallowed.
    ''' </summary>
    Private Sub InvalidList(ByVal ln As String)
        Try
            Dim Message As String = "FTP-Server for "

            Message = Message & vbCrLf & Chr(13) & ln
            LogMessage(Message, LogMessageEnum.eWarning, gAutoLog)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Must run before SFTPconnect. It registers the license first, then creates a new client and
    ''' an in-memory key store, attaches the store to the client and resets iTotalSize. Errors are
    ''' only logged.
    ''' </summary>
    Friend Sub sFTPinit()

        Try
            SBUtils.__Global.SetLicenseKey(SBUtils.__Global.BytesOfString("YOUR_SECUREBLACKBOX_LICENSE_KEY"))
            sFTPclient = New TElSimpleSFTPClient
            KeyStorage = New SBSSHKeyStorage.TElSSHMemoryKeyStorage
            sFTPclient.KeyStorage = KeyStorage
            iTotalSize = 0

        Catch ex As Exception
            LogMessage("Trigger has problems with initializing the SFTP client: " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    Private WithEvents sFTPclient As TElSimpleSFTPClient
    Private KeyStorage As SBSSHKeyStorage.TElSSHMemoryKeyStorage
    ''' <summary>
    ''' Regular expression from Data(6); both listing paths use it to filter file names.
    ''' </summary>
    Private lSearchPattern As String


    ''' <summary>
    ''' Configures the client from Data and opens the session, returning True only when Open
    ''' succeeds. Every failure gives False and is logged unless its message is blank.
    ''' </summary>
    Private Function SFTPconnect(ByVal Data() As String) As Boolean

        Try

            sFTPclient.UseInternalSocket = True

            sFTPclient.AutoAdjustTransferBlock = True
            sFTPclient.CertAuthMode = CType(0, SBSSHClient.TSBSSHCertAuthMode)


            sFTPclient.AutoAdjustCiphers = False
            sFTPclient.ThreadSafe = True    ' essential, might seem dirty, but else problems with APPLICATION.doevents
            sFTPclient.TreatZeroSizeAsUndefined = True
            sFTPclient.DownloadBlockSize = 8192
            sFTPclient.UploadBlockSize = 32768

            ' Each of the first four characters of Data(27) that is "1" adds one bit, so "1010"
            ' gives 8 + 32 = 40. Text shorter than four characters throws in Substring and fails
            ' the connect. An empty value selects 127, which includes all four of those bits.
            If Data(27) <> "" Then
                sFTPclient.Versions = 0
                If Data(27).Substring(0, 1) = "1" Then
                    sFTPclient.Versions += 8
                End If
                If Data(27).Substring(1, 1) = "1" Then
                    sFTPclient.Versions += 16
                End If
                If Data(27).Substring(2, 1) = "1" Then
                    sFTPclient.Versions += 32
                End If
                If Data(27).Substring(3, 1) = "1" Then
                    sFTPclient.Versions += 64
                End If


            Else
                sFTPclient.Versions = 127
            End If

            ' A session left open from an earlier call is closed before the new settings are used.
            If sFTPclient.Active Then
                SFTPDisconnect()
            End If
            sFTPclient.SoftwareName = gInfo.Company & "" & gInfo.LicenseHive

            sFTPclient.Username = Data(2)
            sFTPclient.Password = Data(3)
            sFTPclient.Address = Data(1)
            ' The port is fixed at 22; the FTP port in Data(4) is not used on this path.
            sFTPclient.Port = 22

            sFTPclient.ASCIIMode = True

            ' Emptying the store means a key from a previous run is never offered. A key is added
            ' only when Data(24) equals sFtpauthenticationtypes(1), the file in Data(25) exists,
            ' and LoadPrivateKey with the passphrase in Data(26) returns 0.
            KeyStorage.Clear()
            Dim key As New SBSSHKeyStorage.TElSSHKey
            Dim HasKey As Boolean = False

            If Data(24) = sFtpauthenticationtypes(1) Then
                If System.IO.File.Exists(Data(25)) Then

                    Dim ErrorLevel As Integer = key.LoadPrivateKey(Data(25), Data(26))
                    If ErrorLevel = 0 Then
                        KeyStorage.Add(key)
                        ' Bit 2 of AuthenticationTypes is set only when a key was stored and is
                        ' cleared otherwise, so the flag always matches whether a key is
                        ' available.
                        sFTPclient.AuthenticationTypes = sFTPclient.AuthenticationTypes Or 2
                        HasKey = True
                    Else
                        LogMessage("Couldn't load SSH key, error: " & ErrorLevel.ToString, LogMessageEnum.eError, True)
                    End If

                End If
            End If

            If Not HasKey Then
                sFTPclient.AuthenticationTypes = sFTPclient.AuthenticationTypes And Not 2
            End If
            ' Open errors are handled here so the client is closed forcibly. The server's software
            ' name, when one was received, is logged next to the error.
            Try
                sFTPclient.Open()
            Catch ex As Exception
                If ex.Message.Trim <> "" Then
                    LogMessage("Interface sftpconnect went wrong " & ex.Message, LogMessageEnum.eError, True)
                End If
                If sFTPclient.ServerSoftwareName.Length > 0 Then
                    LogMessage("Interface server software " & sFTPclient.ServerSoftwareName, LogMessageEnum.eError, True)
                End If
                Try
                    sFTPclient.Close(True)
                Catch
                End Try

                Return False
            End Try
            Return True ' only here if successful!
        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Trigger sftpconnect goes wrong (from top): " & ex.Message, LogMessageEnum.eError, True)
            End If

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Closes only an active session; errors are swallowed so cleanup never throws.
    ''' </summary>
    Private Sub SFTPDisconnect()
        Try
            If sFTPclient.Active Then
                sFTPclient.Close(True)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' currentDir is the directory being listed. orgCurrentDir keeps the root set by TriggerFTP,
    ''' and SFTPGetListing resets currentDir to it before resolving each path.
    ''' </summary>
    Dim currentDir As String
    Dim orgCurrentDir As String

    ''' <summary>
    ''' SFTP counterpart of RetrieveFilelist. It lists the root and, when Subdir is "YES", repeats
    ''' passes over lFileList until a pass finds no unvisited directory, visiting each directory
    ''' once. Any failed listing returns False.
    ''' </summary>
    Private Function SFTPRetrieveFilelist(ByVal Subdir As String) As Boolean

        Try
            Dim bIsSubDir As Boolean

            If SFTPGetListing(currentDir) Then

                If Subdir = "YES" Then
                    If lFileList.Count > 0 Then
                        bIsSubDir = True
                    End If
                End If

                While bIsSubDir
                    bIsSubDir = False

                    For Ctr2 As Integer = 1 To lFileList.Count
                        If lFileList.Item(Ctr2).isDirectory And Not lFileList.Item(Ctr2).SubDirectory Then
                            lFileList.Item(Ctr2).SubDirectory = True
                            bIsSubDir = True
                            ' The child path is resolved to an absolute path before listing; an
                            ' exception here ends in the outer Catch.
                            currentDir = sFTPclient.RequestAbsolutePath(lFileList.Item(Ctr2).Directory & "/" & lFileList.Item(Ctr2).FileName)
                            If Not SFTPGetListing(currentDir) Then
                                Return False
                            End If
                        End If
                    Next
                End While

            Else
                Return False
            End If
            Return True
        Catch ex As Exception
            LogMessage("Trigger has problems: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Orders raw listing items with directories before files and, within each kind, by name using
    ''' String.CompareTo. Example: file "b.txt", dir "c" and dir "a" sort to a, c, b.txt. Any
    ''' failure, such as an item of another type, compares as equal.
    ''' </summary>
    Private Class FileInfoComparer
        Implements IComparer

        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Try
                Dim x1 As SBSftpCommon.TElSftpFileInfo
                Dim y1 As SBSftpCommon.TElSftpFileInfo
                x1 = x
                y1 = y
                If Not (x1.Attributes.Directory Xor y1.Attributes.Directory) Then
                    Compare = x1.Name.CompareTo(y1.Name)
                Else
                    If x1.Attributes.Directory Then
                        Compare = -1
                    Else
                        Compare = 1
                    End If
                End If

            Catch
                Compare = 0
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Lists one directory into lFileList and returns False when the client is not active or the
    ''' listing fails. The resolved path becomes each entry's Directory, so SFTPRetrieveFilelist can
    ''' build child paths from it.
    ''' </summary>
    Private Function SFTPGetListing(ByVal strDir As String) As Boolean

        Dim FileInfo As SBSftpCommon.TElSftpFileInfo
        Dim oFileInfo As clsFileInfo
        Dim pListItem As FileInfoComparer
        Dim AllEntries As ArrayList

        currentDir = orgCurrentDir

        If Not sFTPclient.Active Then
            Return False
        End If

        ' Falls back to strDir as given when the server cannot resolve it, so a listing is still
        ' attempted.
        Try
            currentDir = sFTPclient.RequestAbsolutePath(strDir)
        Catch ex As Exception
            currentDir = strDir
        End Try

        Try
            AllEntries = New ArrayList

            sFTPclient.ListDirectory(currentDir, AllEntries)

            'sort for directories 
            pListItem = New FileInfoComparer
            ' Within each listed directory, directories land in lFileList ahead of files.
            AllEntries.Sort(pListItem)
            For Ctr As Integer = 0 To AllEntries.Count - 1

                FileInfo = New SBSftpCommon.TElSftpFileInfo
                ' Each item fills a fresh info object, so no attributes carry over from the
                ' previous item.
                AllEntries.Item(Ctr).GetFileInfo(FileInfo)

                If FileInfo.Name <> "." And FileInfo.Name <> ".." Then

                    oFileInfo = New clsFileInfo

                    oFileInfo.FileName = FileInfo.Name
                    oFileInfo.FileSize = FileInfo.Attributes.Size
                    oFileInfo.Timestamp = FileInfo.Attributes.MTime
                    oFileInfo.isDirectory = FileInfo.Attributes.Directory

                    ' Type 2 entries are flagged as links, and as folder links when they also
                    ' carry the directory attribute. Such folder links keep isDirectory True, so
                    ' the recursion descends into them and TriggerFTP does not count them as
                    ' files.
                    If FileInfo.Attributes.FileType = CType(2, TSBSftpFileType) Then
                        If oFileInfo.isDirectory Then
                            oFileInfo.isFolderLink = True
                        Else
                            oFileInfo.isLink = True
                        End If
                    End If

                    oFileInfo.Directory = currentDir

                    ' Directories are always kept so the recursion can reach them; files are kept
                    ' only when the pattern matches somewhere in the name.
                    If oFileInfo.isDirectory Or (Not oFileInfo.isDirectory And System.Text.RegularExpressions.Regex.IsMatch(oFileInfo.FileName, lSearchPattern)) Then
                        lFileList.Add(oFileInfo)
                    End If

                End If
            Next

            Return True
        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Trigger has problems: " & ex.Message, LogMessageEnum.eError, True)
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Ignores both arguments and does nothing.
    ''' </summary>
    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)
    End Sub

    ''' <summary>
    ''' Pumps the window message queue each time the client raises MessageLoop, so the application
    ''' keeps handling messages while SFTP calls block.
    ''' </summary>
    Private Function sFTPclient_MessageLoop() As Boolean Handles sFTPclient.MessageLoop
        Application.DoEvents()
        Return True
    End Function

    ''' <summary>
    ''' Logs the numeric authentication type that failed.
    ''' </summary>
    Private Sub sFTPclient_OnAuthenticationFailed(ByVal Sender As Object, ByVal AuthenticationType As Integer) Handles sFTPclient.OnAuthenticationFailed
        LogMessage("" & AuthenticationType.ToString & "", LogMessageEnum.eError, True)
    End Sub

    Private Sub sFTPclient_OnKeyValidate(ByVal Sender As Object, ByVal ServerKey As SBSSHKeyStorage.TElSSHKey, ByRef Validate As Boolean) Handles sFTPclient.OnKeyValidate
        Validate = True
    End Sub

End Module
