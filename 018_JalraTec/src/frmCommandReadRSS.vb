''' <summary>
''' A modal dialog that edits the settings of a read-RSS command: the feed address, whether to save
''' into a handle and which one, and whether to save to a file and its path. Load fills the handle
''' list from gDatabasePresets and sets the controls from the first five entries of garrData. OK
''' checks the enabled options, joins the same five values in the same order into gData with
''' cMyPropertySeperator, and closes the dialog. Each small picture box focuses its field and opens
''' one shared context menu.
''' </summary>
Public Class frmCommandReadRSS
    ''' <summary>
    ''' Shared by every picture box; Load replaces this empty menu with the one built by
    ''' ContextPopupMenu().
    ''' </summary>
    Private myPopup As New ContextMenuStrip

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

    End Sub
    Private Sub frmCommandReadRSS_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        With Me
            ' Fill Handle combobox
            Call .cmbHandle.Items.Clear()
            ' Each preset adds its sHandle, so the list follows gDatabasePresets' order.
            For Each XHandle In gDatabasePresets
                Call .cmbHandle.Items.Add(XHandle.sHandle)
            Next

            .txtFeedAddress.Text = garrData(0)
            ' A blank entry keeps the designer's default for the checkbox; any other text goes
            ' through CBool.
            If garrData(1) <> "" Then
                .chkSave2Handle.Checked = CBool(garrData(1))
            End If
            If garrData(2) <> "" Then
                ' Setting Text lets a stored handle show even if no preset has that name.
                .cmbHandle.Text = garrData(2)
            End If
            If garrData(3) <> "" Then
                .chkSave2File.Checked = CBool(garrData(3))
            End If
            .txtRSSoutput.Text = garrData(4)

        End With ' Me

        myPopup = ContextPopupMenu()

    End Sub
    Private Sub cmdCancel_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles cmdCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub
    Private Sub cmdOk_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles cmdOk.Click

        ' A checked option with an empty value marks its control and leaves by Exit Sub, so the
        ' dialog stays open; a filled value clears that mark.
        If chkSave2Handle.Checked Then
            If cmbHandle.Text = "" Then
                ErrorProvider1.SetError(cmbHandle, "Choose a handle below or uncheck 'Save to Handle'")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbHandle, "")
            End If
        End If

        If chkSave2File.Checked Then
            If txtRSSoutput.Text = "" Then
                ErrorProvider1.SetError(txtRSSoutput, "Browse to a local file for the output data, or uncheck 'Save to File'")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(txtRSSoutput, "")
            End If
        End If

        ' The order is feed, handle flag, handle, file flag, path, matching garrData(0) to
        ' garrData(4) in Load. For example, feed F with handle H1 checked and file unchecked gives
        ' F, cMyValueTrue, H1, cMyValueFalse and an empty path, with four separators. The handle
        ' and path are written even when their boxes are unchecked.
        gData = txtFeedAddress.Text & cMyPropertySeperator ' Feed Address
        If chkSave2Handle.Checked Then
            gData &= cMyValueTrue & cMyPropertySeperator 'Save to Handle
        Else
            gData &= cMyValueFalse & cMyPropertySeperator 'Save to Handle
        End If

        gData = gData & cmbHandle.Text & cMyPropertySeperator   ' Handle
        If chkSave2File.Checked Then
            gData &= cMyValueTrue & cMyPropertySeperator ' Save 2 file
        Else
            gData &= cMyValueFalse & cMyPropertySeperator ' Save 2 file
        End If

        gData = gData & txtRSSoutput.Text ' Output file
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub picFeedAddress_MouseDown( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picFeedAddress.MouseDown

        Call txtFeedAddress.Focus()
        ' e.Location is relative to the picture box, so the menu opens at the mouse pointer.
        myPopup.Show(DirectCast(sender, Control), e.Location)

    End Sub
    Private Sub picHandle_MouseDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles picHandle.MouseDown
        Call cmbHandle.Focus()
        ' This clears the highlight that focusing the combo can leave on its text.
        cmbHandle.SelectionLength = 0
        myPopup.Show(DirectCast(sender, Control), e.Location)

    End Sub
    Private Sub cmdBrowseFile_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles cmdBrowseFile.Click

        With SaveFileDialog1
            .Filter = "Geneva RAW Format|*.RAW"
            ' If the field is blank or contains "http", no folder is taken from it. Otherwise the
            ' dialog opens in the current file's folder with its name filled in.
            If txtRSSoutput.Text = "" Or txtRSSoutput.Text.Contains("http") Then
                .FileName = ""
            Else
                .InitialDirectory = IO.Path.GetDirectoryName(txtRSSoutput.Text)
                .FileName = IO.Path.GetFileName(txtRSSoutput.Text)
            End If

            ' The field changes only on OK; cancelling the dialog keeps the old path.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtRSSoutput.Text = .FileName
            End If

        End With

    End Sub
    Private Sub picRSSoutput_MouseDown( _
    ByVal sender As Object, _
    ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles picRSSoutput.MouseDown

        Call txtRSSoutput.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)

    End Sub
    Private Sub chkSave2Handle_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles chkSave2Handle.CheckedChanged

        ' Load's restore of Checked runs this only when the value actually changes.
        picHandle.Enabled = chkSave2Handle.Checked
        cmbHandle.Enabled = chkSave2Handle.Checked

    End Sub
    Private Sub chkSave2File_CheckedChanged( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles chkSave2File.CheckedChanged

        picRSSoutput.Enabled = chkSave2File.Checked
        txtRSSoutput.Enabled = chkSave2File.Checked
        cmdBrowseFile.Enabled = chkSave2File.Checked

    End Sub

    Private Sub frmCommandReadRSS_Shown( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles Me.Shown

        ' The dialog opens with Cancel focused rather than the feed field.
        Call cmdCancel.Focus()
    End Sub
End Class
