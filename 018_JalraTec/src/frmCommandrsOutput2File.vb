' Shows and edits the settings of one output step that writes records from a source handle to a
' text file, a Word document or an Excel workbook. On Load, values are read by position from
' garrData into the controls, and the combo lists are filled from gDatabasePresets and
' gConversionTables. cmdOk_Click checks the required entries, then writes the controls back into
' gData in the same positional order, joined by "]|[" separators. It then sets DialogResult so the
' caller can read gData. The CheckedChanged handlers enable or disable dependent panels. The
' picture MouseDown handlers focus their field and open the shared myPopup menu, which is built at
' the end of Load.
Imports System.IO

Partial Public Class frmCommandrsOutput2File
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'declare local controls

    Private Sub frmCommandrsOutput2File_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            'Load the current source handles in tools
            Dim item As Object

            ' populate source handle combobox in Tasks designer
            .cmbInputHandle.Items.Clear()
            ' item is declared As Object, so dbName is resolved at run time; each preset therefore
            ' needs a readable dbName member, or the Add call throws.
            For Each item In gDatabasePresets
                .cmbInputHandle.Items.Add(item.dbName)
            Next

            'populate conversion tables DropDownList
            .cmbConversionTable.Items.Clear()
            For Each sTable As String In modCommonAll.gConversionTables
                .cmbConversionTable.Items.Add(sTable)
            Next
            ' "[None]" is the default shown when no conversion table is stored; a non-empty
            ' garrData(1) replaces it below.
            .cmbConversionTable.Text = "[None]"

            'populate fields on this control with data stored in gData
            'from commandRS<>JalraTecXML to send it back to Commandrs
            If garrData(0) <> "" Then .cmbInputHandle.Text = garrData(0)
            If garrData(1) <> "" Then .cmbConversionTable.Text = garrData(1)
            ' CBool converts the stored "1" or "0" to True or False. Setting Checked to a
            ' different value fires that box's CheckedChanged handler, so dependent panels follow
            ' the loaded state. If the value equals the current state, no event fires and the
            ' enabled state set in the designer stays.
            If garrData(2) <> "" Then .chkFixedLength.Checked = CBool(garrData(2))
            If garrData(3) <> "" Then .chkAddColumnNames.Checked = CBool(garrData(3))
            If garrData(4) <> "" Then .chkAddRecordNumber.Checked = CBool(garrData(4))
            ' The fixed-length list is multi-line but stored in one field, so each "}|{" is turned
            ' back into a line break; cmdOk_Click does the reverse.
            If garrData(5) <> "" Then .txtFixedLengthList.Text = Replace(garrData(5), "}|{", vbNewLine)
            ' Unlike the checkbox fields, these text fields are assigned without an empty check,
            ' so an empty stored value clears the box.
            .txtWordPath.Text = garrData(6) 'path to Word executable
            .txtExcelPath.Text = garrData(7) 'path to Excel executable
            If garrData(9) <> "" Then .chkEnableTextfile.Checked = CBool(garrData(9))
            .txtTextfile.Text = garrData(10)
            .txtDelimiter.Text = garrData(11)
            If garrData(12) <> "" Then .chkCreateNewFile.Checked = CBool(garrData(12))
            .txtHeaderText.Text = garrData(13)
            .txtEORtext.Text = garrData(14)
            .txtFooterText.Text = garrData(15)
            .txtEOFtext.Text = garrData(16)
            If garrData(17) <> "" Then .chkEnableWord.Checked = CBool(garrData(17))
            .txtWordFile.Text = garrData(18)
            .txtDelimiterWord.Text = garrData(19)
            If garrData(20) <> "" Then .chkCreateNewWord.Checked = CBool(garrData(20))
            .txtHeaderWord.Text = garrData(21)
            .txtEORword.Text = garrData(22)
            .txtFooterWord.Text = garrData(23)
            .txtEOFword.Text = garrData(24)
            ' Only the exact strings "portrait" and "landscape" select a radio button; any other
            ' value leaves both buttons as the designer set them.
            If garrData(25) <> "" Then
                'need to set option control array since it is set to SINGLE
                Select Case garrData(25)
                    Case "portrait" : .optPortrait.Checked = True
                    Case "landscape" : .optLandscape.Checked = True
                End Select
            End If
            If garrData(26) <> "" Then .chkEnableExcel.Checked = CBool(garrData(26))
            .txtExcelFile.Text = garrData(27)
            .txtWorksheet.Text = garrData(28)
            If garrData(29) <> "" Then .chkUpdateExistingWorkbook.Checked = CBool(garrData(29))
            If garrData(30) <> "" Then .chkCreateWorksheet.Checked = CBool(garrData(30))
            If garrData(31) <> "" Then .chkClearCellsOnly.Checked = CBool(garrData(31))
            ' The start cell, start row and clear range fields are only overwritten when a value
            ' is stored, which keeps any designer default in place for new entries.
            If garrData(32) <> "" Then .txtStartCell.Text = garrData(32)
            If garrData(33) <> "" Then .txtStartRow.Text = garrData(33)
            If garrData(34) <> "" Then .txtClearCellsStart.Text = garrData(34)
            If garrData(35) <> "" Then .txtClearCellsEnd.Text = garrData(35)
            If garrData(36) <> "" Then .chkClearCells.Checked = CBool(garrData(36))

            'load menu item
            myPopup = ContextPopupMenu()
        End With
    End Sub

    ''' <summary>
    ''' Validation stops at the first failed check. The form stays open and gData is not touched, so
    ''' a cancelled or failed OK leaves the caller's previous gData intact.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'check if all required data is provided
        If cmbInputHandle.Text = "" Then
            ' ErrorProvider shows an icon next to the combo; the Else branch clears it once a
            ' handle is chosen on a later click.
            ErrorProvider1.SetError(cmbInputHandle, "Source Handle not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbInputHandle, "")
        End If

        'check whether tab Excel and Word contain correct paths
        If chkEnableExcel.Checked And txtExcelPath.Text = "" Then
            navMain.SelectedPage = pageOptions
            MessageBox.Show("Output to Excel enabled but no path to Excel executable configured!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If chkEnableWord.Checked And txtWordPath.Text = "" Then
            navMain.SelectedPage = pageOptions
            MessageBox.Show("Output to Word enabled but no path to Word executable configured!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'fill variable for return to parent int the main page
        gData = cmbInputHandle.Text & "]|["
        gData = gData & cmbConversionTable.Text & "]|["

        ' Checkboxes are stored as "1" or "0" rather than True or False; Load reads them back with
        ' CBool.
        If chkFixedLength.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        If chkAddColumnNames.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        If chkAddRecordNumber.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        ' Line breaks in the list become "}|{" so the multi-line text fits in one field; lines
        ' "A,10" and "B,5" give "A,10}|{B,5".
        gData = gData & Replace(txtFixedLengthList.Text, vbNewLine, "}|{") & "]|["
        gData = gData & txtWordPath.Text & "]|["
        gData = gData & txtExcelPath.Text & "]|["
        'skip field
        gData = gData & "]|["
        If chkEnableTextfile.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtTextfile.Text & "]|["
        gData = gData & txtDelimiter.Text & "]|["
        If chkCreateNewFile.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtHeaderText.Text & "]|["
        gData = gData & txtEORtext.Text & "]|["
        gData = gData & txtFooterText.Text & "]|["
        gData = gData & txtEOFtext.Text & "]|["
        If chkEnableWord.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtWordFile.Text & "]|["
        gData = gData & txtDelimiterWord.Text & "]|["
        If chkCreateNewWord.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtHeaderWord.Text & "]|["
        gData = gData & txtEORword.Text & "]|["
        gData = gData & txtFooterWord.Text & "]|["
        gData = gData & txtEOFword.Text & "]|["
        ' If neither radio button is checked, "landscape" is stored, because only optPortrait is
        ' tested.
        If optPortrait.Checked = True Then gData = gData & "portrait]|[" Else gData = gData & "landscape]|["
        If chkEnableExcel.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtExcelFile.Text & "]|["
        gData = gData & txtWorksheet.Text & "]|["
        If chkUpdateExistingWorkbook.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        If chkCreateWorksheet.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        If chkClearCellsOnly.Checked = True Then gData = gData & "1]|[" Else gData = gData & "0]|["
        gData = gData & txtStartCell.Text & "]|["
        gData = gData & txtStartRow.Text & "]|["
        gData = gData & txtClearCellsStart.Text & "]|["
        gData = gData & txtClearCellsEnd.Text & "]|["
        ' The last field has no trailing separator, so a split on "]|[" gives exactly 37 parts.
        If chkClearCells.Checked = True Then gData = gData & "1" Else gData = gData & "0"

        ' Setting DialogResult on a modally shown form closes it and returns OK to the caller,
        ' which then reads gData.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel closes the form without writing gData.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Both the list and its picture button follow the checkbox, so the popup cannot be opened for
    ''' a disabled list.
    ''' </summary>
    Private Sub chkFixedLength_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFixedLength.CheckedChanged
        'enable list containing the fixed length definitions
        txtFixedLengthList.Enabled = chkFixedLength.Checked
        picList.Enabled = chkFixedLength.Checked
    End Sub

    Private Sub cmdBrowseTextfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTextfile.Click
        'open dialog to select ASCII file to save output to
        With SaveFileDialog1
            ' Text containing "<" is not split into directory and file name. Such characters are
            ' invalid in Windows paths, and the Path methods can reject them. The dialog then
            ' opens with whatever location it last used.
            If txtTextfile.Text <> "" And Not txtTextfile.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtTextfile.Text)
                .FileName = Path.GetFileName(txtTextfile.Text)
            End If
            .Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            ' The text box changes only when the user confirms; Cancel keeps the previous value.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtTextfile.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' Focus moves to the combo first, so the popup acts on that field. Clearing the selection
    ''' leaves a caret with no text highlighted. The popup opens at the mouse position relative to
    ''' the clicked picture.
    ''' </summary>
    Private Sub picInputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picInputHandle.MouseDown
        cmbInputHandle.Focus()
        cmbInputHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picConversionTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picConversionTable.MouseDown
        cmbConversionTable.Focus()
        cmbConversionTable.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picTextfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTextfile.MouseDown
        txtTextfile.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picDelimiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDelimiter.MouseDown
        txtDelimiter.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Like the other picture handlers, this focuses the related field before opening the shared
    ''' popup.
    ''' </summary>
    Private Sub picList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        txtFixedLengthList.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Disabling the navigator disables every text file option inside it at once, while the stored
    ''' values are kept.
    ''' </summary>
    Private Sub chkEnableTextfile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableTextfile.CheckedChanged
        'if there is a check enable options for Textfile
        navTextfile.Enabled = chkEnableTextfile.Checked
    End Sub

    Private Sub chkEnableExcel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableExcel.CheckedChanged
        'if there is a check enable options for Excel
        navExcel.Enabled = chkEnableExcel.Checked
    End Sub

    Private Sub chkEnableWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableWord.CheckedChanged
        'if there is a check enable options for Word
        navWord.Enabled = chkEnableWord.Checked
    End Sub

    Private Sub picHeaderText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeaderText.MouseDown
        txtHeaderText.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picEORtext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEORtext.MouseDown
        txtEORtext.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picFooterText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFooterText.MouseDown
        txtFooterText.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picEOFtext_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEOFtext.MouseDown
        txtEOFtext.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseWord.Click
        'open Microsoft Word file
        With SaveFileDialog1
            ' SaveFileDialog1 is shared by the text, Word and Excel browse buttons, so its
            ' InitialDirectory and FileName carry over from the previous use when this field is
            ' empty.
            If txtWordFile.Text <> "" And Not txtWordFile.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtWordFile.Text)
                .FileName = Path.GetFileName(txtWordFile.Text)
            End If
            ' The filter is set on every call because the shared dialog may still hold another
            ' button's filter.
            .Filter = "Microsoft Word files (*.doc)|*.doc|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtWordFile.Text = .FileName
        End With
    End Sub

    Private Sub picWordfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWordfile.MouseDown
        txtWordFile.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picDelimiterWord_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDelimiterWord.MouseDown
        txtDelimiterWord.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picHeaderWord_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeaderWord.MouseDown
        txtHeaderWord.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picEORword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEORword.MouseDown
        txtEORword.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picFooterWord_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFooterWord.MouseDown
        txtFooterWord.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picEOFword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEOFword.MouseDown
        txtEOFword.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseExcelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcelFile.Click
        'open Microsoft Excel file
        With SaveFileDialog1
            If txtExcelFile.Text <> "" And Not txtExcelFile.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtExcelFile.Text)
                .FileName = Path.GetFileName(txtExcelFile.Text)
            End If
            .Filter = "Microsoft Excel files (*.xls)|*.xls|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtExcelFile.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' The three Excel update options only apply when an existing workbook is updated. The clear
    ''' range controls follow chkClearCells' checked state, even while that box itself is disabled
    ''' here.
    ''' </summary>
    Private Sub chkUpdateExistingWorkbook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpdateExistingWorkbook.CheckedChanged
        chkCreateWorksheet.Enabled = chkUpdateExistingWorkbook.Checked
        chkClearCellsOnly.Enabled = chkUpdateExistingWorkbook.Checked
        chkClearCells.Enabled = chkUpdateExistingWorkbook.Checked
        picClearCellsStart.Enabled = chkClearCells.Checked
        picClearCellsEnd.Enabled = chkClearCells.Checked
        txtClearCellsStart.Enabled = chkClearCells.Checked
        txtClearCellsEnd.Enabled = chkClearCells.Checked
    End Sub

    ''' <summary>
    ''' Same rule as the block above, recomputed when only the clear cells box changes, so the range
    ''' fields and their picture buttons stay in step with it.
    ''' </summary>
    Private Sub chkClearCells_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClearCells.CheckedChanged
        picClearCellsStart.Enabled = chkClearCells.Checked
        picClearCellsEnd.Enabled = chkClearCells.Checked
        txtClearCellsStart.Enabled = chkClearCells.Checked
        txtClearCellsEnd.Enabled = chkClearCells.Checked
    End Sub

    ''' <summary>
    ''' Focuses the workbook path field, then opens the shared popup menu at the click point.
    ''' </summary>
    Private Sub picExcelfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExcelfile.MouseDown
        txtExcelFile.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picWorksheet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWorksheet.MouseDown
        txtWorksheet.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' The start cell and start row fields are stored as plain text at positions 32 and 33; no
    ''' format check is done on them here.
    ''' </summary>
    Private Sub picStartCell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStartCell.MouseDown
        txtStartCell.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picStartRow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStartRow.MouseDown
        txtStartRow.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Focuses the clear range start field, then opens the shared popup; this picture is only
    ''' enabled while chkClearCells is checked.
    ''' </summary>
    Private Sub picClearCellsStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClearCellsStart.MouseDown
        txtClearCellsStart.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picClearCellsEnd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClearCellsEnd.MouseDown
        txtClearCellsEnd.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' OpenFileDialog1 is used for the executables because the file must already exist, whereas the
    ''' output files use SaveFileDialog1.
    ''' </summary>
    Private Sub cmdBrowseWordPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseWordPath.Click
        'open Microsoft Word executable
        With OpenFileDialog1
            If txtWordPath.Text <> "" And Not txtWordPath.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtWordPath.Text)
                .FileName = Path.GetFileName(txtWordPath.Text)
            End If
            ' The chosen executable path becomes garrData field 6 on the next OK, and cmdOk_Click
            ' requires it whenever Word output is enabled.
            .Filter = "Microsoft Word Executable (*.exe)|*.exe|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtWordPath.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' Mirrors the Word executable browse; the resulting path is stored as field 7 and checked by
    ''' cmdOk_Click when Excel output is enabled.
    ''' </summary>
    Private Sub cmdBrowseExcelPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcelPath.Click
        'open Microsoft Excel executable
        With OpenFileDialog1
            If txtExcelPath.Text <> "" And Not txtExcelPath.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtExcelPath.Text)
                .FileName = Path.GetFileName(txtExcelPath.Text)
            End If
            .Filter = "Microsoft Excel Executable (*.exe)|*.exe|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtExcelPath.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' The executable path fields also take popup input, so values can be chosen from the shared
    ''' menu as well as browsed.
    ''' </summary>
    Private Sub picPathExcel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPathExcel.MouseDown
        txtExcelPath.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picPathWord_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPathWord.MouseDown
        txtWordPath.Focus()
        myPopup.Show(sender, e.Location)
    End Sub
End Class
