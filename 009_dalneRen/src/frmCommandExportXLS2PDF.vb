' Lets the user edit Excel-to-PDF export settings that are kept in the shared string array gData,
' which has sixteen slots indexed 0 to 15. The Load handler copies gData into the controls, with
' checks that fall back to defaults for unknown or empty values. cmdOk_Click checks the two path
' fields, rebuilds gData from the controls in the same slot order and returns OK. Cancel returns
' without touching gData. The browse buttons and picture boxes help fill the path, page and
' printer fields.
Imports System.IO.Path
Imports Microsoft.Office.Interop

Public Class frmCommandExportXLS2PDF

    Private Sub frmCommandExportXLS2PDF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'load available printer names into combobox
        Me.cmbPrinter.Items.Add("")

        For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Me.cmbPrinter.Items.Add(printer)
        Next

        ' No printer is preselected unless gData(15) names one that is installed.
        Me.cmbPrinter.Text = ""

        'load available page sizes into combobox
        cmbPageSize.Items.Add("")

        For Each paperSize As String In [Enum].GetNames(GetType(Excel.XlPaperSize))

            ' Paper size names containing either of these substrings are left out of the list.
            If paperSize.Contains("PDFCamp ") = False And paperSize.Contains("Send To OneNote") = False Then
                cmbPageSize.Items.Add(paperSize)
            End If

        Next

        'some default values
        cmbPageSize.Text = [Enum].GetName(GetType(Excel.XlPaperSize), Excel.XlPaperSize.xlPaper11x17)

        'set results of earlier input...

        'get excel file
        Me.txtExcelfile.Text = gData(0)

        'get output path
        Me.txtPDFoutput.Text = gData(1)

        'whether to overwrite
        If gData(2) <> "" Then
            ' Slots 2 to 5 hold "True" or "False" as written by cmdOk_Click. An empty slot leaves
            ' the checkbox at its designer default.
            Me.chkAlwaysOverwrite.Checked = CBool(gData(2))
        End If

        'whether to auto create
        If gData(3) <> "" Then
            Me.chkAutoCreate.Checked = CBool(gData(3))
        End If

        'whether to include doc props
        If gData(4) <> "" Then
            Me.chkIncludeDocProps.Checked = CBool(gData(4))
        End If

        'whether to ignore print areas
        If gData(5) <> "" Then
            Me.chkIgnorePrintAreas.Checked = CBool(gData(5))
        End If

        'which quality
        If gData(6) = "minimum quality" Then
            Me.optQualityMinimum.Checked = True
        Else
            Me.optQualityNormal.Checked = True
        End If

        'the page range
        Me.txtFromPage.Text = gData(7)
        Me.txtToPage.Text = gData(8)

        'orientation
        If gData(9) = "landscape" Then
            Me.optLandscape.Checked = True
        ElseIf gData(9) = "portrait" Then
            Me.optPortrait.Checked = True
        Else
            ' Anything except "landscape" or "portrait", such as "unchanged" or an empty string,
            ' selects the unchanged orientation.
            Me.optUnchanged.Checked = True
        End If

        'page size
        If gData(10) <> "" Then

            ' A stored size that is not in the list is ignored, so the 11x17 default set above
            ' stays selected.
            If Me.cmbPageSize.Items.Contains(gData(10)) Then
                Me.cmbPageSize.Text = gData(10)
            End If

        End If


        'scalings
        If gData(11) = "fit to" Then
            ' Setting these options raises their CheckedChanged handlers, which enable either the
            ' scale box or the fit boxes. cmdOk_Click writes "%" for the other case, so anything
            ' but "fit to" means percentage scaling.
            Me.optScaleToFit.Checked = True
        Else
            Me.optScale.Checked = True
        End If

        If gData(12) <> "" Then
            Me.txtScale.Text = gData(12)

        End If

        If gData(13) <> "" Then
            Me.txtFitTall.Text = gData(13)
        End If

        If gData(14) <> "" Then
            Me.txtFitWide.Text = gData(14)
        End If

        If gData(15) <> "" Then

            ' A stored printer that is no longer installed is skipped, leaving the blank entry.
            If Me.cmbPrinter.Items.Contains(gData(15)) Then
                Me.cmbPrinter.Text = gData(15)
            End If

        End If


    End Sub


    'stores the selected export settings
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        'does Excel file exists?
        If Me.txtExcelfile.Text = "" Then
            ' Only emptiness is checked here. The path is not tested for existence.
            ErrorProvider1.SetError(Me.txtExcelfile, "Invalid input")
            Exit Sub
        End If

        ErrorProvider1.SetError(Me.txtExcelfile, "")

        'does output folder exist?
        If Me.txtPDFoutput.Text = "" Then
            ErrorProvider1.SetError(Me.txtPDFoutput, "Invalid input")
            Exit Sub
        End If

        ErrorProvider1.SetError(Me.txtPDFoutput, "")

        ' The upper bound 15 gives the sixteen slots that the Load handler reads. Replacing the
        ' array drops any earlier values.
        gData = New String(15) {}

        gData(0) = Me.txtExcelfile.Text

        gData(1) = Me.txtPDFoutput.Text


        If (chkAlwaysOverwrite.Checked) Then
            gData(2) = "True"
        Else
            gData(2) = "False"
        End If

        If (chkAutoCreate.Checked) Then
            gData(3) = "True"
        Else
            gData(3) = "False"
        End If

        If (Me.chkIncludeDocProps.Checked) Then
            gData(4) = "True"
        Else
            gData(4) = "False"
        End If

        If (Me.chkIgnorePrintAreas.Checked) Then
            gData(5) = "True"
        Else
            gData(5) = "False"
        End If

        If Me.optQualityNormal.Checked Then
            gData(6) = "normal quality"
        Else
            gData(6) = "minimum quality"
        End If

        gData(7) = Me.txtFromPage.Text
        gData(8) = Me.txtToPage.Text

        If Me.optPortrait.Checked Then
            gData(9) = "portrait"
        ElseIf Me.optUnchanged.Checked Then
            gData(9) = "unchanged"
        Else
            gData(9) = "landscape"
        End If

        gData(10) = Me.cmbPageSize.Text

        If Me.optScale.Checked Then
            gData(11) = "%"
        Else
            gData(11) = "fit to"
        End If

        gData(12) = Me.txtScale.Text
        gData(13) = Me.txtFitTall.Text
        gData(14) = Me.txtFitWide.Text
        gData(15) = Me.cmbPrinter.Text
        ' Setting DialogResult ends a modal ShowDialog call, letting the caller read the new
        ' gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    'quit without any retained data
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gData keeps whatever it held before the form opened.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcel.Click

        With OpenFileDialog1

            .Filter = "Excel Files|*.xls;*.xlsx"

            ' A path containing the %FILE_PATH% placeholder is not used to seed the dialog, since
            ' its folder part is not a real location.
            If txtExcelfile.Text <> "" And (Not txtExcelfile.Text.Contains("%FILE_PATH%")) Then
                .InitialDirectory = GetDirectoryName(txtExcelfile.Text)
                .FileName = GetFileName(txtExcelfile.Text)
            Else
                .FileName = ""
            End If


            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                'show selected file in textbox
                txtExcelfile.Text = .FileName
            End If

        End With

    End Sub


    Private Sub cmdBrowsePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePDF.Click

        With SaveFileDialog1
            .Filter = "PDF (*.pdf)|*.pdf"

            ' The %OUTPUT_PATH% placeholder is treated the same way as in the Excel browse
            ' handler.
            If txtPDFoutput.Text <> "" And Not txtPDFoutput.Text.Contains("%OUTPUT_PATH%") Then
                .InitialDirectory = GetDirectoryName(txtPDFoutput.Text)
                'file name
                .FileName = GetFileName(txtPDFoutput.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                'show selected file in textbox
                txtPDFoutput.Text = .FileName

            End If

        End With

    End Sub

    Private Sub picExcelFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExcelFile.MouseDown
        ' Focus moves to the text box first, so it is the active control while gCMmain is shown at
        ' the click point.
        txtExcelfile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picFromPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFromPage.MouseDown
        txtFromPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPDFoutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPDFoutput.MouseDown
        txtPDFoutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picToPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToPage.MouseDown
        txtToPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub


    Private Sub optScaleToFit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optScaleToFit.CheckedChanged
        'enable fit wide and tall values
        txtScale.Enabled = False
        txtFitTall.Enabled = True
        txtFitWide.Enabled = True
    End Sub

    Private Sub optScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optScale.CheckedChanged
        txtScale.Enabled = True
        txtFitTall.Enabled = False
        txtFitWide.Enabled = False
    End Sub

    Private Sub picPrinter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPrinter.MouseDown
        cmbPrinter.Focus()
        ' Clearing the selection keeps the printer name from being highlighted when focus arrives,
        ' before gCMmain is shown.
        cmbPrinter.SelectionLength = 0

        gCMmain.Show(sender, e.Location)
    End Sub

End Class
