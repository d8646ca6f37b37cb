' A dialog that edits the settings of an InDesign automation command through the shared string
' array gData: Load copies slots 0 to 10 into the controls, and OK writes them back. The caller
' must fill gData with at least eleven elements before showing the form. Cancel leaves gData
' untouched. Checkbox flags are stored as "1" or "0", the six package options are packed into one
' six-character string in slot 7, and the run mode is stored as "DESKTOP" or "SERVER" in slot 10.
' The Enable checkboxes switch their panels on and off, and PDF presets can be read from InDesign
' over late-bound COM.
Partial Public Class frmCommandInDesignAutomation

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

	Private Sub frmCommandInDesignAutomation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		With Me
			.txtDocument.Text = gData(0)
			' Empty slots are skipped because CBool("") throws; CBool("1") gives True and
			' CBool("0") gives False.
			If gData(1) <> "" Then .chkKeepRunning.Checked = CBool(gData(1))

			If gData(2) <> "" Then .chkEnable1.Checked = CBool(gData(2))
            .cmbPDFpreset.Text = gData(3)
			.txtPDFoutput.Text = gData(4)

			If gData(5) <> "" Then .chkEnable3.Checked = CBool(gData(5))
			.txtOutputDirectory.Text = gData(6)
			' Slot 7 must be at least six characters long, one flag per position, in the same
			' order that cmdOk_Click appends them. For example, "101000" checks Copy Fonts and
			' Update Graphic Links and clears the rest.
			If gData(7) <> "" Then
				.chkCopyFonts.Checked = CBool(gData(7).Substring(0, 1))
				.chkCopyLinkedGraphics.Checked = CBool(gData(7).Substring(1, 1))
				.chkUpdateGraphicLinks.Checked = CBool(gData(7).Substring(2, 1))
				.chkCopyProfiles.Checked = CBool(gData(7).Substring(3, 1))
				.chkIncludeFontsLinks.Checked = CBool(gData(7).Substring(4, 1))
				.chkIgnorePreflightErrors.Checked = CBool(gData(7).Substring(5, 1))
			End If

            If gData(8) <> "" Then .chkEnable2.Checked = CBool(gData(8))
			.txtEPSoutput.Text = gData(9)

			' Any value other than "SERVER", including an empty one, selects desktop mode.
			If gData(10) = "SERVER" Then
				.optServer.Checked = True
			Else
				.optDesktop.Checked = True
			End If
		End With
	End Sub

	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
		' An empty document path blocks saving and leaves gData unchanged; the error marker is
		' cleared again once the check passes.
		If txtDocument.Text = "" Then
			ErrorProvider1.SetError(txtDocument, "Document not configured!")
			Exit Sub
		Else
			ErrorProvider1.SetError(txtDocument, "")
		End If

		' ReDim without Preserve discards the previous values and leaves eleven slots, 0 to 10, so
		' every slot is rewritten below.
		ReDim gData(10)
		gData(0) = txtDocument.Text
		If chkKeepRunning.Checked = True Then
			gData(1) = "1"
		Else
			gData(1) = "0"
		End If
		If chkEnable1.Checked = True Then
			gData(2) = "1"
		Else
			gData(2) = "0"
		End If
		gData(3) = cmbPDFpreset.Text
		gData(4) = txtPDFoutput.Text
		If chkEnable3.Checked = True Then
			gData(5) = "1"
		Else
			gData(5) = "0"
		End If
		gData(6) = txtOutputDirectory.Text
		' Slot 7 is built one character per checkbox in a fixed order; Load reads the characters
		' back by position, so both places must keep the same order.
		If chkCopyFonts.Checked = True Then
			gData(7) = "1"
		Else
			gData(7) = "0"
		End If
		If chkCopyLinkedGraphics.Checked = True Then
			gData(7) &= "1"
		Else
			gData(7) &= "0"
		End If
		If chkUpdateGraphicLinks.Checked = True Then
			gData(7) &= "1"
		Else
			gData(7) &= "0"
		End If
		If chkCopyProfiles.Checked = True Then
			gData(7) &= "1"
		Else
			gData(7) &= "0"
		End If
		If chkIncludeFontsLinks.Checked = True Then
			gData(7) &= "1"
		Else
			gData(7) &= "0"
		End If
		If chkIgnorePreflightErrors.Checked = True Then
			gData(7) &= "1"
		Else
			gData(7) &= "0"
		End If

		If chkEnable2.Checked = True Then
			gData(8) = "1"
		Else
			gData(8) = "0"
		End If
		gData(9) = txtEPSoutput.Text
		If optDesktop.Checked = True Then
			gData(10) = "DESKTOP"
		Else
			gData(10) = "SERVER"
		End If

		' Setting DialogResult closes the modal form and tells the caller that gData now holds the
		' new values.
		Me.DialogResult = Windows.Forms.DialogResult.OK
	End Sub


	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
	End Sub

	Private Sub cmdBrowseJobticket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseJobticket.Click
		With OpenFileDialog1
			' Path.GetDirectoryName throws on invalid path characters in .NET Framework, so text
			' containing any of them is not used to prefill the dialog.
			If txtDocument.Text <> "" AndAlso txtDocument.Text.IndexOfAny(IO.Path.GetInvalidPathChars()) < 0 Then
				.InitialDirectory = IO.Path.GetDirectoryName(txtDocument.Text)
				.FileName = IO.Path.GetFileName(txtDocument.Text)
			End If
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtDocument.Text = .FileName
		End With
	End Sub

    Private Sub chkEnable1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable1.CheckedChanged
        panelPDF.Enabled = chkEnable1.Checked
    End Sub

    Private Sub cmdBrowsePDFoutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePDFoutput.Click
        With SaveFileDialog1
            .Filter = "PDF files (*.pdf)|*.pdf|All files (*.*)|*.*"
            ' As with the document browse, text with invalid path characters is not used to
            ' prefill the dialog, so GetDirectoryName is never called on it.
            If txtPDFoutput.Text <> "" AndAlso txtPDFoutput.Text.IndexOfAny(IO.Path.GetInvalidPathChars()) < 0 Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtPDFoutput.Text)
                .FileName = IO.Path.GetFileName(txtPDFoutput.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtPDFoutput.Text = .FileName
        End With
    End Sub

    Private Sub chkEnable3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable3.CheckedChanged
        panelPackage.Enabled = chkEnable3.Checked
    End Sub

    Private Sub chkEnable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable2.CheckedChanged
        panelEPSexport.Enabled = chkEnable2.Checked
    End Sub

    Private Sub cmdBrowseEPSoutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseEPSoutput.Click
        With SaveFileDialog1
            .Filter = "EPS files (*.eps)|*.eps|All files (*.*)|*.*"
            If txtEPSoutput.Text <> "" AndAlso txtEPSoutput.Text.IndexOfAny(IO.Path.GetInvalidPathChars()) < 0 Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtEPSoutput.Text)
                .FileName = IO.Path.GetFileName(txtEPSoutput.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtEPSoutput.Text = .FileName
        End With
    End Sub

	Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
		With FolderBrowserDialog1
			' The current text is used as the starting folder only when it is non-empty and
			' contains no "<".
			If txtOutputDirectory.Text <> "" And Not txtOutputDirectory.Text.Contains("<") Then
				.SelectedPath = txtOutputDirectory.Text
			End If
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtOutputDirectory.Text = .SelectedPath
		End With
	End Sub

	''' <summary>
	''' Each picture button moves focus to its own field and then opens the shared context menu
	''' gCMmain at the click point, so the field is the focused control while the menu is open.
	''' </summary>
	Private Sub picBrowseOutputDir_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBrowseOutputDir.MouseDown
		txtOutputDirectory.Focus()
		gCMmain.Show(sender, e.Location)
	End Sub
	Private Sub picDocument_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDocument.MouseDown
		txtDocument.Focus()
		gCMmain.Show(sender, e.Location)
	End Sub
	Private Sub picEPSoutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEPSoutput.MouseDown
		txtEPSoutput.Focus()
		gCMmain.Show(sender, e.Location)
	End Sub
	Private Sub picPDFoutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPDFoutput.MouseDown
		txtPDFoutput.Focus()
		gCMmain.Show(sender, e.Location)
	End Sub
	Private Sub picPDFpreset_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPDFpreset.MouseDown
		cmbPDFpreset.Focus()
		' Focusing the combo can select its text, so the selection is cleared before the menu
		' appears.
		cmbPDFpreset.SelectionLength = 0
		gCMmain.Show(sender, e.Location)
	End Sub

	Private Sub optDesktop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesktop.CheckedChanged
		' Keep Running can be changed only in desktop mode; choosing server mode disables it.
		chkKeepRunning.Enabled = True
	End Sub

	Private Sub optServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optServer.CheckedChanged
		chkKeepRunning.Enabled = False
	End Sub

	Private Sub cmdImportPresets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportPresets.Click
		Select Case MessageBox.Show( _
			"InDesign will now be launched/queried to retrieve the available PDF-presets." & vbCrLf & vbCrLf & _
			"Do you want to continue?", "Retrieve Presets", _
			MessageBoxButtons.YesNo, MessageBoxIcon.Question)
			Case Windows.Forms.DialogResult.Yes
				ImportPDFpresets()
		End Select
	End Sub

	''' <summary>
	''' Starts or attaches to InDesign through CreateObject and fills the preset combo with the
	''' names of all PDF export presets. Any error jumps to L0, which reports it and restores the
	''' cursor; the combo may then be left empty or partly filled.
	''' </summary>
	Private Sub ImportPDFpresets()
		On Error GoTo L0

        Dim a As Integer
        Dim obj, objDoc As Object

        Me.Cursor = Cursors.WaitCursor
        obj = CreateObject("InDesign.Application")
        With cmbPDFpreset
            cmbPDFpreset.Items.Clear()
            ' The COM collection is indexed from 1 to Count.
            For a = 1 To obj.PDFExportPresets.Count
                objDoc = obj.PDFExportPresets.Item(a)
                .Items.Add(objDoc.name)
            Next a
            ' Selecting the first preset replaces any text that was typed into the combo before
            ' the import.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With

        ' The COM references are dropped here on success; the error path does not clear them.
        objDoc = Nothing
        obj = Nothing
        Me.Cursor = Cursors.Default
        Exit Sub

L0:
        MessageBox.Show("ERROR: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.Cursor = Cursors.Default
    End Sub
End Class
