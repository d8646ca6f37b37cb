' Edits the settings for drawing a one-dimensional barcode onto a PDF page and exchanges them with
' the rest of the program through the shared gData string array. On load, the dropdowns are filled
' from the PDFPageSize and BearerBarStyle enumerations, and the controls are preset from gData
' slots 0 to 16. On OK, the required fields are checked and the same slots are rewritten before
' the form returns DialogResult.OK. The two TextChanged handlers enable or disable the bearer and
' custom-size controls as the type and page size change. The picture handlers focus a field before
' showing gCMmain beside it.
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports PDFTech
Imports PDFTech.Barcodes

Partial Public Class frmCommandPDFDraw1Dbarcode
    Inherits KryptonForm

    Private Sub frmCommandPDFDraw1Dbarcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim intCount As Integer

            ' Each enum value's name becomes a dropdown item, so the page size list follows
            ' PDFPageSize exactly; the loop over BearerBarStyle below does the same for bearer
            ' styles.
            Dim PDFPageSizes As Array = [Enum].GetValues(GetType(PDFPageSize))

            For Count As Integer = 0 To PDFPageSizes.Length - 1
                Me.cmbPageSize.Items.Add(PDFPageSizes.GetValue(Count).ToString())
            Next

            ' Defaults are set before gData is read so that a blank slot keeps them. Setting
            ' cmbType.Text raises cmbType_TextChanged, which disables the bearer controls for
            ' Code-128 straight away.
            cmbPageSize.Text = "A4"
            cmbType.Text = "Code-128"

            Dim barStyles As Array = [Enum].GetValues(GetType(BearerBarStyle))

            For intCount = 0 To barStyles.Length - 1
                Me.cmbBearer.Items.Add(barStyles.GetValue(intCount).ToString())
            Next
            ' Selects the first bearer style as the default; gData(9) may replace it below.
            Me.cmbBearer.Text = cmbBearer.Items(0)

            ' Slots are read by fixed position, matching the order cmdOk_Click writes them: 0
            ' source, 1 output, 2 text, 3 page, 4 type, 5 and 6 bar size, 7 and 8 location, 9 and
            ' 10 bearer, 11 to 13 page size, 14 orientation, 15 margin, 16 display flag. If gData
            ' has fewer than 17 slots, the read throws and the catch shows the message; fields set
            ' before that keep their loaded values and later ones keep their defaults.
            Me.txtSourcefile.Text = gData(0)

            txtOutput.Text = gData(1)
            ' Stored text holds line breaks as the two characters backslash and n; this turns them
            ' back into CRLF, the reverse of the save in cmdOk_Click.
            If gData(2) <> "" Then txtBarcodeText.Text = gData(2).Replace("\n", vbCrLf)

            If gData(3) <> "" Then
                txtPage.Text = gData(3)
            End If

            If gData(4) <> "" Then cmbType.Text = gData(4)
            txtBarHeight.Text = gData(5)
            Me.txtBarWidth.Text = gData(6)

            If gData(7) <> "" Then txtLocationX.Text = gData(7)
            If gData(8) <> "" Then Me.txtLocationY.Text = gData(8)
            If gData(9) <> "" Then cmbBearer.Text = gData(9)
            Me.txtBearerWidth.Text = gData(10)

            If gData(11) <> "" Then cmbPageSize.Text = gData(11)
            Me.txtWidth.Text = gData(12)
            Me.txtHeight.Text = gData(13)

            ' Any value other than exactly Landscape, including an empty slot, selects portrait.
            If gData(14) = "Landscape" Then
                Me.optLandscape.Checked = True
            Else
                Me.optPortrait.Checked = True
            End If

            If gData(15) <> "" Then Me.txtMargin.Text = gData(15)
            ' CBool accepts the True or False written by cmdOk_Click; other text throws and ends
            ' the load in the catch.
            If gData(16) <> "" Then chkDisplayData.Checked = CBool(gData(16))

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Read Parameter", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes a form opened with ShowDialog and leaves gData untouched.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Fields are checked in the order barcode text, output, X, Y. The first empty one gets the
        ' error marker and the handler exits, leaving the form open and gData unchanged, while
        ' fields already passed have their markers cleared. The source file, page and sizes are
        ' not required.
        If txtBarcodeText.Text <> "" Then
            ErrorProvider1.SetError(txtBarcodeText, "")
            If txtOutput.Text = "" Then
                ErrorProvider1.SetError(txtOutput, "Need some information")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtOutput, "")
            End If

            If txtLocationX.Text = "" Then
                ErrorProvider1.SetError(txtLocationX, "Need some information")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtLocationX, "")
            End If

            If txtLocationY.Text = "" Then
                ErrorProvider1.SetError(txtLocationY, "Need some information")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtLocationY, "")
            End If

            ' ReDim without Preserve discards the old array and makes 17 empty slots, 0 to 16, so
            ' only what is written back here survives.
            ReDim gData(16)
            gData(0) = txtSourcefile.Text
            gData(1) = txtOutput.Text
            ' Line breaks become a literal backslash-n so the text fits in one slot; for example,
            ' A, CRLF, B is stored as A\nB, and the load reverses this.
            gData(2) = txtBarcodeText.Text.Replace(vbCrLf, "\n")
            gData(3) = txtPage.Text
            gData(4) = cmbType.Text
        Else
            ErrorProvider1.SetError(txtBarcodeText, "Need some information")
            Exit Sub
        End If

        ' This is reached only after the ReDim above, since the empty-text branch exits. Values
        ' are stored as typed, unparsed, and the custom width and height are saved even while
        ' their fields are disabled.
        gData(5) = txtBarHeight.Text
        gData(6) = txtBarWidth.Text
        gData(7) = txtLocationX.Text
        gData(8) = txtLocationY.Text
        gData(9) = cmbBearer.Text
        gData(10) = txtBearerWidth.Text
        gData(11) = cmbPageSize.Text
        gData(12) = txtWidth.Text
        gData(13) = txtHeight.Text
        ' Orientation and the display flag are saved as the exact words that the load compares
        ' against and parses.
        If optPortrait.Checked = True Then
            gData(14) = "Portrait"
        Else
            gData(14) = "Landscape"
        End If
        gData(15) = txtMargin.Text

        If chkDisplayData.Checked = True Then
            gData(16) = "True"
        Else
            gData(16) = "False"
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Each picture handler moves focus to its field first, then shows gCMmain at the click point
    ''' relative to the clicked picture, so the focused field is set before gCMmain appears.
    ''' </summary>
    Private Sub picBarcodeText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBarcodeText.MouseDown
        txtBarcodeText.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picBarHeight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBarHeight.MouseDown
        txtBarHeight.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picBarWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBarWidth.MouseDown
        txtBarWidth.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picBearerStyle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBearerStyle.MouseDown
        cmbBearer.Focus()
        ' Clearing the selection stops the focused dropdown from showing its text highlighted.
        cmbBearer.SelectionLength = 0

        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picBearerWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBearerWidth.MouseDown
        txtBearerWidth.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPage.MouseDown
        txtPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picType_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picType.MouseDown
        cmbType.Focus()
        cmbType.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picX.MouseDown
        txtLocationX.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picY_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picY.MouseDown
        txtLocationY.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click

        Dim F As OpenFileDialog
        F = OpenFileDialog1
        With F
            .Filter = "PDF Files (*.pdf)|*.pdf"
            ' An initial folder and name are set only for a path containing a backslash; otherwise
            ' the name is blanked. Cancelling the dialog leaves the text box unchanged.
            If txtSourcefile.Text <> "" And txtSourcefile.Text.Contains("\") Then
                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtSourcefile.Text = .FileName
            End If
        End With
        F = Nothing

    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

        Dim F As SaveFileDialog
        F = SaveFileDialog1
        With F
            .Filter = "PDF Files (*.pdf)|*.pdf"
            ' Same rule as the source browse: a stored path with a backslash reopens its folder
            ' and file name, and cancelling keeps the old text.
            If txtOutput.Text <> "" And txtOutput.Text.Contains("\") Then
                .InitialDirectory = Path.GetDirectoryName(txtOutput.Text)
                .FileName = Path.GetFileName(txtOutput.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtOutput.Text = .FileName
            End If
        End With
        F = Nothing
    End Sub

    Private Sub cmbType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.TextChanged
        ' Bearer controls are enabled for any type text containing a vertical bar, for the named
        ' types in the list, and for the text values 8 to 24; everything else disables them. For
        ' example, ITF14 enables them and Code-128 disables them.
        If cmbType.Text.Contains("|") = True Then
            picBearerStyle.Enabled = True
            cmbBearer.Enabled = True
            picBearerWidth.Enabled = True
            txtBearerWidth.Enabled = True
            lblStyle.Enabled = True
            lblWidth.Enabled = True
        Else
            Select Case cmbType.Text
                Case Is = "Interleaved 2 of 5", "UPC / EAN", "ITF14", "PostNet", "ISBN", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"
                    picBearerStyle.Enabled = True
                    cmbBearer.Enabled = True
                    picBearerWidth.Enabled = True
                    txtBearerWidth.Enabled = True
                    lblStyle.Enabled = True
                    lblWidth.Enabled = True

                Case Else
                    picBearerStyle.Enabled = False
                    cmbBearer.Enabled = False
                    picBearerWidth.Enabled = False
                    txtBearerWidth.Enabled = False
                    lblStyle.Enabled = False
                    lblWidth.Enabled = False
            End Select
        End If

    End Sub

    Private Sub cmbPageSize_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmbPageSize.TextChanged

        ' Only the exact text Custom enables the width and height fields; choosing any enum size
        ' disables them, though their text is still saved on OK.
        Select Case cmbPageSize.Text
            Case Is = "Custom"
                lblSizeWidth.Enabled = True
                lblSizeHeight.Enabled = True
                lblSizemm1.Enabled = True
                lblSizemm2.Enabled = True
                Me.picWidth.Enabled = True
                Me.picHeight.Enabled = True
                txtWidth.Enabled = True
                txtHeight.Enabled = True
            Case Else
                lblSizeWidth.Enabled = False
                lblSizeHeight.Enabled = False
                lblSizemm1.Enabled = False
                lblSizemm2.Enabled = False
                Me.picWidth.Enabled = False
                Me.picHeight.Enabled = False
                txtWidth.Enabled = False
                txtHeight.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Same pattern as the bearer style picture: focus, clear the selection, then show gCMmain.
    ''' </summary>
    Private Sub picPageSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPageSize.MouseDown
        With cmbPageSize
            .Focus()
            .SelectionLength = 0
        End With
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWidth.MouseDown
        ' Focuses the custom width field; this picture is enabled only while the page size is
        ' Custom.
        txtWidth.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
