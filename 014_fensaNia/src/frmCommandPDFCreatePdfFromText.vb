''' <summary>
''' A dialog that edits the settings for a "create PDF from text" command, exchanging them with the
''' caller through the shared array gData. On Load it reads slots 0 to 8 into the controls: output
''' file, page size, orientation, text, source mode, source file, font name, font size and margin.
''' On OK it validates the required fields, rebuilds gData in the same slot order and sets
''' DialogResult to OK. Cancel only sets DialogResult, so gData stays as it was. Small picture boxes
''' next to the fields focus their field and then open the shared context menu gCMmain.
''' </summary>
Public Class frmCommandPDFCreatePdfFromText


    Private Sub frmCommandPDFCreatePdfFromText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With Me

            'carica le page size in ordine
            With cmbPageSize
                .Items.Add(PDFTech.PDFPageSize.A3.ToString)
                .Items.Add(PDFTech.PDFPageSize.A4.ToString)
                .Items.Add(PDFTech.PDFPageSize.Tabloid.ToString)
                .Items.Add(PDFTech.PDFPageSize.Executive.ToString)
                .Items.Add(PDFTech.PDFPageSize.A5.ToString)
                .Items.Add(PDFTech.PDFPageSize.B4.ToString)
                .Items.Add(PDFTech.PDFPageSize.A6.ToString)
                .Items.Add(PDFTech.PDFPageSize.B3.ToString)
                .Items.Add(PDFTech.PDFPageSize.Envelope10.ToString)
                .Items.Add(PDFTech.PDFPageSize.Folio.ToString)
                .Items.Add(PDFTech.PDFPageSize.Quarto.ToString)
                .Items.Add(PDFTech.PDFPageSize.A0.ToString)
                .Items.Add(PDFTech.PDFPageSize.A1.ToString)
                .Items.Add(PDFTech.PDFPageSize.A2.ToString)
                .Items.Add(PDFTech.PDFPageSize.Statement.ToString)
                .Items.Add(PDFTech.PDFPageSize.Ledger.ToString)
                .Items.Add(PDFTech.PDFPageSize.Legal.ToString)
                .Items.Add(PDFTech.PDFPageSize.Letter.ToString)
            End With

            ' The combos and margin are blanked here, so a gData slot that is empty leaves its
            ' control empty rather than showing a default value.
            .cmbPageSize.Text = ""
            .cmbFontName.Text = ""
            .cmbFontSize.Text = ""
            .txtMargin.Text = ""

            .txtOutputfile.Text = gData(0)

            If gData(1) <> "" Then
                .cmbPageSize.Text = gData(1)
            End If

            ' Only the exact string "Landscape" selects landscape; an empty or unknown value falls
            ' back to portrait. Setting Checked here can raise CheckedChanged, and that handler
            ' sets which input controls are enabled.
            Select Case gData(2)
                Case "Landscape"
                    .optLandscape.Checked = True
                Case Else
                    .optPortrait.Checked = True
            End Select

            If gData(3) <> "" Then
                ' Lines are stored in gData(3) joined by ";" (see cmdOk_Click), so every semicolon
                ' becomes a line break here. For example, "a;b" loads as two lines, "a" and "b".
                .txtText.Text = Replace(gData(3), ";", vbCrLf)
            End If

            ' Only "File" selects file mode; anything else, including empty, selects typed text.
            Select Case gData(4)
                Case "File"
                    .optUseFile.Checked = True
                Case Else
                    .optUseText.Checked = True
            End Select

            .txtSourceFile.Text = gData(5)

            'carica i dati salvati nella configurazione precedente
            If gData(6) <> "" Then .cmbFontName.Text = gData(6)
            ' Font size and margin are taken only when non-empty, so the blank set above remains
            ' otherwise.
            If gData(7) <> "" Then .cmbFontSize.Text = gData(7)
            If gData(8) <> "" Then
                .txtMargin.Text = gData(8)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Cancel does not touch gData, so the caller still holds the values it passed in.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Each failed check marks its control through ErrorProvider1 and exits before DialogResult is
    ''' set, so the dialog stays open. Each passed check clears its error mark.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        With Me

            If Me.txtOutputfile.Text = "" Then
                ErrorProvider1.SetError(Me.txtOutputfile, "Must define output pdf file name!")
                Exit Sub
            Else

                ErrorProvider1.SetError(Me.txtOutputfile, "")

                ' Only the active source is required: text when optUseText is checked, otherwise
                ' the source file path. The inactive one may be empty.
                If optUseText.Checked = True Then

                    If txtText.Text = "" Then
                        ErrorProvider1.SetError(txtText, "Must define text to output!")
                        Exit Sub
                    Else
                        ErrorProvider1.SetError(Me.txtText, "")
                    End If

                Else

                    If .txtSourceFile.Text = "" Then
                        ErrorProvider1.SetError(Me.txtSourceFile, "Must define a source text file to process!")
                        Exit Sub
                    Else
                        ErrorProvider1.SetError(Me.txtSourceFile, "")
                    End If

                End If

                ' Page size and margin are not checked and may be passed back empty.
                If .cmbFontName.Text = "" Then
                    ErrorProvider1.SetError(Me.cmbFontName, "Must define a font name!")
                    Exit Sub
                Else
                    ErrorProvider1.SetError(Me.cmbFontName, "")
                End If

                If cmbFontSize.Text = "" Then
                    ErrorProvider1.SetError(Me.cmbFontSize, "Must Define a font size!")
                    Exit Sub
                Else
                    ErrorProvider1.SetError(Me.cmbFontSize, "")
                End If
            End If

            ' ReDim without Preserve discards the previous contents and leaves exactly nine slots,
            ' 0 to 8, which are all refilled below.
            ReDim gData(8)
            'passa al chiamante i dati per creare il command line
            gData(0) = Me.txtOutputfile.Text
            gData(1) = Me.cmbPageSize.Text
            If .optPortrait.Checked = True Then
                gData(2) = "Portrait"
            Else
                gData(2) = "Landscape"
            End If

            ' Line breaks are flattened to ";" so the text fits in one string. Load reverses this.
            ' The text is saved even in file mode.
            gData(3) = Replace(txtText.Text, vbCrLf, ";")

            If .optUseFile.Checked = True Then
                gData(4) = "File"
            Else
                gData(4) = "Text"
            End If

            gData(5) = .txtSourceFile.Text
            gData(6) = .cmbFontName.Text
            gData(7) = .cmbFontSize.Text
            gData(8) = .txtMargin.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        End With

    End Sub

    ''' <summary>
    ''' Reuses the form's SaveFileDialog1. The current path is used to preset the folder and name
    ''' only when it is non-empty and contains no "%". Otherwise the dialog opens with an empty
    ''' name.
    ''' </summary>
    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

        Dim ofile As SaveFileDialog

        ofile = SaveFileDialog1

        With Me
            ofile.Filter = "Pdf files (*.pdf)|*.pdf"

            If .txtOutputfile.Text <> "" And Not (.txtOutputfile.Text.Contains("%")) Then

                ofile.InitialDirectory = (System.IO.Path.GetDirectoryName(.txtOutputfile.Text))
                ofile.FileName = (System.IO.Path.GetFileName(.txtOutputfile.Text))

            Else
                ofile.FileName = ""
            End If

            ' The text box changes only when the user confirms. Cancelling the dialog keeps the
            ' old path.
            If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
                .txtOutputfile.Text = ofile.FileName
            End If

            ofile = Nothing

        End With

    End Sub

    ''' <summary>
    ''' Focusing the text box first means it holds the focus when gCMmain opens. The menu is
    ''' positioned at the click point relative to the clicked picture box.
    ''' </summary>
    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown

        txtOutputfile.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picText.MouseDown

        txtText.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPageSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPageSize.MouseDown

        cmbPageSize.Focus()
        ' Setting SelectionLength to 0 drops any text selection the focus call left in the combo
        ' before the menu opens.
        cmbPageSize.SelectionLength = 0

        gCMmain.Show(sender, e.Location)


    End Sub

    ''' <summary>
    ''' Same logic as cmdBrowseOutput_Click, but uses OpenFileDialog1 with an all-files filter and
    ''' fills txtSourceFile.
    ''' </summary>
    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click

        Dim ofile As OpenFileDialog
        ofile = OpenFileDialog1
        With Me
            ofile.Filter = "All files (*.*)|*.*"
            If .txtSourceFile.Text <> "" And Not (.txtSourceFile.Text.Contains("%")) Then
                ofile.InitialDirectory = (System.IO.Path.GetDirectoryName(.txtSourceFile.Text))
                ofile.FileName = System.IO.Path.GetFileName(.txtSourceFile.Text)
            Else
                ofile.FileName = ""
            End If
            If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
                .txtSourceFile.Text = ofile.FileName
            End If
            ofile = Nothing
        End With

    End Sub

    ''' <summary>
    ''' The handler does not read Checked, so it runs the same way whenever the option's state
    ''' changes. It enables the file path, its browse button and its picture box, and disables the
    ''' typed-text box.
    ''' </summary>
    Private Sub optUseFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseFile.CheckedChanged

        With Me

            .txtText.Enabled = False
            .txtSourceFile.Enabled = True
            .cmdBrowseSource.Enabled = True

            .picSource.Enabled = True
            .picText.Enabled = False

        End With

    End Sub

    ''' <summary>
    ''' Mirror of optUseFile_CheckedChanged: it enables the typed-text box and its picture box, and
    ''' disables the file path controls.
    ''' </summary>
    Private Sub optUseText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUseText.CheckedChanged

        With Me

            .cmdBrowseSource.Enabled = False
            .txtText.Enabled = True
            .txtSourceFile.Enabled = False

            .picSource.Enabled = False
            .picText.Enabled = True

        End With

    End Sub

    ''' <summary>
    ''' Focuses the font name combo and clears its selection before opening gCMmain at the click
    ''' point.
    ''' </summary>
    Private Sub picFontName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFontName.MouseDown
        Me.cmbFontName.Focus()
        Me.cmbFontName.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Same pattern for the font size combo.
    ''' </summary>
    Private Sub picFontSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFontSize.MouseDown
        cmbFontSize.Focus()
        Me.cmbFontSize.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Same pattern for the margin text box, without the selection reset.
    ''' </summary>
    Private Sub picMargin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMargin.MouseDown
        txtMargin.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
