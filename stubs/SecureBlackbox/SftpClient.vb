' Stand-in for the SFTP client and SSH key classes of EldoS SecureBlackbox (namespaces SBUtils, SBSimpleSftp,
' SBSftpCommon, SBSSHKeyStorage, SBSSHClient), which no registry serves, with only the members the parts call.
' The SFTP work is handed on to SSH.NET (Renci.SshNet): Open connects and logs in with the password and, when
' AuthenticationTypes holds 2, the keys of KeyStorage; ListDirectory and RequestAbsolutePath ask the server.
' Only SFTP version 3 is spoken, whatever Versions holds.
Imports Renci.SshNet

Namespace SBUtils

    Public Class __Global

        ''' <summary>The library's own licence key; the stand-in needs none.</summary>
        Public Shared Sub SetLicenseKey(ByVal key As Byte())
        End Sub

        Public Shared Function BytesOfString(ByVal s As String) As Byte()
            Return Text.Encoding.ASCII.GetBytes(s)
        End Function

    End Class

End Namespace

Namespace SBSSHClient

    Public Enum TSBSSHCertAuthMode
        camAuto
        camCertOnly
        camKeyOnly
    End Enum

End Namespace

Namespace SBSSHKeyStorage

    ''' <summary>An SSH key pair.</summary>
    Public Class TElSSHKey

        Friend KeyFile As PrivateKeyFile
        Friend HostKey As Byte()

        ''' <summary>Loads a private key file (OpenSSH or PuTTY format); 0 on success, else an error code.</summary>
        Public Function LoadPrivateKey(ByVal fileName As String, ByVal passphrase As String) As Integer
            Try
                If String.IsNullOrEmpty(passphrase) Then
                    KeyFile = New PrivateKeyFile(fileName)
                Else
                    KeyFile = New PrivateKeyFile(fileName, passphrase)
                End If
                Return 0
            Catch ex As Common.SshPassPhraseNullOrEmptyException
                Return 2
            Catch ex As IO.IOException
                Return 1
            Catch ex As Exception
                Return 3
            End Try
        End Function

    End Class

    ''' <summary>The keys a client may log in with.</summary>
    Public Class TElSSHMemoryKeyStorage

        Friend ReadOnly Keys As New List(Of TElSSHKey)

        Public Sub Add(ByVal key As TElSSHKey)
            Keys.Add(key)
        End Sub

        Public Sub Clear()
            Keys.Clear()
        End Sub

    End Class

End Namespace

