' Each command as the hosts run it: its dialog opened through PropertiesTrial and filled, Ok, then
' ExecuteTrial on that SetupData against the local servers (Servers.vb).
Public Class CommandTests
    Implements IClassFixture(Of Servers)

    Private Const ProgId As String = "ixvolorquanoVan.comClass"
    Private ReadOnly lServers As Servers
    Private ReadOnly lPlugin As Object = NewPlugin(ProgId, NewDir())

    Public Sub New(ByVal servers As Servers)
        lServers = servers
    End Sub

    ' frmCommandFTP with the server page, timeouts and the certificate checks filled, then edit.
    Private Function FtpSetup(ByVal cmd As String, ByVal security As String, ByVal password As String, ByVal edit As Action(Of Form)) As String
        Return Setup(lPlugin, cmd, "", Sub(f)
                                           Fill(f, "txtHostname", "127.0.0.1", "txtUsername", Servers.User, "txtPassword", password, "txtPort", lServers.FtpPort,
                                                "txtTimeout", "10", "txtRetries", "0", "txtThrottle", "0", "txtStableTime", "0", "cmbSecurity", security)
                                           Tick(f, "chkPassive", "chkIgnoreCA", "chkIgnoreName")
                                           edit(f)
                                       End Sub)
    End Function

    ' frmCommandsFTP with the server page filled (password login), then edit.
    Private Function SftpSetup(ByVal cmd As String, ByVal password As String, ByVal edit As Action(Of Form)) As String
        Return Setup(lPlugin, cmd, "", Sub(f)
                                           Fill(f, "txtHostname", "127.0.0.1", "txtUsername", Servers.User, "txtPassword", password, "txtPort", lServers.SshPort, "txtRetries", "0")
                                           CType(Ctl(f, "cmbAuthenticationType"), ComboBox).SelectedIndex = 0
                                           edit(f)
                                       End Sub)
    End Function

    ' Sets the text of each named control (name, text, name, text ...).
    Private Shared Sub Fill(ByVal f As Form, ParamArray pairs() As Object)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Ctl(f, CStr(pairs(i))).Text = CStr(pairs(i + 1))
        Next
    End Sub

    Private Shared Sub Tick(ByVal f As Form, ParamArray names() As String)
        For Each n As String In names
            CType(Ctl(f, n), CheckBox).Checked = True
        Next
    End Sub

    Private Function Execute(ByVal cmd As String, ByVal data As String) As String
        Run(lPlugin, cmd, data)
        Assert.False(CBool(lPlugin.RunError), CStr(lPlugin.ErrorMessage))
        Return data
    End Function

    Private Shared Function Names(ByVal folder As String) As String()
        Return Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
    End Function

    <Theory>
    <InlineData("None")>
    <InlineData("Explicit")>
    Public Sub SecureFTPdownload_FetchesTheFilesThatMatchTheMaskIntoTheLocalFolder(ByVal security As String)
        Dim remote As String = lServers.NewFolder("dl" & security)
        For Each n As String In {"a1.txt", "a2.txt", "b.csv"}
            File.WriteAllText(Path.Combine(remote, n), n)
        Next
        Dim local As String = Path.Combine(NewDir(), "in")
        Dim trace As String = Path.Combine(NewDir(), "trace.log")
        Execute("SecureFTPdownload", FtpSetup("SecureFTPdownload", security, Servers.Password,
            Sub(f)
                Fill(f, "txtRootPath", remote, "txtSearchPattern", "^a.*\.txt$", "txtDestinationFolder", local, "txtLogfile", trace)
                Tick(f, "chkCreateLogfile")
            End Sub))
        Assert.Equal({"a1.txt", "a2.txt"}, Names(local))
        Assert.Equal("a2.txt", File.ReadAllText(Path.Combine(local, "a2.txt")))
        ' Explicit, the dialog's explicit-TLS entry, goes through TLS; None does not.
        Assert.Equal(security = "Explicit", File.ReadAllText(trace).Contains("> AUTH TLS"))
    End Sub

    ' Without overwrite a file already in the local folder is kept, and the files after it still come.
    <Fact>
    Public Sub SecureFTPdownload_KeepsAFileAlreadyThereAndFetchesTheRest()
        Dim remote As String = lServers.NewFolder("dlkeep")
        For Each n As String In {"a1.txt", "a2.txt", "a3.txt"}
            File.WriteAllText(Path.Combine(remote, n), n)
        Next
        Dim local As String = Path.Combine(NewDir(), "in")
        Directory.CreateDirectory(local)
        File.WriteAllText(Path.Combine(local, "a1.txt"), "old")
        Execute("SecureFTPdownload", FtpSetup("SecureFTPdownload", "None", Servers.Password,
            Sub(f) Fill(f, "txtRootPath", remote, "txtSearchPattern", "^a.*\.txt$", "txtDestinationFolder", local)))
        Assert.Equal({"a1.txt", "a2.txt", "a3.txt"}, Names(local))
        Assert.Equal("old", File.ReadAllText(Path.Combine(local, "a1.txt")))
    End Sub

    <Theory>
    <InlineData("None")>
    <InlineData("Explicit")>
    Public Sub SecureFTPupload_PutsTheFileAndWithRenameSendsItThroughATemporaryName(ByVal security As String)
        Dim remote As String = lServers.NewFolder("up" & security)
        Dim src As String = NewDir()
        File.WriteAllText(Path.Combine(src, "one.txt"), "first")
        File.WriteAllText(Path.Combine(src, "two.txt"), "second")
        Dim edit = Function(name As String, target As String) CType(
            Sub(f As Form)
                Fill(f, "txtSourceUpload", Path.Combine(src, name), "txtDestinationUpload", remote, "txtDestinationFilename", target)
                CType(Ctl(f, "chkCreateDirUpload"), CheckBox).Checked = False
                If target <> "" Then Tick(f, "chkRename", "chkGenerateFilename")
            End Sub, Action(Of Form))
        Execute("SecureFTPupload", FtpSetup("SecureFTPupload", security, Servers.Password, edit("one.txt", "")))
        Execute("SecureFTPupload", FtpSetup("SecureFTPupload", security, Servers.Password, edit("two.txt", "final.txt")))
        Assert.Equal({"final.txt", "one.txt"}, Names(remote))
        Assert.Equal("second", File.ReadAllText(Path.Combine(remote, "final.txt")))
    End Sub

    <Fact>
    Public Sub FTPSrename_RenamesOverFtpsWithTheCertificateChecksTheDialogTurnedOff()
        Dim remote As String = lServers.NewFolder("ren")
        File.WriteAllText(Path.Combine(remote, "old.txt"), "x")
        Execute("FTPSrename", FtpSetup("FTPSrename", "Explicit", Servers.Password,
            Sub(f) Fill(f, "txtRenameSource", remote & "/old.txt", "txtRenameDestination", remote & "/new.txt")))
        Assert.Equal({"new.txt"}, Names(remote))
    End Sub

    ' A client certificate chosen in the dialog (slot 32 "location:store", slot 33 its name) that has
    ' since left the user's personal store: the rename goes on without it.
    <Fact>
    Public Sub FTPSrename_WithAChosenClientCertificateNoLongerInTheStore()
        Dim remote As String = lServers.NewFolder("rencert")
        File.WriteAllText(Path.Combine(remote, "old.txt"), "x")
        Using store As New Security.Cryptography.X509Certificates.X509Store(Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
            store.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadWrite)
        End Using
        Dim data() As String = Split(FtpSetup("FTPSrename", "Explicit", Servers.Password,
            Sub(f) Fill(f, "txtRenameSource", remote & "/old.txt", "txtRenameDestination", remote & "/new.txt")), "]|[")
        data(32) = "CurrentUser:My"
        data(33) = "gone"
        Execute("FTPSrename", Join(data, "]|["))
        Assert.Equal({"new.txt"}, Names(remote))
    End Sub

    <Fact>
    Public Sub FTPSupload_UploadsThroughATemporaryNameRenamedToTheDestinationName()
        Dim remote As String = lServers.NewFolder("sup")
        Dim src As String = Path.Combine(NewDir(), "three.txt")
        File.WriteAllText(src, "third")
        Execute("FTPSupload", SftpSetup("FTPSupload", Servers.Password, Sub(f)
                                                                              Fill(f, "txtSourceUpload", src, "txtDestinationUpload", remote, "txtDestinationFilename", "final.txt")
                                                                              Tick(f, "chkRename", "chkGenerateFilename")
                                                                          End Sub))
        Assert.Equal({"final.txt"}, Names(remote))
        Assert.Equal("third", File.ReadAllText(Path.Combine(remote, "final.txt")))
    End Sub

    <Fact>
    Public Sub FTPSdownload_WithTheKeyFetchesTheFilesThatMatchTheMask()
        Dim remote As String = lServers.NewFolder("sdl")
        For Each n As String In {"c1.log", "c2.log", "d.txt"}
            File.WriteAllText(Path.Combine(remote, n), n)
        Next
        Dim local As String = Path.Combine(NewDir(), "in")
        Execute("FTPSdownload", SftpSetup("FTPSdownload", "", Sub(f)
                                                                  CType(Ctl(f, "cmbAuthenticationType"), ComboBox).SelectedIndex = 1
                                                                  Fill(f, "txtPrivateKeyFile", lServers.KeyFile, "txtRootPath", remote, "txtSearchPattern", "^c.*\.log$", "txtDestinationFolder", local)
                                                                  Tick(f, "chkProcesAllFiles")
                                                              End Sub))
        Assert.Equal({"c1.log", "c2.log"}, Names(local))
        Assert.Equal({"c1.log", "c2.log", "d.txt"}, Names(remote))
    End Sub

    <Fact>
    Public Sub FTPSSdownload_RenamesTheRemoteFile()
        Dim remote As String = lServers.NewFolder("sren")
        File.WriteAllText(Path.Combine(remote, "old.dat"), "x")
        Execute("FTPSSdownload", SftpSetup("FTPSSdownload", Servers.Password,
            Sub(f) Fill(f, "txtRenameSource", remote & "/old.dat", "txtRenameDestination", remote & "/new.dat")))
        Assert.Equal({"new.dat"}, Names(remote))
    End Sub

    <Fact>
    Public Sub SecureFTPdownload_ThroughATunnelEndsInARunErrorThatNamesIt()
        Run(lPlugin, "SecureFTPdownload", FtpSetup("SecureFTPdownload", "Tunnel", Servers.Password, Sub(f) Fill(f, "txtDestinationFolder", NewDir())))
        Assert.True(CBool(lPlugin.RunError))
        Assert.Contains("Tunnel is not supported", CStr(lPlugin.ErrorMessage))
    End Sub

    <Theory>
    <InlineData("SecureFTPdownload")>
    <InlineData("FTPSdownload")>
    Public Sub AWrongPasswordGivesRunErrorWithAMessage(ByVal cmd As String)
        Dim data As String
        If cmd.StartsWith("Secure") Then
            data = FtpSetup(cmd, "None", "wrong", Sub(f) Fill(f, "txtDestinationFolder", NewDir()))
        Else
            data = SftpSetup(cmd, "wrong", Sub(f) Fill(f, "txtDestinationFolder", NewDir()))
        End If
        Run(lPlugin, cmd, data)
        Assert.True(CBool(lPlugin.RunError))
        Assert.NotEqual("", CStr(lPlugin.ErrorMessage))
    End Sub

    ' Answers the next file or folder dialog: a file dialog gets name typed in, in a folder dialog the
    ' personal folder is picked; then its Open, Save or OK button.
    Private Shared Function Answer(ByVal name As String) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = "DialogForm")
                               If d Is Nothing Then Return
                               t.Stop()
                               Dim tree As TreeView = Inside(d).OfType(Of TreeView).FirstOrDefault()
                               If tree IsNot Nothing Then
                                   tree.SelectedNode = tree.Nodes(0).Nodes(0)
                               Else
                                   Inside(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = name
                               End If
                               Inside(d).OfType(Of Button).First(Function(b) {"Open", "Save", "OK"}.Contains(b.Text)).PerformClick()
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Iterator Function Inside(ByVal c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y As Control In Inside(x)
                Yield y
            Next
        Next
    End Function

    ' Toggles the box on and off; each time the named controls must follow it (or its opposite).
    Private Shared Sub Follows(ByVal f As Form, ByVal box As String, ByVal same As Boolean, ParamArray names() As String)
        For Each state As Boolean In {True, False}
            CType(Ctl(f, box), CheckBox).Checked = state
            For Each n As String In names
                Assert.True(Ctl(f, n).Enabled = (state = same), box & " " & state & ": " & n)
            Next
        Next
    End Sub

    Private Shared Sub ShowPage(ByVal f As Form, ByVal page As String)
        CType(Ctl(f, "navMain"), TabControl).SelectedTab = CType(Ctl(f, page), TabPage)
    End Sub

    <Fact>
    Public Sub FtpDialog_PinsBoxesListsAndButtonsDoWhatTheirNamesSay_CancelCancels()
        Dim menu As New ContextMenuStrip
        menu.Items.Add("var")
        Dim src As String = Path.Combine(NewDir(), "source.txt")
        File.WriteAllText(src, "")
        Dim logfile As String = Path.Combine(NewDir(), "trace.log")
        Dim cert As New Security.Cryptography.X509Certificates.X509Certificate2(lServers.CertFile)
        Dim store As New Security.Cryptography.X509Certificates.X509Store(Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        store.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadWrite)
        store.Add(cert)
        Try
            Dim data() As String = Split(Setup(lPlugin, "SecureFTPupload", "", Sub(f)
                lPlugin.Popup = menu
                For Each pin As String In {"picBlocksize", "picDestinationFolder", "picDestinationUpload", "picLogfile", "picPassword", "picProxyHost", "picProxyPassword", "picProxyPort",
                                           "picRenameDestination", "picRenameSource", "picRetries", "picRootPath", "picSearchPattern", "picSourceUpload", "picStableTime", "picTempfile", "picTimeout", "picUsername"}
                    PressPin(Ctl(f, pin))
                    Assert.True(menu.Visible, pin)
                    menu.Close()
                Next
                Assert.True(Ctl(f, "txtUsername").ContainsFocus)

                Follows(f, "chkAutoDelete", True, "chkRemoveDir")
                Follows(f, "chkIncludeSubdir", True, "chkKeepDirs")
                Follows(f, "chkCreateLogfile", True, "picLogfile", "txtLogfile", "cmdBrowseLogfile")
                Follows(f, "chkGenerateFilename", False, "picTempfile", "txtTempfile")
                Dim security As ComboBox = CType(Ctl(f, "cmbSecurity"), ComboBox)
                ' Only the modes the run's Select (modFTPcommon) sets.
                Assert.Equal({"None", "Ssh", "Ssh1", "Implicit", "Tunnel", "Telnet", "Explicit", "Socks5"}, security.Items.Cast(Of String)())
                security.SelectedIndex = security.Items.IndexOf("Explicit")
                Assert.True(Ctl(f, "panelSecurity").Enabled)
                security.SelectedIndex = security.Items.IndexOf("None")
                Assert.False(Ctl(f, "panelSecurity").Enabled)
                ShowPage(f, "pageProxy")
                Dim proxy As ComboBox = CType(Ctl(f, "cmbProxyType"), ComboBox)
                For Each type As String In {"None", "Socks 4", "HTTP11"}
                    proxy.SelectedIndex = proxy.Items.IndexOf(type)
                    Assert.Equal(type <> "None", Ctl(f, "txtProxyPort").Visible)
                    Assert.Equal(type = "HTTP11", Ctl(f, "txtProxyPassword").Visible)
                Next

                Using Answer(logfile)
                    Press(Ctl(f, "cmdBrowseLogfile"))
                End Using
                Using Answer(src)
                    Press(Ctl(f, "cmdBrowseSourceUpload"))
                End Using
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) TypeOf x Is quanoVan.CertificateListForm)
                                       If d Is Nothing Then Return
                                       t.Stop()
                                       Inside(d).OfType(Of ListView).First(Function(l) TypeOf l.Parent Is Panel).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "CN=localhost").Selected = True
                                       Inside(d).OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                                   End Sub
                t.Start()
                Press(Ctl(f, "cmdSelectCertificate"))
                t.Dispose()
            End Sub), "]|[")
            Assert.Equal({src, logfile, "CurrentUser:My", "localhost"}, {data(4), data(29), data(32), data(33)})
        Finally
            store.Remove(cert)
            store.Close()
        End Try

        Dim cancel As New Timer With {.Interval = 100}
        AddHandler cancel.Tick, Sub()
                                    If Application.OpenForms.Count = 0 Then Return
                                    cancel.Stop()
                                    Press(Ctl(Application.OpenForms(0), "cmdCancel"))
                                End Sub
        cancel.Start()
        lPlugin.PropertiesTrial("FTPSrename", "")
        cancel.Dispose()
        Assert.True(CBool(lPlugin.SetupCanceled))
    End Sub

    ' All locations on, then All Names off and on again: the certificate list shows each location once.
    <Fact>
    Public Sub CertificateList_ShowsEachLocationOnce()
        Dim locations() As String = Nothing
        Dim cert As New Security.Cryptography.X509Certificates.X509Certificate2(lServers.CertFile)
        Dim store As New Security.Cryptography.X509Certificates.X509Store(Security.Cryptography.X509Certificates.StoreName.My, Security.Cryptography.X509Certificates.StoreLocation.CurrentUser)
        store.Open(Security.Cryptography.X509Certificates.OpenFlags.ReadWrite)
        store.Add(cert)
        Try
            FtpSetup("FTPSrename", "Explicit", Servers.Password, Sub(f)
                Fill(f, "txtRenameSource", "/old.txt", "txtRenameDestination", "/new.txt")
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) TypeOf x Is quanoVan.CertificateListForm)
                                       If d Is Nothing Then Return
                                       t.Stop()
                                       For Each item As String In {"menuOptionsAllLocations", "menuOptionsAllNames", "menuOptionsAllNames"}
                                           CType(d.GetType().GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d), MenuItem).PerformClick()
                                       Next
                                       locations = Inside(d).OfType(Of TreeView).First().Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray()
                                       d.Close()
                                   End Sub
                t.Start()
                Press(Ctl(f, "cmdSelectCertificate"))
                t.Dispose()
            End Sub)
        Finally
            store.Remove(cert)
            store.Close()
        End Try
        Assert.Contains("CurrentUserGroupPolicy", locations)
        Assert.Equal(locations.Distinct().ToArray(), locations)
    End Sub

    <Fact>
    Public Sub SftpDialog_PinsBoxListAndButtonsDoWhatTheirNamesSay()
        Dim menu As New ContextMenuStrip
        menu.Items.Add("var")
        Dim data() As String = Split(Setup(lPlugin, "FTPSdownload", "", Sub(f)
            lPlugin.Popup = menu
            For Each pin As String In {"picDestinationFilename", "picDestinationFolder", "picDestinationUpload", "picSourceUpload", "picPort"}
                PressPin(Ctl(f, pin))
                Assert.True(menu.Visible, pin)
                menu.Close()
            Next
            Assert.True(Ctl(f, "txtPort").ContainsFocus)

            Follows(f, "chkAutoDelete", True, "chkRemoveDir")
            ShowPage(f, "pageSecurity")
            For Each way As Integer In {1, 0}
                CType(Ctl(f, "cmbAuthenticationType"), ComboBox).SelectedIndex = way
                Assert.Equal(way = 1, Ctl(f, "txtPrivateKeyFile").Visible)
            Next

            Using Answer(lServers.KeyFile)
                Press(Ctl(f, "cmdBrowsePrivateKeyFile"))
            End Using
            Using Answer("")
                Press(Ctl(f, "cmdBrowseDestination"))
            End Using
        End Sub), "]|[")
        Assert.Equal({lServers.KeyFile, Environment.GetFolderPath(Environment.SpecialFolder.Personal)}, {data(4), data(8)})
    End Sub

End Class
