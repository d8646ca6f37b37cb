' Edits the settings of a 2D barcode drawing command through the shared string array gData, which
' it reads on load and rewrites only when OK passes validation. Slots 0 to 10 hold the source and
' output paths, the barcode text, page, page size, custom width and height, orientation, margin
' and X/Y location. Slot 11 names the barcode type, and slots 12 and 13 hold that type's own
' settings. Load turns the type name into a navigator page index, while OK reads the name back
' from the selected page's Text, so a round trip needs those texts to match the Case labels.
Partial Public Class frmCommandPDFDraw2Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmCommandPDFDraw2Dbarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lPdfPageSizes As Array
        'populate the cmbpage size & set default to A4
        lPdfPageSizes = System.Enum.GetValues(GetType(PDFTech.PDFPageSize))
        For index As Integer = 0 To lPdfPageSizes.Length - 1
            cmbPageSize.Items.Add(lPdfPageSizes.GetValue(index).ToString)
        Next
        cmbPageSize.Text = PDFTech.PDFPageSize.A4.ToString

        lPdfPageSizes = System.Enum.GetValues(GetType(PDFTech.Barcodes.QRCodeEncoding))
        For i = 0 To lPdfPageSizes.Length - 1
            cmbEncodingQRCode.Items.Add(lPdfPageSizes.GetValue(i).ToString)
        Next
        ' The first encoding is the default, and a saved encoding in gData(13) can replace it
        ' below.
        cmbEncodingQRCode.Text = CStr(cmbEncodingQRCode.Items().Item(0))

        ' The DataMatrix encoding values fill the DataMatrix encoding list (the PDF417 page has no
        ' encoding list).
        lPdfPageSizes = System.Enum.GetValues(GetType(PDFTech.Barcodes.DataMatrixEncoding))
        For i = 0 To lPdfPageSizes.Length - 1
            cmbEncoding.Items.Add(lPdfPageSizes.GetValue(i).ToString)
        Next
        cmbEncoding.Text = "Enc.ASCII"
        cmbEncodingSemacode.Text = "Binary"

        ' populate cmbMode for semacode
        lPdfPageSizes = System.Enum.GetValues(GetType(PDFTech.Barcodes.Code16kMode))
        For i = 0 To lPdfPageSizes.Length - 1
            cmbMode.Items.Add(lPdfPageSizes.GetValue(i).ToString)
        Next
        cmbMode.Text = "ModeC"

        ' Reading needs gData to have at least 12 slots, and 14 for the branches that read index
        ' 13.
        txtSourcefile.Text = gData(0)
        txtOutput.Text = gData(1)
        ' Newlines are saved as the marker _#_ so the text fits in one slot; OK encodes it and
        ' this line decodes it, so "A_#_B" becomes two lines.
        If gData(2) <> "" Then txtBarcodeText.Text = gData(2).Replace("_#_", vbNewLine)
        If gData(3) <> "" Then txtPage.Text = gData(3)
        If gData(4) <> "" Then cmbPageSize.Text = gData(4)
        txtWidth.Text = gData(5)
        txtHeight.Text = gData(6)
        ' Only the exact text portrait selects portrait; anything else, including an empty slot or
        ' the Landscape written by OK, selects landscape.
        If gData(7) = "portrait" Then
            optPortrait.Checked = True
        Else
            optLandscape.Checked = True
        End If
        If gData(8) <> "" Then txtMargin.Text = gData(8)
        If gData(9) <> "" Then txtLocationX.Text = gData(9)
        If gData(10) <> "" Then txtLocationY.Text = gData(10)

        ' Each type has a fixed page index; for example, 2DbarcodeSemacode opens Pages(1). The
        ' labels Data Matrix and QR Code share pages with their long names, and any unknown name
        ' opens Pages(7).
        Select Case gData(11)
            Case "2DbarcodePDF417"
                navBarcode.SelectedPage = navBarcode.Pages(0)
                txtModuleSize.Text = gData(12)
            Case "2DbarcodeDatamatrix", "Data Matrix"
                navBarcode.SelectedPage = navBarcode.Pages(3)
                txtModuleSizeDataMatrix.Text = gData(12)
                If gData(13) <> "" Then
                    cmbEncoding.Text = gData(13)
                End If
            Case "2DbarcodeSemacode"
                navBarcode.SelectedPage = navBarcode.Pages(1)
                If gData(12) <> "" Then
                    cmbMode.Text = gData(12)
                End If
            Case "2DbarcodeQRCode"
                navBarcode.SelectedPage = navBarcode.Pages(2)
                txtRationCompactPdf417.Text = gData(12)
            Case "2DbarcodeMacroPDF417"
                navBarcode.SelectedPage = navBarcode.Pages(4)
                txtRatioMacroPdf417.Text = gData(12)
            Case "2DbarcodeMicroPDF417"
                navBarcode.SelectedPage = navBarcode.Pages(5)
                txtRatioMicroPdf417.Text = gData(12)
                txtBarWidthMicroPdf417.Text = gData(13)
            Case "2DbarcodeCompactPDF417"
                navBarcode.SelectedPage = navBarcode.Pages(6)
                txtRatioPDF417.Text = gData(12)
                ' An empty slot leaves the check box in its designer state.
                If gData(13) = "" Then
                Else
                    ' CBool reads back the True or False text written by OK, but other non-boolean
                    ' text would throw an InvalidCastException.
                    chkTruncated.Checked = CBool(gData(13))
                End If
            Case "2DbarcodeCompactQRCode", "QR Code"
                navBarcode.SelectedPage = navBarcode.Pages(7)
                txtModuleSizeQRCode.Text = gData(12)
                If gData(13) <> "" Then
                    cmbEncodingQRCode.Text = gData(13)
                End If
            Case "2DbarcodeDataMatrixC40"
                navBarcode.SelectedPage = navBarcode.Pages(8)
                txtModuleSizeSemacode.Text = gData(12)
                If gData(13) <> "" Then
                    cmbEncodingSemacode.Text = gData(13)
                End If
            Case Else
                navBarcode.SelectedPage = navBarcode.Pages(7)
        End Select
    End Sub
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes a modal form without touching gData, so the caller keeps the
        ' earlier settings.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim selected As String

        ' The four required fields are checked in order, and the first empty one stops the save.
        ' Each field that passes clears its own error mark, but marks on later fields stay until
        ' those fields are checked again.
        If txtBarcodeText.Text = "" Then
            ErrorProvider1.SetError(txtBarcodeText, My.Resources.nominate)
            Exit Sub
        Else
            ErrorProvider1.SetError(txtBarcodeText, "")
        End If
        If txtOutput.Text = "" Then
            ErrorProvider1.SetError(txtOutput, My.Resources.nominate)
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtOutput, "")
        End If
        If txtLocationX.Text = "" Then
            ErrorProvider1.SetError(txtLocationX, My.Resources.nominate)
            Exit Sub
        Else
            ErrorProvider1.SetError(txtLocationX, "")
        End If
        If txtLocationY.Text = "" Then
            ErrorProvider1.SetError(txtLocationY, My.Resources.nominate)
            Exit Sub
        Else
            ErrorProvider1.SetError(txtLocationY, "")
        End If

        ' ReDim without Preserve discards the old array, so slots that a page does not write stay
        ' Nothing. VB string comparison treats Nothing as equal to "", so the checks in Load still
        ' see those slots as empty.
        ReDim gData(13)
        gData(0) = txtSourcefile.Text
        gData(1) = txtOutput.Text
        gData(2) = txtBarcodeText.Text.Replace(vbNewLine, "_#_")
        gData(3) = txtPage.Text
        gData(4) = cmbPageSize.Text
        gData(5) = txtWidth.Text
        gData(6) = txtHeight.Text
        If optPortrait.Checked = True Then
            gData(7) = "portrait"
        Else
            gData(7) = "Landscape"
        End If
        gData(8) = txtMargin.Text
        gData(9) = txtLocationX.Text
        gData(10) = txtLocationY.Text

        ' The page's visible Text becomes the type key, so renaming a page breaks the match in
        ' both Select Case blocks.
        gData(11) = navBarcode.SelectedPage.Text
        selected = navBarcode.SelectedPage.Text
        Select Case selected
            Case "2DbarcodePDF417"
                'save to gData()
                gData(12) = txtModuleSize.Text
            Case "2DbarcodeDatamatrix", "Data Matrix"
                gData(12) = txtModuleSizeDataMatrix.Text
                gData(13) = cmbEncoding.Text

            Case "2DbarcodeQRCode"
                gData(12) = txtRationCompactPdf417.Text

            Case "2DbarcodeMacroPDF417"
                gData(12) = txtRatioMacroPdf417.Text
            Case "2DbarcodeMicroPDF417"
                gData(12) = txtRatioMicroPdf417.Text
                gData(13) = txtBarWidthMicroPdf417.Text

            Case "2DbarcodeCompactPDF417"
                gData(12) = txtRatioPDF417.Text
                ' The value is stored as True or False text so that CBool can read it back on
                ' load.
                If chkTruncated.Checked = True Then
                    gData(13) = "True"
                Else
                    gData(13) = "False"
                End If

            Case "2DbarcodeCompactQRCode", "QR Code"
                gData(12) = txtModuleSizeQRCode.Text
                gData(13) = cmbEncodingQRCode.Text

            Case "2DbarcodeSemacode"
                gData(12) = cmbMode.Text

            Case "2DbarcodeDataMatrixC40"
                gData(12) = txtModuleSizeSemacode.Text
                gData(13) = cmbEncodingSemacode.Text

            Case Else
        End Select
        ' The OK result closes the dialog and tells the caller that gData now holds the new
        ' settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdBrowseSource_Click(sender As Object, e As EventArgs) Handles cmdBrowseSource.Click
        Dim dlgSearch As OpenFileDialog
        dlgSearch = New OpenFileDialog
        dlgSearch.Filter = "PDF (*.pdf)|*.pdf"
        ' And evaluates both sides. A path with no backslash, such as a bare file name, leaves the
        ' starting folder unset and clears the proposed name.
        If txtSourcefile.Text <> "" And txtSourcefile.Text.Contains("\") Then
            dlgSearch.InitialDirectory = System.IO.Path.GetDirectoryName(txtSourcefile.Text)
            dlgSearch.FileName = System.IO.Path.GetFileName(txtSourcefile.Text)
        Else : dlgSearch.FileName = ""
        End If

        If dlgSearch.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSourcefile.Text = dlgSearch.FileName
        End If
        dlgSearch = Nothing
    End Sub
    Private Sub cmdBrowseOutput_Click(sender As Object, e As EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = "PDF (*.pdf)|*.pdf"
            ' SaveFileDialog1 is a form component kept between clicks, so in the else branch its
            ' InitialDirectory from an earlier use is left as it was.
            If txtOutput.Text <> "" And txtOutput.Text.Contains("\") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtOutput.Text)
                .FileName = System.IO.Path.GetFileName(txtOutput.Text)
            Else
                .FileName = ""
            End If
        End With


        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtOutput.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub picBarcodeText_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picBarcodeText.MouseDown
        ' Each picture-box handler moves focus to its text box first, then shows the shared
        ' gCMmain menu at the mouse point, relative to the clicked picture.
        Me.txtBarcodeText.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picOutput_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        Me.txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picPage_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPage.MouseDown
        Me.txtPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picSource_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        Me.txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picX_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picX.MouseDown
        Me.txtLocationX.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picY_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picY.MouseDown
        txtLocationY.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub cmbPageSize_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbPageSize.TextChanged
        ' Only an exact, case-sensitive match on custom enables the width and height inputs, and
        ' any named size disables them. OK still saves whatever text they hold, and this handler
        ' also runs when Load sets the page size.
        If cmbPageSize.Text <> "custom" Then
            lblSizeWidth.Enabled = False
            lblSizeHeight.Enabled = False
            lblSizemm1.Enabled = False
            lblSizemm2.Enabled = False
            picWidth.Enabled = False
            picHeight.Enabled = False
            txtWidth.Enabled = False
            txtHeight.Enabled = False

        Else
            lblSizeWidth.Enabled = True
            lblSizeHeight.Enabled = True
            lblSizemm1.Enabled = True
            lblSizemm2.Enabled = True
            picWidth.Enabled = True
            picHeight.Enabled = True
            txtWidth.Enabled = True
            txtHeight.Enabled = True
        End If
    End Sub
End Class
