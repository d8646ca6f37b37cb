' Stand-in for the Briderix.PowerTCP FTP component (namespace Briderix.PowerTCP.Ftp), which no registry serves.
' The FTP work is handed on to FluentFTP: Ftp connects on its first command (as the callers expect, they
' never call a Connect), lists, changes directory, gets, puts, deletes, renames and sends raw commands.
' Plain FTP and FTPS (explicit/implicit) work; HTTP-CONNECT and USER@host proxies go through FluentFTP's
' proxy clients; the Tunnel, Telnet, SSH and SOCKS modes and the other proxy kinds are refused with a clear error.
Imports FluentFTP

Namespace Briderix.PowerTCP.Ftp

    Public Enum FtpCommand
        Abor = 0
        Cwd = 1
        Acct
        Allo
        Appe
        Cdup
        Dele
        Eprt
        Epsv
        Feat
        Help
        List
        Mdtm
        Mkd
        Mode
        Nlst
        Noop
        Opts
        Pass
        Pasv
        Port
        Pwd
        Quit
        Rein
        Rest
        Retr
        Rmd
        Rnfr
        Rnto
        Site
        Size
        Smnt
        Stat
        Stor
        Stou
        Stru
        Syst
        Type
        User
    End Enum

    Public Enum FileType
        Ascii
        Binary
        Image
        Text
    End Enum

    Public Enum StoreType
        Replace
        Overwrite
        Append
        Unique
    End Enum

    ''' <summary>Security of the control and data connections. Values 0-7 are the modes the FTP steps select
    ''' by name (their dialogs list these values); the others are names that the dialogs of 010 and 020 list.</summary>
    Public Enum Security
        None
        Explicit
        Implicit
        Tunnel
        Telnet
        Ssh
        Ssh1
        Socks5
        SSL
        TLS
        Ssl2Explicit
        Ssl3Explicit
        TlsExplicit
        Tls1Explicit
        Ssl2Implicit
        Ssl3Implicit
        TlsImplicit
        FTPSControlAndData
        FTPSData
        Sftp
        SSHCommand
        SSHSubsystem
        SSHWithSFTP
        SecureFTPClient
    End Enum

    ''' <summary>The secure protocol of a connection.</summary>
    Public Enum SecureProtocol
        None
    End Enum

    Public Enum FtpProxyType
        None
        Connect
        WebProxy
        Http11
        HttpNoConnect
        User
        UserAtFtpProxy
        UserAtHost1
        SocksV4
        SocksV5
        Socks4
        Socks4a
        Socks5
        SiteHost
        Site
        Open
        Pipe
        Firewall
        Anticipate
        Standard
        Wingate
        Generic
        OpenSSH
        Transparent
    End Enum

    ''' <summary>Callers also cast numbers: 2 is a listing that could not be read.</summary>
    Public Enum ListingFormat
        Unknown = 0
        Unix = 1
        [Error] = 2
        Dos = 3
        Nlst = 4
    End Enum

    ''' <summary>Callers also cast numbers: 1 a directory, 2 a link, 3 a volume.</summary>
    Public Enum EntryType
        File = 0
        Dir = 1
        Directory = Dir
        File_Link = 2
        Vol = 3
        Link = 4
        Unknown = 5
    End Enum

    ''' <summary>Proxy settings of an Ftp object.</summary>
    Public Class FtpProxy
        Public Property Type As FtpProxyType = FtpProxyType.None
        Public Property Server As String = ""
        Public Property ServerPort As Integer
        Public Property Username As String = ""
        Public Property Password As String = ""
    End Class

    ''' <summary>One line of a directory listing.</summary>
    Public Class ListEntry
        Public Property Name As String = ""
        Public Property Size As Long
        Public Property Type As EntryType = EntryType.Unknown
        Public Property TimeStamp As Date
        Public Property Group As String = ""
        Public Property Owner As String = ""
        Public Property Permissions As String = ""
        ''' <summary>The target of a link.</summary>
        Public Property Destination As String = ""
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>A directory listing: the entries and the format they were read in.</summary>
    Public Class Listing
        Inherits ArrayList

        Private ReadOnly lFormat As ListingFormat
        Private ReadOnly lText As String

        Friend Sub New(ByVal entries As IEnumerable(Of ListEntry), ByVal format As ListingFormat, ByVal text As String)
            AddRange(entries.ToList())
            lFormat = format
            lText = text
        End Sub

        Public ReadOnly Property Format() As ListingFormat
            Get
                Return lFormat
            End Get
        End Property

        ''' <summary>The raw listing lines.</summary>
        Public Overrides Function ToString() As String
            Return lText
        End Function
    End Class

    ''' <summary>The server's reply to a command sent with Ftp.Invoke.</summary>
    Public Class Invoke
        Private ReadOnly lResponse As String

        Friend Sub New(ByVal response As String)
            lResponse = response
        End Sub

        Public ReadOnly Property Response() As String
            Get
                Return lResponse
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return lResponse
        End Function
    End Class

    ''' <summary>A file that was transferred.</summary>
    Public Class FtpFile
        Public Property LocalFileName As String = ""
        Public Property RemoteFileName As String = ""
        Public Property Length As Long
    End Class

    ''' <summary>A line sent to or received from the server.</summary>
    Public Class Segment
        Private ReadOnly lText As String
        Private ReadOnly lSent As Boolean

        Friend Sub New(ByVal text As String, ByVal sent As Boolean)
            lText = text
            lSent = sent
        End Sub

        Public ReadOnly Property Sent() As Boolean
            Get
                Return lSent
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return lText
        End Function
    End Class

    Public Class SegmentEventArgs
        Inherits EventArgs

        Private ReadOnly lSegment As Segment

        Friend Sub New(ByVal segment As Segment)
            lSegment = segment
        End Sub

        Public ReadOnly Property Segment() As Segment
            Get
                Return lSegment
            End Get
        End Property
    End Class

    ''' <summary>The server's certificate, to accept or reject.</summary>
    Public Class CertificateReceivedEventArgs
        Inherits EventArgs

        Public Property Accept As Boolean
        Public Property TrustedRoot As Boolean
        Public Property ValidName As Boolean
        Public Property ValidDate As Boolean
        Public Property Certificate As Certificate
    End Class

    ''' <summary>The connection to the server.</summary>
    Public Class FtpConnection
        Private ReadOnly lOwner As Ftp

        Friend Sub New(ByVal owner As Ftp)
            lOwner = owner
        End Sub

        Public Sub Close()
            lOwner.Disconnect(False)
        End Sub
    End Class

    Public Class Ftp
        Implements IDisposable

        Private lClient As FtpClient
        Private ReadOnly lProxy As New FtpProxy
        Private ReadOnly lConnection As FtpConnection

        Public Event ConnectedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event CertificateReceived(ByVal sender As Object, ByVal e As CertificateReceivedEventArgs)
        Public Event CertificateRequested(ByVal sender As Object, ByVal e As EventArgs)
        Public Event Trace(ByVal sender As Object, ByVal e As SegmentEventArgs)

        Public Sub New()
            lConnection = New FtpConnection(Me)
        End Sub

        ' Mono's TLS leaves out close_notify when a secure stream shuts down unless its default settings
        ' ask for it; vsftpd then takes each FTPS upload for a cut one and refuses it.
        Shared Sub New()
            Dim lSettings As Type = Type.GetType("Mono.Security.Interface.MonoTlsSettings, Mono.Security, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756")
            If lSettings IsNot Nothing Then lSettings.GetProperty("SendCloseNotify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(lSettings.GetProperty("DefaultSettings").GetValue(Nothing), True)
        End Sub

        Public Property Server As String = ""
        Public Property ServerPort As Integer = 21
        Public Property Username As String = ""
        Public Property Password As String = ""
        Public Property Passive As Boolean = True
        Public Property UseControlAddressForPassive As Boolean
        ''' <summary>Milliseconds.</summary>
        Public Property Timeout As Integer = 30000
        ''' <summary>Resume interrupted transfers.</summary>
        Public Property Restart As Boolean
        ''' <summary>Kilobytes per second; 0 is unlimited.</summary>
        Public Property MaxTransferRate As Integer
        Public Property Security As Security = Security.None
        Public Property FileType As FileType = FileType.Image
        Public Property StoreType As StoreType = StoreType.Replace
        ''' <summary>The client certificate for FTPS.</summary>
        Public Property Certificate As Certificate

        Public ReadOnly Property Proxy() As FtpProxy
            Get
                Return lProxy
            End Get
        End Property

        Public ReadOnly Property Connection() As FtpConnection
            Get
                Return lConnection
            End Get
        End Property

        Public ReadOnly Property Connected() As Boolean
            Get
                Return lClient IsNot Nothing AndAlso lClient.IsConnected
            End Get
        End Property

        ''' <summary>The current remote directory.</summary>
        Public Function GetDirectory() As String
            Return Client.GetWorkingDirectory()
        End Function

        Public Function List() As Listing
            Return List("", True)
        End Function

        ''' <summary>Lists a remote directory ("" for the current one); full lists details, else names only.</summary>
        Public Function List(ByVal path As String, ByVal full As Boolean) As Listing
            Dim c As FtpClient = Client
            If Not full Then
                Dim lNames() As String = c.GetNameListing(If(path = "", c.GetWorkingDirectory(), path))
                Return New Listing(lNames.Select(Function(n) New ListEntry With {.Name = IO.Path.GetFileName(n.TrimEnd("/"c)), .Text = n, .Type = EntryType.Unknown}), ListingFormat.Nlst, String.Join(vbCrLf, lNames))
            End If
            Dim lItems() As FtpListItem = c.GetListing(If(path = "", c.GetWorkingDirectory(), path), FtpListOption.AllFiles)
            Dim lEntries As New List(Of ListEntry)
            For Each i As FtpListItem In lItems
                Dim e As New ListEntry With {.Name = i.Name, .Size = i.Size, .TimeStamp = i.Modified, .Group = If(i.RawGroup, ""), .Owner = If(i.RawOwner, ""), .Permissions = If(i.RawPermissions, ""), .Destination = If(i.LinkTarget, ""), .Text = If(i.Input, i.Name)}
                Select Case i.Type
                    Case FtpFileSystemObjectType.Directory : e.Type = EntryType.Dir
                    Case FtpFileSystemObjectType.Link : e.Type = EntryType.File_Link
                    Case Else : e.Type = EntryType.File
                End Select
                lEntries.Add(e)
            Next
            Dim lFormat As ListingFormat = ListingFormat.Unix
            If c.ServerOS = FtpOperatingSystem.Windows Then lFormat = ListingFormat.Dos
            Return New Listing(lEntries, lFormat, String.Join(vbCrLf, lEntries.Select(Function(e) e.Text)))
        End Function

        ''' <summary>Sends a command; a reply that is not a success raises an FtpException.</summary>
        Public Function Invoke(ByVal command As FtpCommand) As Global.Briderix.PowerTCP.Ftp.Invoke
            Return Invoke(command, "")
        End Function

        Public Function Invoke(ByVal command As FtpCommand, ByVal parameter As String) As Global.Briderix.PowerTCP.Ftp.Invoke
            Dim c As FtpClient = Client
            Select Case command
                Case FtpCommand.Cwd
                    c.SetWorkingDirectory(parameter)
                    Return New Global.Briderix.PowerTCP.Ftp.Invoke(c.LastReply.Code & " " & c.LastReply.Message)
                Case FtpCommand.Mkd
                    c.CreateDirectory(parameter, False)
                    Return New Global.Briderix.PowerTCP.Ftp.Invoke(c.LastReply.Code & " " & c.LastReply.Message)
                Case FtpCommand.Rmd
                    c.DeleteDirectory(parameter)
                    Return New Global.Briderix.PowerTCP.Ftp.Invoke(c.LastReply.Code & " " & c.LastReply.Message)
            End Select
            Dim lReply As FtpReply = c.Execute((command.ToString().ToUpperInvariant() & " " & parameter).Trim())
            Dim lText As String = lReply.Code & " " & lReply.Message
            If Not lReply.Success AndAlso Not lReply.Code.StartsWith("3") Then Throw New FtpException(lText)
            Return New Global.Briderix.PowerTCP.Ftp.Invoke(lText)
        End Function

        ''' <summary>Downloads a remote file to a local file.</summary>
        Public Sub [Get](ByVal remoteFile As String, ByVal localFile As String)
            Dim lStatus As FtpStatus = Client.DownloadFile(localFile, remoteFile, If(Restart, FtpLocalExists.Append, FtpLocalExists.Overwrite), FtpVerify.None, Nothing)
            If lStatus = FtpStatus.Failed Then Throw New FtpException("Download of " & remoteFile & " failed.")
        End Sub

        ''' <summary>Uploads a local file to a remote file.</summary>
        Public Sub Put(ByVal localFile As String, ByVal remoteFile As String)
            If Client.EncryptionMode <> FtpEncryptionMode.None Then
                ' FluentFTP closes an encrypted data channel without shutting TLS down: the file is sent
                ' here, and TLS shut down (see Shared Sub New) before the server's reply is read.
                Dim lData As FtpDataStream = CType(If(StoreType = StoreType.Append, Client.OpenAppend(remoteFile, Client.UploadDataType), Client.OpenWrite(remoteFile, Client.UploadDataType)), FtpDataStream)
                Using input As IO.FileStream = IO.File.OpenRead(localFile)
                    input.CopyTo(lData)
                End Using
                Dim lTls As Net.Security.SslStream = CType(GetType(FtpSocketStream).GetProperty("SslStream", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(lData), Net.Security.SslStream)
                lTls.ShutdownAsync().Wait()
                lData.Close()
                Return
            End If
            Dim lStatus As FtpStatus = Client.UploadFile(localFile, remoteFile, If(StoreType = StoreType.Append, FtpRemoteExists.Append, FtpRemoteExists.Overwrite), False, FtpVerify.None, Nothing)
            If lStatus = FtpStatus.Failed Then Throw New FtpException("Upload of " & localFile & " failed.")
        End Sub

        ''' <summary>Uploads the files of a local directory that match the mask to a remote directory.</summary>
        Public Function Put(ByVal localDirectory As String, ByVal mask As String, ByVal remoteDirectory As String, ByVal recursive As Boolean, ByVal overwrite As Boolean, ByVal createDirectories As Boolean) As FtpFile()
            Dim lFiles As New List(Of FtpFile)
            Dim lBase As String = IO.Path.GetFullPath(localDirectory)
            For Each f As String In IO.Directory.GetFiles(lBase, If(mask = "", "*", mask), If(recursive, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
                Dim lRemote As String = remoteDirectory.TrimEnd("/"c) & "/" & f.Substring(lBase.Length).TrimStart(IO.Path.DirectorySeparatorChar).Replace(IO.Path.DirectorySeparatorChar, "/"c)
                Dim lStatus As FtpStatus = Client.UploadFile(f, lRemote, If(overwrite, FtpRemoteExists.Overwrite, FtpRemoteExists.Skip), createDirectories, FtpVerify.None, Nothing)
                If lStatus = FtpStatus.Failed Then Throw New FtpException("Upload of " & f & " failed.")
                If lStatus = FtpStatus.Success Then lFiles.Add(New FtpFile With {.LocalFileName = f, .RemoteFileName = lRemote, .Length = New IO.FileInfo(f).Length})
            Next
            Return lFiles.ToArray()
        End Function

        Public Sub Delete(ByVal remoteFile As String)
            Client.DeleteFile(remoteFile)
        End Sub

        Public Sub Rename(ByVal oldName As String, ByVal newName As String)
            Client.Rename(oldName, newName)
        End Sub

        ''' <summary>Logs out and closes the connection; ConnectedChanged is raised.</summary>
        Public Sub Close()
            Disconnect(True)
        End Sub

        Friend Sub Disconnect(ByVal graceful As Boolean)
            If lClient Is Nothing Then Return
            Dim lWasConnected As Boolean = lClient.IsConnected
            Try
                If graceful AndAlso lWasConnected Then lClient.Disconnect()
            Catch ex As Exception
                ' The connection is dropped either way.
            End Try
            lClient.Dispose()
            lClient = Nothing
            If lWasConnected Then RaiseEvent ConnectedChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect(False)
        End Sub

        ''' <summary>The connected FluentFTP client; the first command connects and logs in.</summary>
        Private ReadOnly Property Client() As FtpClient
            Get
                If lClient IsNot Nothing AndAlso lClient.IsConnected Then Return lClient
                If lClient IsNot Nothing Then Disconnect(False)
                Dim c As FtpClient = NewClient()
                c.Port = ServerPort
                c.Credentials = New Net.NetworkCredential(Username, Password)
                c.ConnectTimeout = Timeout
                c.ReadTimeout = Timeout
                c.DataConnectionConnectTimeout = Timeout
                c.DataConnectionReadTimeout = Timeout
                c.DataConnectionType = If(Passive, FtpDataConnectionType.PASV, FtpDataConnectionType.PORT)
                c.UploadRateLimit = CUInt(Math.Max(MaxTransferRate, 0))
                c.DownloadRateLimit = CUInt(Math.Max(MaxTransferRate, 0))
                c.DownloadDataType = If(FileType = FileType.Image OrElse FileType = FileType.Binary, FtpDataType.Binary, FtpDataType.ASCII)
                c.UploadDataType = c.DownloadDataType
                c.ListingDataType = FtpDataType.ASCII
                Select Case Security
                    Case Security.None : c.EncryptionMode = FtpEncryptionMode.None
                    Case Security.Explicit, Security.TLS, Security.Ssl2Explicit, Security.Ssl3Explicit, Security.TlsExplicit, Security.Tls1Explicit, Security.FTPSControlAndData, Security.FTPSData
                        c.EncryptionMode = FtpEncryptionMode.Explicit
                    Case Security.Implicit, Security.SSL, Security.Ssl2Implicit, Security.Ssl3Implicit, Security.TlsImplicit
                        c.EncryptionMode = FtpEncryptionMode.Implicit
                    Case Else : Throw New FtpException("Security mode " & Security.ToString() & " is not supported.")
                End Select
                If Certificate IsNot Nothing Then c.ClientCertificates.Add(Certificate.X509)
                AddHandler c.ValidateCertificate, AddressOf OnValidateCertificate
                c.OnLogEvent = AddressOf OnLog
                If Security <> Security.None AndAlso Certificate Is Nothing Then RaiseEvent CertificateRequested(Me, EventArgs.Empty)
                c.Connect()
                lClient = c
                RaiseEvent ConnectedChanged(Me, EventArgs.Empty)
                Return c
            End Get
        End Property

        Private Function NewClient() As FtpClient
            Select Case Proxy.Type
                Case FtpProxyType.None
                    Return New FtpClient(Server)
                Case FtpProxyType.Connect, FtpProxyType.WebProxy, FtpProxyType.Http11
                    Return New Proxy.FtpClientHttp11Proxy(ProxyInfo()) With {.Host = Server}
                Case FtpProxyType.User, FtpProxyType.UserAtFtpProxy, FtpProxyType.UserAtHost1
                    Return New Proxy.FtpClientUserAtHostProxy(ProxyInfo()) With {.Host = Server}
                Case Else
                    Throw New FtpException("Proxy type " & Proxy.Type.ToString() & " is not supported.")
            End Select
        End Function

        Private Function ProxyInfo() As Proxy.ProxyInfo
            Return New Proxy.ProxyInfo With {.Host = Proxy.Server, .Port = Proxy.ServerPort, .Credentials = New Net.NetworkCredential(Proxy.Username, Proxy.Password)}
        End Function

        Private Sub OnValidateCertificate(ByVal control As FtpClient, ByVal e As FtpSslValidationEventArgs)
            Dim lCert As New System.Security.Cryptography.X509Certificates.X509Certificate2(e.Certificate)
            Dim a As New CertificateReceivedEventArgs With {
                .TrustedRoot = (e.PolicyErrors And Net.Security.SslPolicyErrors.RemoteCertificateChainErrors) = 0,
                .ValidName = (e.PolicyErrors And Net.Security.SslPolicyErrors.RemoteCertificateNameMismatch) = 0,
                .ValidDate = Now >= lCert.NotBefore AndAlso Now <= lCert.NotAfter,
                .Certificate = New Certificate(lCert)}
            a.Accept = e.PolicyErrors = Net.Security.SslPolicyErrors.None
            RaiseEvent CertificateReceived(Me, a)
            e.Accept = a.Accept
        End Sub

        Private Sub OnLog(ByVal level As FtpTraceLevel, ByVal message As String)
            If message.StartsWith("Command:") Then
                RaiseEvent Trace(Me, New SegmentEventArgs(New Segment(message.Substring(8).Trim() & vbCrLf, True)))
            ElseIf message.StartsWith("Response:") Then
                RaiseEvent Trace(Me, New SegmentEventArgs(New Segment(message.Substring(9).Trim() & vbCrLf, False)))
            End If
        End Sub

    End Class

    <Serializable()>
    Public Class FtpException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
