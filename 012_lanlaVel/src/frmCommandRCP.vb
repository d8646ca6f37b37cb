' Shows and edits the settings for copying a file between a local path and a remote file on a
' host, with a GET or PUT direction, a protocol and optional proxy settings, all kept in the
' shared array gData. On load, the form fills the protocol and firewall lists with their None
' defaults and then copies gData slots 0 to 13 into the controls. OK checks the required fields
' and, only when all are filled, rebuilds gData and closes with DialogResult OK; Cancel leaves
' gData untouched. Load and cmdOk_Click address the same slots by index, so their layouts must
' stay identical. Each small picture box next to a field focuses that field and pops up the shared
' menu gCMmain.
Imports ComponentFactory.Krypton.Toolkit
Imports nsoftware.IPWorks
Imports System.IO.Path

Public Class frmCommandRCP

#Region "Form Events"
    Private Sub frmCommandRegEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me
            ' The lists are cleared and their None entries selected before gData is read, so an
            ' empty slot leaves None chosen.
            .cmbProtocol.Items.Clear()
            .cmbProtocol.Items.Add(RcpProtocols.rpNone.ToString)
            .cmbProtocol.Items.Add(RcpProtocols.rpHTTP.ToString)
            .cmbProtocol.Text = RcpProtocols.rpNone.ToString

            .cmbFirewall.Items.Clear()
            .cmbFirewall.Items.Add(FirewallTypes.fwNone.ToString)
            .cmbFirewall.Items.Add(FirewallTypes.fwSOCKS4.ToString)
            .cmbFirewall.Items.Add(FirewallTypes.fwSOCKS5.ToString)
            .cmbFirewall.Items.Add(FirewallTypes.fwTunnel.ToString)
            .cmbFirewall.Text = FirewallTypes.fwNone.ToString

            .txtHostname.Text = gData(0)
            ' Timeout, direction, protocol, autodetect, firewall type and port are only
            ' overwritten when their slot is non-empty, so blank slots keep the defaults already
            ' on the form.
            If gData(1) <> "" Then .txtTimeout.Text = gData(1)
            .txtUsername.Text = gData(2)
            ' Replace removes every occurrence of PWIDENT, so the box shows the bare password, and
            ' cmdOk_Click appends it again on save. For example, "abc" & PWIDENT shows "abc".
            .txtPassword.Text = Replace(gData(3), PWIDENT, "")
            .txtLocalFile.Text = gData(4)
            .txtRemoteFile.Text = gData(5)
            If gData(6) <> "" Then
                ' Any non-empty value other than exactly "GET" selects PUT.
                If gData(6) = "GET" Then
                    .optGet.Checked = True
                Else
                    .optPut.Checked = True
                End If
            End If
            If gData(7) <> "" Then .cmbProtocol.Text = gData(7)

            'Proxy
            If gData(8) <> "" Then .chkFirewallAutodetect.Checked = gData(8)
            ' Setting Text to a listed item selects it and can raise SelectedIndexChanged, which
            ' writes a default port. The stored port is restored on the following lines, after the
            ' type, so the saved value wins when slot 11 is filled.
            If gData(9) <> "" Then .cmbFirewall.Text = gData(9)
            .txtFWhostname.Text = gData(10)
            If gData(11) <> "" Then .txtFWport.Text = gData(11)
            .txtFWusername.Text = gData(12)
            .txtFWpassword.Text = Replace(gData(13), PWIDENT, "")

        End With

    End Sub

    ''' <summary>
    ''' The fields are checked in the order hostname, timeout, local file, remote file. The first
    ''' empty one gets an error marker and ends the click without setting DialogResult, so the
    ''' dialog stays open. Only emptiness is tested, so a non-numeric timeout passes.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdOk.Click

        If txtHostname.Text = "" Then
            ErrorProvider1.SetError(txtHostname, My.Resources.ResRCP.errHostEmpty)
            Exit Sub
        Else
            ErrorProvider1.SetError(txtHostname, "")
            If txtTimeout.Text = "" Then
                ErrorProvider1.SetError(txtTimeout, My.Resources.ResRCP.errTimeout)
                Exit Sub
            Else
                ErrorProvider1.SetError(txtTimeout, "")
                If txtLocalFile.Text = "" Then
                    ErrorProvider1.SetError(txtLocalFile, My.Resources.ResRCP.errLocalFile)
                    Exit Sub
                Else
                    ErrorProvider1.SetError(txtLocalFile, "")
                    If txtRemoteFile.Text = "" Then
                        ErrorProvider1.SetError(txtRemoteFile, My.Resources.ResRCP.errRemoteFile)
                        Exit Sub
                    Else
                        ErrorProvider1.SetError(txtRemoteFile, "")
                        'VALID DATA

                        ReDim gData(13)
                        'Main
                        gData(0) = txtHostname.Text
                        ' The ReDim above builds a fresh array with slots 0 to 13 and drops the
                        ' old contents, so every slot is written here in the order Load reads
                        ' them.
                        gData(1) = txtTimeout.Text
                        gData(2) = txtUsername.Text
                        ' Only the two password fields get PWIDENT appended. The other fields go
                        ' back as typed.
                        gData(3) = txtPassword.Text & PWIDENT
                        gData(4) = txtLocalFile.Text
                        gData(5) = txtRemoteFile.Text
                        ' The direction is stored as text, and Load maps "GET" back to optGet and
                        ' anything else to optPut.
                        If optGet.Checked = True Then
                            gData(6) = "GET"
                        Else
                            gData(6) = "PUT"
                        End If
                        gData(7) = cmbProtocol.Text

                        'Proxy
                        If chkFirewallAutodetect.Checked = True Then
                            ' Stored as True or False and converted back to the checkbox state
                            ' when Load assigns it to Checked.
                            gData(8) = True
                        Else
                            gData(8) = False
                        End If
                        gData(9) = cmbFirewall.Text
                        gData(10) = txtFWhostname.Text
                        gData(11) = txtFWport.Text
                        gData(12) = txtFWusername.Text
                        gData(13) = txtFWpassword.Text & PWIDENT
                        ' This is reached only after all four checks pass. Setting DialogResult
                        ' closes the modal form and returns OK to the caller.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdCancel.Click
        ' Returns Cancel without writing gData, so the caller keeps its previous values.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseLocalFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles cmdBrowseLocalFile.Click

        ' GET writes a local file, so a save dialog is used; PUT reads an existing local file, so
        ' an open dialog is used.
        If optGet.Checked = True Then
            With SaveFileDialog1
                .Filter = My.Resources.ResCommon.filterAllFiles
                ' The old path is pre-filled only when it has a drive colon. For example,
                ' "C:\logs\out.txt" starts in "C:\logs" with "out.txt". A relative path such as
                ' "x.txt" starts with an empty name.
                If txtLocalFile.Text <> "" And txtLocalFile.Text.Contains(":") Then
                    .InitialDirectory = GetDirectoryName(txtLocalFile.Text)
                    .FileName = GetFileName(txtLocalFile.Text)
                Else
                    .FileName = ""
                End If
                If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    txtLocalFile.Text = .FileName
                End If
            End With
        Else
            With OpenFileDialog1
                ' This uses the same pre-fill rule as the GET branch, but no filter is set on this
                ' dialog here.
                If txtLocalFile.Text <> "" And txtLocalFile.Text.Contains(":") Then
                    .InitialDirectory = GetDirectoryName(txtLocalFile.Text)
                    .FileName = GetFileName(txtLocalFile.Text)
                Else
                    .FileName = ""
                End If
                If (.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    txtLocalFile.Text = .FileName
                End If
            End With
        End If

    End Sub
#End Region

#Region "Components Control Arrows"
    ''' <summary>
    ''' Each handler first focuses its own textbox, then shows gCMmain at the click point, which is
    ''' relative to the picture box passed as sender.
    ''' </summary>
    Private Sub picHostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown
        txtHostname.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picLocalFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLocalFile.MouseDown
        txtLocalFile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        txtPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picRemoteFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRemoteFile.MouseDown
        txtRemoteFile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                                                              Handles picUsername.MouseDown
        txtUsername.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
#End Region

#Region "Proxy Stuff"
    ''' <summary>
    ''' These proxy handlers follow the same pattern, focusing their field before showing the shared
    ''' menu at the click point.
    ''' </summary>
    Private Sub picFWhostname_MouseDown(ByVal sender As Object, i As System.Windows.Forms.MouseEventArgs) _
                                                Handles picFWhostname.MouseDown
        txtFWhostname.Focus()
        gCMmain.Show(sender, i.Location)
    End Sub

    Private Sub picFWpassword_MouseDown(ByVal sender As Object, i As System.Windows.Forms.MouseEventArgs) _
                                                Handles picFWpassword.MouseDown
        txtFWpassword.Focus()
        gCMmain.Show(sender, i.Location)
    End Sub

    Private Sub picFWport_MouseDown(ByVal sender As Object, i As System.Windows.Forms.MouseEventArgs) _
                                               Handles picFWport.MouseDown
        txtFWport.Focus()
        gCMmain.Show(sender, i.Location)
    End Sub

    Private Sub picFWusername_MouseDown(ByVal sender As Object, i As System.Windows.Forms.MouseEventArgs) _
                                                Handles picFWusername.MouseDown
        txtFWusername.Focus()
        gCMmain.Show(sender, i.Location)
    End Sub

    Private Sub cmbFirewall_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                Handles cmbFirewall.SelectedIndexChanged
        ' Choosing SOCKS4 or SOCKS5 fills in port 1080 and Tunnel fills in 808, replacing whatever
        ' port was typed. None leaves the port unchanged.
        Select Case cmbFirewall.Text
            Case FirewallTypes.fwNone.ToString
            Case FirewallTypes.fwSOCKS4.ToString
                txtFWport.Text = "1080"
            Case FirewallTypes.fwSOCKS5.ToString
                txtFWport.Text = "1080"
            Case FirewallTypes.fwTunnel.ToString
                txtFWport.Text = "808"
        End Select

    End Sub

#End Region
End Class
