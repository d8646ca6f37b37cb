Imports Briderix.PowerTCP.Ftp

Module modFTPdelete

    Private lSearchPattern As String
    Private lFileList As Collection

    Private lUsername As String
    Private lRemoteDirectory As String
    Private lCurrentDirectory As String
    Private lRootPath As String


    Private WithEvents briderixFTP As Ftp


    ''' <summary>
    ''' As a module constructor this runs once, before the module is first used; RunFTPdelete clears
    ''' the same fields again at the start of each run.
    ''' </summary>
    Sub New()

        lSearchPattern = ""
        lFileList = New Collection

        lUsername = ""
        lRemoteDirectory = ""
        lCurrentDirectory = ""
        lRootPath = ""
    End Sub



    ''' <summary>
    ''' Raised by the client whenever the connection state flips; the login message relies on
    ''' FTPconnect having set lUsername before the connection is made.
    ''' </summary>
    Private Sub briderixFTP_ConnectedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles briderixFTP.ConnectedChanged
        If Not briderixFTP.Connected Then
            LogMessage("Closed connection", LogMessageEnum.eNormal, gAutoLog)
        Else
            LogMessage("Successfully logged in user account: " & lUsername, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

    ''' <summary>
    ''' Data is a positional settings array: 1 host, 2 port, 3 user, 4 password, 5 start directory,
    ''' 6 "1" for recursive listing, 7 name regex, 8 timeout seconds, 9 passive flag, 10 "1" to use
    ''' the control address, 11 proxy type name, 12 to 15 proxy host, port, user and password.
    ''' </summary>
    Friend Sub RunFTPdelete(ByVal Data() As String)
        Dim NrToDelete As Integer
        Try
            NrToDelete = 0


            LogMessage("Starting delete process for project ( " & Data(1) & " )", LogMessageEnum.eNormal, gAutoLog)


            ' All state is reset so nothing found by a previous run is deleted again.
            lSearchPattern = ""
            lUsername = ""
            lRemoteDirectory = ""
            lCurrentDirectory = ""
            lRootPath = ""
            lFileList = New Collection
            lRootPath = Data(5)
            lSearchPattern = Data(7)

            If FTPconnect(Data) Then

                If lRootPath <> "" Then
                    ' Exit Try leaves the protected block and falls through to the connection
                    ' cleanup at the end of the sub.
                    If DoCwd(lRootPath) = False Then Exit Try
                End If
                LogMessage("Directory after connecting: " & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog)
                ' The directory the server reports after the optional cwd becomes the base of the
                ' listing; every entry records it as its Directory.
                lRemoteDirectory = lCurrentDirectory
                RetrieveFilelist(Data(6))

                If lFileList.Count > 0 Then
                    LogMessage("Found " & lFileList.Count.ToString & " files and folders for deleting", LogMessageEnum.eNormal, gAutoLog)

                    ' Only non-directory entries are deleted; directories gathered for recursion
                    ' stay on the server, so the logged total can be lower than the count reported
                    ' above.
                    For Each itm As clsFileInfo In lFileList
                        If Not itm.isDirectory Then
                            ' The path is rebuilt from the directory recorded when the entry was
                            ' listed, so the delete works no matter which directory the session is
                            ' in after recursion.
                            briderixFTP.Delete(itm.Directory & "/" & itm.FileName)
                            Dim sData(6) As String
                            sData(0) = "Deleted file " & "/"
                            sData(1) = itm.Directory
                            sData(2) = "/"
                            sData(3) = itm.FileName
                            sData(4) = " (Size: "
                            ' Int drops the fraction, so a 5000-byte file gives 5000 / 1024 = 4.88
                            ' and is logged as 4 KB.
                            sData(5) = Int(itm.FileSize / 1024).ToString
                            sData(6) = "KB)"
                            LogMessage(String.Concat(sData), LogMessageEnum.eNormal, gAutoLog)
                            NrToDelete += 1
                        End If
                    Next

                    LogMessage("There were " & NrToDelete.ToString & " files deleted in this batch", LogMessageEnum.eNormal, gAutoLog)

                Else
                    LogMessage("No files found to process", LogMessageEnum.eNormal, gAutoLog)
                End If
                LogMessage("Closing FTP connection", LogMessageEnum.eNormal, gAutoLog)
                briderixFTP.Close()

                lFileList = Nothing

                ' The success path returns here, so the close calls below run only after a failed
                ' connect, a failed cwd or an exception.
                Exit Sub
            End If


        Catch ex As Exception
            LogMessage("Error in RunFTPdelete(): " & ex.Message, LogMessageEnum.eError, True)
        End Try
        briderixFTP.Connection.Close()
        briderixFTP.Close()

    End Sub
    Private Function RetrieveFilelist(ByVal Subdir As String) As Boolean
        Try
            LogMessage("Retrieving filelist", LogMessageEnum.eNormal, gAutoLog)

            ' Image is binary transfer mode, set before any listing is requested.
            briderixFTP.FileType = FileType.Image
            Dim mydir As Listing = Nothing

            Try
                ' Listing errors are swallowed; mydir stays Nothing and GetListing then adds
                ' nothing and returns True, so an unreadable directory counts as empty.
                mydir = briderixFTP.List("", True)
            Catch ex As Exception

            End Try

            If Not GetListing(mydir, lCurrentDirectory) Then Return False

            If Subdir = "1" Then

                If lFileList.Count > 0 Then
                    Dim FlagAgain As Boolean = True
                    ' Works through lFileList as a growing worklist: on a directory entry, isLink
                    ' is set to True to mark that it has been listed. Passes repeat until one pass
                    ' finds no unmarked directory.
                    While FlagAgain
                        FlagAgain = False
                        ' VB evaluates the upper bound once, when the For starts, so directories
                        ' appended during this pass are only visited on the next While pass.
                        For i = 1 To lFileList.Count
                            If lFileList(i).isDirectory And Not lFileList(i).isLink Then
                                lFileList(i).isLink = True

                                FlagAgain = True
                                ' Entering the subdirectory updates lCurrentDirectory, so its
                                ' entries are stored with their full server path.
                                If Not DoCwd(lFileList(i).Directory & "/" & lFileList(i).FileName) Then Return False
                                mydir = Nothing
                                Try
                                    mydir = briderixFTP.List("", True)
                                Catch ex As Exception

                                End Try


                                If Not GetListing(mydir, lCurrentDirectory) Then Return False
                            End If
                        Next
                    End While
                End If
            End If

            Return True

        Catch ex As Exception
            LogMessage("Error in RetrieveFilelist(): " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the entries of one listing to lFileList, tagging each with strDir. It returns False
    ''' only when an exception occurs, which makes the caller stop.
    ''' </summary>
    Private Function GetListing(ByVal le As Listing, ByVal strDir As String) As Boolean
        Try


            ' A missing listing counts as success with nothing added.
            If le Is Nothing Then Return True


            Dim itm As ListEntry
            Dim ent As clsFileInfo
            ent = New clsFileInfo


            If le.Format <> ListingFormat.Unknown Then

                For Each itm In le

                    ' The first pass takes every directory except . and .., ignoring the search
                    ' pattern, so recursion can reach files in directories whose names do not
                    ' match.
                    If itm.Type = EntryType.Dir Then

                        If itm.Name <> "." And itm.Name <> ".." Then

                            ent = New clsFileInfo

                            ent.FileName = itm.Name
                            ent.isDirectory = True
                            ent.isLink = False
                            ent.isFolderLink = False
                            ent.Directory = strDir
                            ent.FileSize = itm.Size

                            lFileList.Add(ent)

                        End If
                    End If

                Next


                ' The second pass takes only non-directory, non-link entries whose names match
                ' lSearchPattern; these are the entries that can later be deleted.
                For Each itm In CType(le, ArrayList)

                    If (itm.Name <> "." And itm.Name <> ".." And itm.Type <> EntryType.Dir And itm.Type <> EntryType.Link) Then
                        If System.Text.RegularExpressions.Regex.IsMatch(itm.Name, lSearchPattern) Then

                            Select Case itm.Type

                                Case EntryType.File

                                    ent = New clsFileInfo
                                    ent.FileName = itm.Name
                                    ent.Directory = strDir
                                    ent.FileSize = itm.Size

                                    ' If a cwd to the entry's Destination succeeds, the entry is
                                    ' flagged isLink; otherwise it is flagged isFolderLink. In
                                    ' both cases isDirectory stays False, so it is still deleted.
                                    If DoCheckLink(itm.Destination) Then
                                        ent.isDirectory = False
                                        ent.isLink = True
                                        ent.isFolderLink = False
                                    Else
                                        ent.isDirectory = False
                                        ent.isLink = False
                                        ent.isFolderLink = True
                                    End If

                                    lFileList.Add(ent)

                                Case Else

                                    ent = New clsFileInfo
                                    ent.FileName = itm.Name

                                    ent.isDirectory = False
                                    ent.isLink = False
                                    ent.isFolderLink = False
                                    ent.Directory = strDir
                                    ent.FileSize = itm.Size

                                    lFileList.Add(ent)

                            End Select

                        End If
                    End If

                Next

            Else
                ' An unrecognised format is logged as a warning with the raw text, and the listing
                ' still counts as success with no entries added.
                If le.ToString() <> "" Then
                    InvalidList(le.ToString())
                End If

            End If
            Return True

        Catch ex As Exception
            LogMessage("Error in GetListing(): " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function
    Private Sub InvalidList(ByVal ln As String)
        Try

            Dim msg As String
            msg = "The server sent an invalid FTP list:" & vbCrLf & vbCrLf
            msg += "The listing format was not recognized."
            msg += vbCrLf & vbCrLf & ln

            LogMessage(msg, LogMessageEnum.eWarning, gAutoLog)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Tries a cwd to the given target and returns False if the server refuses it. On success it
    ''' goes back to lCurrentDirectory so the listing in progress is not disturbed.
    ''' </summary>
    Private Function DoCheckLink(ByVal entry As String) As Boolean
        Try
            briderixFTP.Invoke(FtpCommand.cwd, entry)
        Catch
            Return False
        End Try

        Try
            briderixFTP.Invoke(FtpCommand.cwd, lCurrentDirectory)

        Catch ex As Exception

            ' A failure to return is only logged; the function still returns True.
            If ex.Message.Trim <> "" Then
                LogMessage("Error in DoCheckLink(): " & ex.Message, LogMessageEnum.eError, True)
            End If
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Changes directory and, on success, stores the server's reported path in lCurrentDirectory.
    ''' Errors are logged and reported as False, so callers abort.
    ''' </summary>
    Private Function DoCwd(ByVal d As String) As Boolean
        Try
            briderixFTP.Invoke(FtpCommand.cwd, d)
            lCurrentDirectory = briderixFTP.GetDirectory
        Catch ex As Exception
            LogMessage(ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
        Return True
    End Function


    Private Function FTPconnect(ByVal Data() As String) As Boolean
        Try
            ' A new client is created on every run, and the WithEvents field attaches the
            ' ConnectedChanged handler to it.
            briderixFTP = New Ftp


            LogMessage("Attempting to connect to FTP server """ & Data(1) & """ ...", LogMessageEnum.eNormal, gAutoLog)

            ' If the host name cannot be resolved, the lookup throws and the catch below makes the
            ' function return False.
            Dim ipHostInfo As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(Data(1))
            Dim ipAddress() As System.Net.IPAddress = ipHostInfo.AddressList

            lUsername = Data(3)

            With briderixFTP

                .Restart = False
                ' The timeout is given in seconds and converted to milliseconds: "30" becomes
                ' 30000.
                .Timeout = CInt(Data(8)) * 1000
                .ServerPort = Data(2)
                ' CBool needs a value convertible to Boolean, such as "True" or "1"; any other
                ' text throws and the connect fails.
                .Passive = CBool(Data(9)) 'passive mode?

                ' Set using control address for data (the dialog stores 1 or 0)
                If Data(10) = "1" Then
                    .UseControlAddressForPassive = True
                End If

                .Server = Data(1)
                .Username = Data(3)
                .Password = Data(4)

                ' A proxy name not listed here leaves Proxy.Type unchanged.
                Select Case Data(11)

                    Case "None"
                        .Proxy.Type = FtpProxyType.None
                    Case "Standard"
                        .Proxy.Type = FtpProxyType.Standard
                    Case "Socks4"
                        .Proxy.Type = FtpProxyType.Socks4
                    Case "Socks4a"
                        .Proxy.Type = FtpProxyType.Socks4a
                    Case "Socks5"
                        .Proxy.Type = FtpProxyType.Socks5
                    Case "User@Host 1"
                        .Proxy.Type = FtpProxyType.UserAtHost1
                    Case "OpenSSH"
                        .Proxy.Type = FtpProxyType.OpenSSH
                    Case "Transparent"
                        .Proxy.Type = FtpProxyType.Transparent
                End Select

                ' The proxy host and credentials are applied only when a proxy type other than
                ' None was selected.
                If .Proxy.Type <> FtpProxyType.None Then
                    .Proxy.Server = Data(12)
                    .Proxy.ServerPort = Data(13)
                    .Proxy.Username = Data(14)
                    .Proxy.Password = Data(15)
                End If

                .Security = Briderix.PowerTCP.Ftp.Security.None

                If .Proxy.Type = FtpProxyType.OpenSSH Then
                    LogMessage("OpenSSL not implemented", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage("Established connection to host " & ipHostInfo.HostName & " with address " & ipAddress(0).ToString & ".", LogMessageEnum.eNormal, gAutoLog)
                End If

                ' Reading the working directory here gives RunFTPdelete its starting directory
                ' when Data(5) is empty.
                lCurrentDirectory = .GetDirectory

            End With

            Return True
        Catch ex As Exception

            LogMessage("Error: " & ex.Message, LogMessageEnum.eError, True)

            Return False
        End Try

    End Function


End Module