Namespace SBSftpCommon

    Public Enum TSBSftpFileType
        ftFile
        ftDirectory
        ftSymblink
        ftSpecial
        ftUnknown
    End Enum

    Public Enum TSBSFTPFileTransferMode
        ftmOverwrite
        ftmSkip
        ftmAppendToEnd
        ftmResume
        ftmOverwriteIfDiffSize
        ftmSkipIfExistsOrDiffSize
    End Enum

    Public Enum TSBSFTPCaseConversion
        sccNone
        sccLowerCase
        sccUpperCase
    End Enum

    Public Class TElSftpFileAttributes
        Public Property Directory As Boolean
        Public Property Size As Long
        Public Property MTime As Date
        Public Property FileType As TSBSftpFileType = TSBSftpFileType.ftUnknown
    End Class

    ''' <summary>One entry of a remote directory.</summary>
    Public Class TElSftpFileInfo
        Public Property Name As String = ""
        Public Property LongName As String = ""
        Public Property Attributes As New TElSftpFileAttributes

        ''' <summary>Copies this entry into info.</summary>
        Public Sub GetFileInfo(ByVal info As TElSftpFileInfo)
            info.Name = Name
            info.LongName = LongName
            info.Attributes = New TElSftpFileAttributes With {.Directory = Attributes.Directory, .Size = Attributes.Size, .MTime = Attributes.MTime, .FileType = Attributes.FileType}
        End Sub

        ''' <summary>Copies this entry into info (the name 015 calls).</summary>
        Public Sub GetItem(ByVal info As TElSftpFileInfo)
            GetFileInfo(info)
        End Sub
    End Class

End Namespace

Namespace SBSimpleSftp

    Public Delegate Sub TSSHAuthenticationFailedEvent(ByVal Sender As Object, ByVal AuthenticationType As Integer)
    Public Delegate Sub TSSHKeyValidateEvent(ByVal Sender As Object, ByVal ServerKey As SBSSHKeyStorage.TElSSHKey, ByRef Validate As Boolean)

    Public Class TElSimpleSFTPClient

        Private lClient As SftpClient

        ''' <summary>Raised while a call waits; the stand-in's calls block, so it is not raised.</summary>
        Public Event MessageLoop()
        Public Event OnAuthenticationFailed As TSSHAuthenticationFailedEvent
        Public Event OnKeyValidate As TSSHKeyValidateEvent

        Public Property Address As String = ""
        Public Property Port As Integer = 22
        Public Property Username As String = ""
        Public Property Password As String = ""
        ''' <summary>Bit 1 password, bit 2 public key (with the keys of KeyStorage).</summary>
        Public Property AuthenticationTypes As Integer = 1 Or 2
        Public Property KeyStorage As SBSSHKeyStorage.TElSSHMemoryKeyStorage
        Public Property SoftwareName As String = ""
        Public Property Versions As Integer = 127
        Public Property CertAuthMode As SBSSHClient.TSBSSHCertAuthMode
        Public Property UseInternalSocket As Boolean = True
        Public Property AutoAdjustTransferBlock As Boolean
        Public Property AutoAdjustCiphers As Boolean
        Public Property ThreadSafe As Boolean
        Public Property TreatZeroSizeAsUndefined As Boolean
        Public Property DownloadBlockSize As Integer = 8192
        Public Property UploadBlockSize As Integer = 32768
        Public Property ASCIIMode As Boolean

        Public ReadOnly Property Active() As Boolean
            Get
                Return lClient IsNot Nothing AndAlso lClient.IsConnected
            End Get
        End Property

        ''' <summary>The identification string the server sent.</summary>
        Public ReadOnly Property ServerSoftwareName() As String
            Get
                If lClient Is Nothing OrElse lClient.ConnectionInfo.ServerVersion Is Nothing Then Return ""
                Return lClient.ConnectionInfo.ServerVersion
            End Get
        End Property

        ''' <summary>Connects and logs in; a refused login raises OnAuthenticationFailed, then the error.</summary>
        Public Sub Open()
            Dim lMethods As New List(Of AuthenticationMethod)
            If (AuthenticationTypes And 2) <> 0 AndAlso KeyStorage IsNot Nothing AndAlso KeyStorage.Keys.Count > 0 Then
                lMethods.Add(New PrivateKeyAuthenticationMethod(Username, KeyStorage.Keys.Select(Function(k) CType(k.KeyFile, IPrivateKeySource)).ToArray()))
            End If
            If (AuthenticationTypes And 1) <> 0 Then lMethods.Add(New PasswordAuthenticationMethod(Username, Password))
            Dim c As New SftpClient(New ConnectionInfo(Address, Port, Username, lMethods.ToArray()))
            AddHandler c.HostKeyReceived, Sub(sender, e)
                                              Dim lValidate As Boolean = False
                                              RaiseEvent OnKeyValidate(Me, New SBSSHKeyStorage.TElSSHKey With {.HostKey = e.HostKey}, lValidate)
                                              e.CanTrust = lValidate
                                          End Sub
            lClient = c
            Try
                c.Connect()
            Catch ex As Common.SshAuthenticationException
                RaiseEvent OnAuthenticationFailed(Me, AuthenticationTypes)
                Throw
            End Try
        End Sub

        ''' <summary>Disconnects; silent leaves out the orderly goodbye.</summary>
        Public Sub Close(ByVal silent As Boolean)
            If lClient Is Nothing Then Return
            Try
                If Not silent AndAlso lClient.IsConnected Then lClient.Disconnect()
            Finally
                lClient.Dispose()
            End Try
        End Sub

        ''' <summary>The server's absolute form of path ("" is the login directory).</summary>
        Public Function RequestAbsolutePath(ByVal path As String) As String
            Dim lBack As String = lClient.WorkingDirectory
            If path = "" Then Return lBack
            lClient.ChangeDirectory(path)
            Dim lAbsolute As String = lClient.WorkingDirectory
            lClient.ChangeDirectory(lBack)
            Return lAbsolute
        End Function

        ''' <summary>Adds one TElSftpFileInfo per entry of the remote directory to entries.</summary>
        Public Sub ListDirectory(ByVal path As String, ByVal entries As ArrayList)
            For Each f As Sftp.SftpFile In lClient.ListDirectory(If(path = "", lClient.WorkingDirectory, path))
                Dim lType As SBSftpCommon.TSBSftpFileType = SBSftpCommon.TSBSftpFileType.ftSpecial
                If f.IsSymbolicLink Then
                    lType = SBSftpCommon.TSBSftpFileType.ftSymblink
                ElseIf f.IsDirectory Then
                    lType = SBSftpCommon.TSBSftpFileType.ftDirectory
                ElseIf f.IsRegularFile Then
                    lType = SBSftpCommon.TSBSftpFileType.ftFile
                End If
                entries.Add(New SBSftpCommon.TElSftpFileInfo With {.Name = f.Name, .Attributes = New SBSftpCommon.TElSftpFileAttributes With {
                    .Directory = f.IsDirectory, .Size = f.Length, .MTime = f.LastWriteTime, .FileType = lType}})
            Next
        End Sub

        Public Event OnAuthenticationStart(ByVal Sender As Object, ByVal SupportedAuths As Integer)
        Public Event OnAuthenticationAttempt(ByVal Sender As Object, ByVal AuthType As Integer, ByVal AuthParam As Object)
        Public Event OnAuthenticationSuccess(ByVal Sender As Object)
        Public Event OnCloseConnection(ByVal Sender As Object)
        Public Event OnError(ByVal Sender As Object, ByVal ErrorCode As Integer)
        Public Event OnBanner(ByVal Sender As Object, ByVal Text() As Byte, ByVal Language() As Byte)
        ''' <summary>Raised after each file DownloadFile, UploadFile or UploadFiles transferred.</summary>
        Public Event OnFileOperationResult(ByVal Sender As Object, ByVal RemotePath As String, ByVal LocalPath As String, ByVal ErrorCode As Integer, ByVal Comment As String, ByRef Cancel As Boolean)

        ''' <summary>Bytes per second; kept, SSH.NET sets no limit.</summary>
        Public Property IncomingSpeedLimit As Integer
        Public Property OutgoingSpeedLimit As Integer
        ''' <summary>Why the server closed the connection; SSH.NET reports it through its errors instead.</summary>
        Public ReadOnly Property ServerCloseReason As String = ""

        ''' <summary>Opens a remote directory: the handle is its path; a missing directory throws.</summary>
        Public Function OpenDirectory(ByVal path As String) As Byte()
            If Not lClient.Exists(path) OrElse Not lClient.Get(path).IsDirectory Then Throw New IO.IOException("No such directory: " & path)
            Return Text.Encoding.UTF8.GetBytes(path)
        End Function

        Public Sub CloseHandle(ByVal handle As Byte())
        End Sub

        Public Function FileExists(ByVal path As String) As Boolean
            Return lClient.Exists(path)
        End Function

        Public Sub RemoveFile(ByVal path As String)
            lClient.DeleteFile(path)
        End Sub

        Public Sub RenameFile(ByVal oldPath As String, ByVal newPath As String)
            lClient.RenameFile(oldPath, newPath)
        End Sub

        Public Sub MakeDirectory(ByVal path As String, ByVal attributes As Object)
            lClient.CreateDirectory(path)
        End Sub

        Public Sub RemoveDirectory(ByVal path As String)
            lClient.DeleteDirectory(path)
        End Sub

        Public Sub DownloadFile(ByVal remotePath As String, ByVal localPath As String, Optional ByVal mode As SBSftpCommon.TSBSFTPFileTransferMode = SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
            If mode = SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip AndAlso IO.File.Exists(localPath) Then Return
            Using output As IO.FileStream = IO.File.Create(localPath)
                lClient.DownloadFile(remotePath, output)
            End Using
            Transferred(remotePath, localPath)
        End Sub

        Public Sub UploadFile(ByVal localPath As String, ByVal remotePath As String, Optional ByVal mode As SBSftpCommon.TSBSFTPFileTransferMode = SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
            If mode = SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip AndAlso lClient.Exists(remotePath) Then Return
            Using input As IO.FileStream = IO.File.OpenRead(localPath)
                lClient.UploadFile(input, remotePath, True)
            End Using
            Transferred(remotePath, localPath)
        End Sub

        ''' <summary>Uploads the files of localPath (a folder, or a path whose name holds wildcards) that match
        ''' mask ("" for all) into remoteDirectory, and with recursive the subfolders too.</summary>
        Public Sub UploadFiles(ByVal localPath As String, ByVal mask As String, ByVal remoteDirectory As String, ByVal mode As SBSftpCommon.TSBSFTPFileTransferMode,
                               ByVal followLinks As Boolean, ByVal caseConversion As SBSftpCommon.TSBSFTPCaseConversion, ByVal recursive As Boolean)
            Dim folder As String = localPath
            If Not IO.Directory.Exists(folder) Then
                folder = IO.Path.GetDirectoryName(localPath)
                If mask = "" Then mask = IO.Path.GetFileName(localPath)
            End If
            If mask = "" Then mask = "*"
            For Each f As String In IO.Directory.GetFiles(folder, mask)
                Dim name As String = IO.Path.GetFileName(f)
                If caseConversion = SBSftpCommon.TSBSFTPCaseConversion.sccLowerCase Then name = name.ToLowerInvariant
                If caseConversion = SBSftpCommon.TSBSFTPCaseConversion.sccUpperCase Then name = name.ToUpperInvariant
                UploadFile(f, remoteDirectory.TrimEnd("/"c) & "/" & name, mode)
            Next
            If Not recursive Then Return
            For Each d As String In IO.Directory.GetDirectories(folder)
                Dim target As String = remoteDirectory.TrimEnd("/"c) & "/" & IO.Path.GetFileName(d)
                If Not lClient.Exists(target) Then lClient.CreateDirectory(target)
                UploadFiles(d, mask, target, mode, followLinks, caseConversion, True)
            Next
        End Sub

        Private Sub Transferred(ByVal remotePath As String, ByVal localPath As String)
            Dim cancel As Boolean = False
            RaiseEvent OnFileOperationResult(Me, remotePath, localPath, 0, "", cancel)
        End Sub

    End Class

End Namespace
