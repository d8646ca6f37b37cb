''' <summary>
''' Shows a dialog offering a newer version. On load it fills the title and labels from gInfo and
''' the running version, and points the embedded browser at the update path. It also reads the
''' per-user WebUpdate flag under the product's Manager registry key. Download points the browser at
''' the update URL. The checkbox writes the opposite of its state to the same flag and mirrors it
''' onto the main form's autocheck menu item.
''' </summary>
Public Class frmWebUpdate
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        WebBrowser.Navigate(gInfo.WebUpdateUrl)
    End Sub

    Private Sub frmWebUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If the Manager key is absent, the GetValue call raises and execution continues, so
        ' blnCheck stays Nothing and the checkbox keeps its default.
        On Error Resume Next
        Me.Text = gInfo.Company & " " & gInfo.ProductName & " WebUpdate"
        lblMessage.Text = "A new version of " & gInfo.ProductNameShort & " is available!"
        lblVersion.Text = Application.ProductVersion
        lblNewVersion.Text = gInfo.WebUpdateVersion
        WebBrowser.Navigate(gInfo.WebUpdatePath)
        Dim keyManager As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Manager", True)
        Dim blnCheck As Object = keyManager.GetValue("WebUpdate")
        If Not IsNothing(keyManager) Then keyManager.Close()
        If Not IsNothing(blnCheck) Then
            ' The stored flag means autocheck is on, so the "disable" box shows its inverse.
            chkDisable.Checked = Not (CBool(blnCheck))
        End If
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
    End Sub

    Private Sub chkDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisable.Click
        ' A checked box gives CLng = -1, and Not -1 stores 0, which reads back as False. An
        ' unchecked box gives 0, and Not 0 stores -1, which reads back as True.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Manager", "WebUpdate", Not (CLng(chkDisable.Checked)))
        frmMain.mnuHelpWebUpdateAutocheck.Checked = Not (chkDisable.Checked)
    End Sub
End Class
