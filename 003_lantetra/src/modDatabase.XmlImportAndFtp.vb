Option Explicit On

Imports System
Imports System.Text
Imports System.Text.RegularExpressions

Imports System.IO
Imports System.Data
Imports System.Configuration
Imports System.Diagnostics
Imports System.Reflection
Imports System.ServiceProcess
Imports System.Security
Imports System.Windows.Forms
Imports System.Xml
Imports System.Data.Odbc

Imports Briderix.PowerTCP.Ftp
Imports Microsoft.Office.Interop

Partial Module modDatabase

#Region "XML related Database Processing"

#Region "XMLimport"

    Friend Sub RunXMLimport(ByVal Data() As String)
        'data() 1=xml path/filename, 2=dbName, 3=saveParent, 4=path/filename, 5=field decl, 6=table prefix, 7=field prefix 

        On Error GoTo ErrorHandler

        Dim tablename As String
        Dim Count As Integer
        Dim xmlDoc As XmlDataDocument
        Dim Query As String
        Dim FieldNames As String

        If HandleUsed(Data(2)) = False Then
            LogMessage(">>> ERROR in XMLimport: unknown destination handle [" & Data(2) & "]", LogMessageEnum.eError, True)
            Exit Sub
        End If

        LogMessage("-- Importing Xml file [" & Data(1) & "] into handle [" & Data(2) & "]...", LogMessageEnum.eNormal, gAutoLog)

        LogMessage(" • reading xml file...", LogMessageEnum.eNormal, gAutoLog)
        xmlDoc = New XmlDataDocument()
        xmlDoc.DataSet.ReadXml(Data(1))

        Query = ""
        FieldNames = ""
        Count = 0
        tablename = ""

        Dim tmpRel As DataRelation
        If Data(3) = "1" Then
            LogMessage(" • saving relations to [" & Data(4) & "]...", LogMessageEnum.eNormal, gAutoLog)
            If File.Exists(Data(4)) Then
                File.Delete(Data(4))
            End If
            For Each tmpRel In xmlDoc.DataSet.Relations
                File.AppendAllText(Data(4), String.Format("{0} parent={1} child={2}", tmpRel.RelationName, "XmlImport_" & tmpRel.ParentTable.TableName, "XmlImport_" & tmpRel.ChildTable.TableName) & vbCrLf)
            Next
        End If

        Dim Tables As DataTable
        Dim Columns As DataColumn
        Dim DataEntries As DataRow
        Dim DataMembers As DataColumn

        For Each Tables In xmlDoc.DataSet.Tables

            'start with some PREs
            tablename = Data(6) & XmlConvert.EncodeLocalName(Tables.TableName)
            'we alter the tablename
            FieldNames = ""
            Count = 0

            gDatabase(Data(2)).dbCON.Query("DROP TABLE " & tablename)

            'create table
            Query = "CREATE TABLE " & tablename & " ("
            For Each Columns In Tables.Columns
                FieldNames = FieldNames & Data(7) & XmlConvert.EncodeLocalName(Columns.ColumnName) & ","
                Query = Query & Data(7) & XmlConvert.EncodeLocalName(Columns.ColumnName) & " "
                Select Case Columns.DataType.ToString
                    Case "System.String"
                        Query = Query & Data(5) & ","
                    Case "System.Int32"
                        Query = Query & "Int,"
                    Case Else
                        Query = Query & Data(5) & ","
                End Select
            Next
            Query = Query.Substring(0, Query.Length - 1) & ")"
            FieldNames = FieldNames.Substring(0, FieldNames.Length - 1)

            If gDatabase(Data(2)).dbCON.Query(Query) Then
                LogMessage(" • created table [" & tablename & "]", LogMessageEnum.eNormal, gAutoLog)
            Else
                LogMessage(">>> ERROR: " & gDatabase(Data(2)).dbCON.ErrorMessage, LogMessageEnum.eError, True)
                LogMessage(">>> ERROR, Query: " & Query, LogMessageEnum.eError, True)
            End If

            LogMessage(" • exporting data to [" & tablename & "]...", LogMessageEnum.eNormal, gAutoLog)

            'move data to new table
            For Each DataEntries In Tables.Rows
                Query = "INSERT INTO " & tablename & "(" & FieldNames & ") VALUES ("

                For Each DataMembers In Tables.Columns
                    Query = Query & "'" & DataEntries(DataMembers.ColumnName).ToString.Replace("'", "''") & "',"
                Next
                Query = Query.Substring(0, Query.Length - 1) & ")"

                If Not gDatabase(Data(2)).dbCON.Query(Query) Then
                    LogMessage(">>> ERROR: " & gDatabase(Data(2)).dbCON.ErrorMessage, LogMessageEnum.eError, True)
                    LogMessage(">>> ERROR, Query: " & Query, LogMessageEnum.eError, True)
                    Exit For
                Else
                    Count = Count + 1
                    If Count Mod 500 = 0 Then
                        LogMessage(" • " & Count.ToString & " records exported to [" & tablename & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            Next

            If Count Mod 500 <> 0 Then
                LogMessage(" • " & Count.ToString & " records exported to [" & tablename & "]", LogMessageEnum.eNormal, gAutoLog)
            End If
        Next

        Exit Sub
ErrorHandler:
        LogMessage(">>> ERROR in XMLimport: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

#End Region

#End Region

#Region "Ftp"

    Private Function RetrieveFilelist(ByVal Subdir As String) As Boolean
        ' Retrieve the file list at the server. You call this
        ' method each time you want to refresh the file listing.
        ' The client must be connected to the server for this
        ' method to work.
        On Error GoTo ErrorHandler
        Dim le As Briderix.PowerTCP.Ftp.Listing

        LogMessage(" • retrieving filelist...", LogMessageEnum.eNormal, gAutoLog)

        briderixFTP.FileType = Briderix.PowerTCP.Ftp.FileType.Text

        le = briderixFTP.List()

        If GetListing(le, lCurrentDirectory) = False Then
            'Log error, but don't stop sure if this fails
        End If

        If Subdir = "1" Then
            If lFileList.Count > 0 Then
                ' Lets look into all the subdirectories.
                Dim bDone As Boolean = True


                While bDone
                    bDone = False
                    For i As Integer = 1 To lFileList.Count
                        If lFileList.Item(i).IsDirectory And Not lFileList.Item(i).isRead Then
                            lFileList.Item(i).isRead = True
                            bDone = True

                            Dim prevDir As String = lCurrentDirectory
                            DoCwd(lFileList.Item(i).Directory & "/" & lFileList.Item(i).Filename)
                            If lCurrentDirectory <> prevDir Then
                                le = briderixFTP.List()
                                If GetListing(le, lCurrentDirectory) = False Then
                                    GoTo ErrorHandler
                                End If
                            End If
                        End If
                    Next
                End While
            End If
        End If

        RetrieveFilelist = True
        Exit Function
ErrorHandler:
        LogMessage(">>> ERROR in RetrieveFileList: " & Err.Description, LogMessageEnum.eError, True)
        RetrieveFilelist = False
    End Function

    Private Function GetListing(ByVal le As Briderix.PowerTCP.Ftp.Listing, ByVal strDir As String) As Boolean
        ' This method is used to process the listing and fill
        ' the file list for future uploading and downloading of files.
        On Error GoTo ErrorHandler

        Dim li As Briderix.PowerTCP.Ftp.ListEntry
        Dim file As clsFileInfo = New clsFileInfo
        If le.Format <> Briderix.PowerTCP.Ftp.ListingFormat.Error Then
            ' Enumerate all the directories first.
            For Each li In le
                If li.Type = Briderix.PowerTCP.Ftp.EntryType.Dir Then
                    If li.Name <> "." And li.Name <> ".." Then
                        file = New clsFileInfo
                        file.Filename = li.Name
                        file.Filesize = li.Size
                        file.Timestamp = li.TimeStamp
                        file.Group = li.Group
                        file.Owner = li.Owner
                        file.Permissions = li.Permissions
                        file.IsDirectory = True
                        file.IsLink = False
                        file.IsFolderLink = False
                        file.Directory = strDir
                        lFileList.Add(file)

                    End If
                End If
            Next
            ' Enumerate all the other entries.
            For Each li In le
                If li.Name <> "." And li.Name <> ".." And li.Type <> EntryType.Dir And li.Type <> EntryType.Vol Then
                    If System.Text.RegularExpressions.Regex.IsMatch(li.Name, lSearchPattern) = True Then
                        Select Case li.Type
                            Case EntryType.File_Link
                                ' This is handled differently because in File_Link
                                ' type entries we added extra properties to differentiate
                                ' this type of entry from the regular file.
                                file = New clsFileInfo
                                file.Filename = li.Name
                                file.Filesize = li.Size
                                file.Directory = strDir
                                file.Timestamp = li.TimeStamp
                                file.Group = li.Group
                                file.Owner = li.Owner
                                file.Permissions = li.Permissions
                                If Not DoCheckLink(li.Destination) Then
                                    file.IsDirectory = False
                                    file.IsLink = True
                                    file.IsFolderLink = False
                                Else
                                    file.IsDirectory = False
                                    file.IsLink = False
                                    file.IsFolderLink = True
                                End If
                                lFileList.Add(file)

                            Case Else
                                ' Dealing with a File or Link entry.
                                file = New clsFileInfo
                                file.Filename = li.Name
                                file.Filesize = li.Size
                                file.Timestamp = li.TimeStamp
                                file.IsDirectory = False
                                file.IsLink = False
                                file.IsFolderLink = False
                                file.Directory = strDir
                                file.Group = li.Group
                                file.Owner = li.Owner
                                file.Permissions = li.Permissions
                                lFileList.Add(file)
                        End Select
                    End If
                End If
            Next
        Else
            If le.ToString <> "" Then
                InvalidList(le.ToString)
            End If
        End If
        GetListing = True
        Exit Function
ErrorHandler:
        LogMessage(">>> ERROR in GetListing: " & Err.Description, LogMessageEnum.eError, True)
        GetListing = False
    End Function

    Private Sub InvalidList(ByVal ln As String)
        ' InvalidList is used to warn that some
        ' non-UNIX or DOS listings were skipped during processing.
        ' Only UNIX or DOS listings are handled.
        Dim tmp As String
        tmp = "Some non-UNIX or non-DOS listing were encountered. " + vbCrLf
        tmp = tmp & "This sample only supports UNIX and DOS listings. " + vbCrLf + vbCrLf
        tmp = tmp & "Here are some of the lines that failed: " + vbCr + vbLf + vbCrLf + ln
        LogMessage(tmp, LogMessageEnum.eWarning, gAutoLog)
        Exit Sub
    End Sub

    Private Function DoCheckLink(ByVal entry As String) As Boolean
        ' Find out if the link entry is pointing to a directory.
        ' If we cwd to the destination and it succeeds, then
        ' it must be. If cwd failed then we assume it is not
        ' a directory. We are not trying to find
        ' out if it is a file or not.
        ' This function gets called from GetListing so it
        ' assumes that the client is connected and logged on.
        Try
            briderixFTP.Invoke(Briderix.PowerTCP.Ftp.FtpCommand.Cwd, entry)
        Catch
            Return False
        End Try
        ' Return to the current directory
        Try
            briderixFTP.Invoke(Briderix.PowerTCP.Ftp.FtpCommand.Cwd, lCurrentDirectory)
        Catch ex As Exception
            LogMessage(">>> ERROR in DoCheckLink: " & ex.Message, LogMessageEnum.eError, True)
        End Try

        DoCheckLink = True
    End Function

    Private Function DoCwd(ByVal d As String) As Boolean
        ' This method will perform a CWD and remember the
        ' new current directory.
        Try
            briderixFTP.Invoke(Briderix.PowerTCP.Ftp.FtpCommand.Cwd, d)
            lCurrentDirectory = briderixFTP.GetDirectory
        Catch ex As Exception
            LogMessage(ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
        Return True
    End Function

    Private Function FTPconnect(ByVal Data() As String) As Boolean
        'data() 2=host, 3=port, 4=username, 5=password, 9=timeout (seconds), 10=passive, 11=controladdress,
        '12=proxytype, 13=proxyserver, 14=proxyport, 15=proxyusername, 16=proxypassword

        On Error GoTo ErrorHandler

        briderixFTP = New Briderix.PowerTCP.Ftp.Ftp()
        Dim ips() As System.Net.IPAddress
        LogMessage(" • resolving host [" & Data(2) & "]...", LogMessageEnum.eNormal, gAutoLog)
        Dim he As System.Net.IPHostEntry = Nothing
        If Data(12) <> "Pipe" Then
            he = System.Net.Dns.GetHostEntry(Data(2))
            ips = he.AddressList
        End If
        lUsername = Data(4)

        With briderixFTP
            .Restart = False             ' Assume that we won't resume any operation in progress.
            ' (It's very rare.)
            .Timeout = CInt(Data(9)) * 1000
            .ServerPort = Data(3)
            .Passive = CBool(Data(10))
            If Data(11) = "1" Then   ' The state of the UseControlAddressForPassive setting doesn't affect 
                .UseControlAddressForPassive = True ' whether we're in passive or active mode.

            End If

            ' At this point we aren't connected but we can
            ' still set the client properties.

            ' Set the proxy information if specified before we connect to the server.
            .Server = Data(2)
            .Username = Data(4)
            .Password = Data(5)


            Select Case Data(12)
                Case "None"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.None
                Case "Socks V4"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.SocksV4
                Case "Socks V5"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.SocksV5
                Case "SITE Hostname"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.SiteHost
                Case "USER"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.User
                Case "OPEN"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.Open
                Case "Pipe"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.Pipe
                Case "HTTP Connect"
                    .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.Connect
            End Select

            If .Proxy.Type <> Briderix.PowerTCP.Ftp.FtpProxyType.None Then
                .Proxy.Server = Data(13)
                .Proxy.ServerPort = Data(14)
                .Proxy.Username = Data(15)
                .Proxy.Password = Data(16)
            End If
            'No encryption is used
            .Security = Briderix.PowerTCP.Ftp.Security.None

            ' If the user is using a pipe then don't show the IP address
            ' as it is likely that the hostname is a path.
            ' We show the IP numbers as everything else was successfully
            ' resolved at this point.
            If .Proxy.Type = Briderix.PowerTCP.Ftp.FtpProxyType.Pipe Then
                LogMessage(" • connecting to Pipe...", LogMessageEnum.eNormal, gAutoLog)
            Else
                LogMessage(" • connecting to " & he.HostName & " [" & ips(0).ToString & "]...", LogMessageEnum.eNormal, gAutoLog)
            End If

            lCurrentDirectory = .GetDirectory()
        End With

        FTPconnect = True
        Exit Function
ErrorHandler:
        LogMessage(">>> ERROR in FTPconnect: " & Err.Description, LogMessageEnum.eError, True)
        FTPconnect = False
    End Function

#End Region

End Module
