' The FTP dialog's own controls as the user meets them: pins, check boxes, the proxy type and the two
' browse buttons, whose dialogs are answered as a user would.
Imports System.Security.Cryptography.X509Certificates

Public Class DialogTests

    ' Runs open, which shows a modal dialog, and hands that dialog to answer once it is up.
    Private Shared Sub Answer(ByVal open As Action, ByVal answer As Action(Of Form))
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim d As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If Not d.Visible Then Return ' still loading
                               t.Stop()
                               Try
                                   answer(d)
                               Catch ex As Exception
                                   err = ex
                                   d.Close()
                               End Try
                           End Sub
        t.Start()
        open()
        t.Dispose()
        If err IsNot Nothing Then Throw err
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Shared ReadOnly Pins() As String = {"picDestinationFilename", "picHostname", "picPassword", "picProxyHost", "picProxyPassword", "picProxyPort",
        "picRenameDestination", "picRootPath", "picSearchPattern", "picStableTime", "picTempfilename", "picThrottle", "picUsername"}

    ' Presses the pins on the dialog's pages; returns those it found.
    Private Shared Function PressPins(ByVal f As Form, ByVal menu As ContextMenuStrip) As List(Of String)
        Dim nav As TabControl = Ctl(f, "navMain")
        Dim found As List(Of String) = Pins.Where(Function(n) f.Controls.Find(n, True).Length > 0).ToList()
        For Each pin As String In found
            Dim page As Control = Ctl(f, pin)
            Do Until TypeOf page Is TabPage
                page = page.Parent
            Loop
            nav.SelectedTab = page
            ' The box takes the focus where it can: the proxy type may hide it, a check box disable it.
            Dim box As Control = Ctl(f, "txt" & pin.Substring(3))
            Dim shown As Boolean = box.CanFocus
            PressPin(Ctl(f, pin))
            Assert.True(menu.Visible, pin)
            If shown Then Assert.True(box.ContainsFocus, pin)
            menu.Close()
        Next
        Return found
    End Function

    <Fact>
    Public Sub UploadDialog_PinsCheckBoxesProxyTypeAndBrowseButtonsDoTheirJobs()
        Dim dir As String = NewDir()
        Dim source As String = Path.Combine(dir, "data.txt")
        File.WriteAllText(source, "x")
        Dim der As String = Path.Combine(dir, "client.der")
        Process.Start(New ProcessStartInfo("openssl", "req -x509 -newkey rsa:2048 -nodes -subj /CN=garsa-test -days 2 -outform DER -keyout " &
                                           Path.Combine(dir, "key.pem") & " -out " & der) With {.UseShellExecute = False, .RedirectStandardError = True}).WaitForExit()
        Dim cert As New X509Certificate2(der)
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadWrite)
        store.Add(cert)
        Dim menu As New ContextMenuStrip
        Dim p As Object = NewPlugin(dir, "ixvolorgarsaNia.comClass")
        Dim pressed As New List(Of String)
        Try
            ' The pins of the pages that the upload dialog leaves out; Ok, with no server typed,
            ' keeps these dialogs open and Cancel closes them.
            For Each cmd As String In {"FTP Download", "FTP Rename"}
                Assert.Null(Setup(p, cmd, "", "", Sub(f)
                                                      p.Popup = menu
                                                      pressed.AddRange(PressPins(f, menu))
                                                  End Sub))
            Next
            Dim data As String = Setup(p, "FTP Upload", "", "", Sub(f)
                p.Popup = menu
                FtpCommandTests.Type(f, {"txtHostname", "127.0.0.1"})

                For Each c As Tuple(Of String, String, Boolean) In {Tuple.Create("chkCheckStableTime", "txtStableTime", True),
                        Tuple.Create("chkGenerateTemp", "txtTempfilename", False), Tuple.Create("chkUploadMulti", "txtUploadMask", True)}
                    For Each ticked As Boolean In {True, False}
                        Ctl(f, c.Item1).Checked = ticked
                        Assert.Equal(c.Item3 = ticked, CBool(Ctl(f, c.Item2).Enabled))
                    Next
                Next

                pressed.AddRange(PressPins(f, menu))

                Dim nav As TabControl = Ctl(f, "navMain")
                nav.SelectedTab = Ctl(f, "pageProxy")
                For Each kind As String In {"NONE", "Socks4", "Socks5"}
                    Ctl(f, "cmbProxyType").SelectedItem = kind
                    Assert.Equal(kind & (kind <> "NONE") & (kind = "Socks5"), kind & Ctl(f, "txtProxyPort").Visible & Ctl(f, "txtProxyPassword").Visible)
                Next

                Answer(Sub() Press(Ctl(f, "cmdBrowseSourceUpload")), Sub(d)
                    AllControls(d).OfType(Of ComboBox).First(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = source
                    AllControls(d).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                End Sub)
                ' The button sits on the security page, which only the secure variants show, and no
                ' command of the comClass is one of them.
                Dim selectCertificate As Control = f.GetType().GetProperty("cmdSelectCertificate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                Answer(Sub() Press(selectCertificate), Sub(d)
                    Dim tree As TreeView = Ctl(d, "treeView")
                    tree.SelectedNode = tree.Nodes(0).Nodes(0)
                    CType(Ctl(d, "listView"), ListView).Items.Cast(Of ListViewItem).First(Function(i) i.Text = "CN=garsa-test").Selected = True
                    CType(Ctl(d, "cmdOK"), Button).PerformClick()
                End Sub)
            End Sub)
            Assert.Equal(source & "|garsa-test", Split(data, "]|[")(4) & "|" & Split(data, "]|[")(33))
            Assert.Equal(Pins, pressed.Distinct().OrderBy(Function(x) x))
        Finally
            store.Remove(cert)
            store.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CertificatePicker_ListsEachLocationOnceAndNamesTheSelectedStore()
        ' The picker lists a location only where its personal store exists.
        Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadWrite)
        store.Close()
        Dim p As Object = NewPlugin(NewDir(), "ixvolorgarsaNia.comClass")
        Assert.Null(Setup(p, "FTP Upload", "", "", Sub(f)
            Dim selectCertificate As Control = f.GetType().GetProperty("cmdSelectCertificate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            Answer(Sub() Press(selectCertificate), Sub(d)
                ' All Locations, then All Names while All Locations is on.
                d.Menu.MenuItems(0).MenuItems(0).PerformClick()
                d.Menu.MenuItems(0).MenuItems(1).PerformClick()
                Dim tree As TreeView = Ctl(d, "treeView")
                Dim locations As List(Of String) = tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList()
                Assert.Contains("CurrentUserGroupPolicy", locations)
                Assert.Equal(locations.Distinct(), locations)
                tree.SelectedNode = tree.Nodes(0).Nodes(0)
                Assert.EndsWith(" in " & tree.SelectedNode.Text & " store", CStr(Ctl(d, "lblStatus").Text))
                d.Close()
            End Sub)
        End Sub))
    End Sub

End Class
