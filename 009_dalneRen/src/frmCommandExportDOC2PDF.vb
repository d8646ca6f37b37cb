' Edits the settings of a Word-to-PDF export command, which are kept as text in the shared array
' gData. On load it fills the printer and paper-size lists and then copies slots 0 to 11 of gData
' into the controls, so gData must already hold at least twelve entries. OK checks the two paths,
' rebuilds gData from the controls and closes with DialogResult.OK. Cancel leaves gData as it was.
' Each picture box focuses its field and opens the shared menu gCMmain.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Printing

Public Class frmCommandExportDOC2PDF

#Region "Events"

    Private Sub frmCommandExportDOC2PDF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        With Me

            ' cmbPrinter
            .cmbPrinter.Items.Add("<kein>")
            ' "<kein>" is the first item, followed by each installed printer.
            For Each strPrinter As String In PrinterSettings.InstalledPrinters
                .cmbPrinter.Items.Add(strPrinter)
            Next
            ' "<Standard>" is not added as an item, so it only shows as the box's text until a
            ' saved printer name matches further down.
            .cmbPrinter.Text = "<Standard>"

            ' cmbPageSize
            cmbPageSize.Items.Add("<Kein/Unverändert>")
            ' Paper sizes are offered by their WdPaperSize enum names, leaving out any name
            ' containing "Custom" or "Mixed"; the chosen name is stored as plain text.
            For Each val As String In [Enum].GetNames(GetType(Microsoft.Office.Interop.Word.WdPaperSize))
                If Not val.Contains("Custom") And Not val.Contains("Mixed") Then
                    cmbPageSize.Items.Add(val)
                End If
            Next
            cmbPageSize.Text = "<Kein/Unverändert>"

            ' Insert values into Fields
            .txtWordfile.Text = gData(0)
            .txtPDFoutput.Text = gData(1)

            ' An empty slot leaves the checkbox at its designer default; otherwise CBool expects
            ' the "True"/"False" text written by cmdOk_Click.
            If gData(2) <> "" Then
                .chkAlwaysOverwrite.Checked = CBool(gData(2))
            End If

            If gData(3) <> "" Then
                .chkAutoCreate.Checked = CBool(gData(3))
            End If

            If gData(4) <> "" Then
                .chkIncludeDocProps.Checked = CBool(gData(4))
            End If

            ' Any value except "Screen", including an empty one, selects print quality.
            If gData(5) = "Screen" Then
                .optQualityScreen.Checked = True
            Else
                .optQualityPrint.Checked = True
            End If

            .txtFromPage.Text = gData(6)
            .txtToPage.Text = gData(7)
            ' An empty or unknown value falls through to optUnchanged, which matches the empty
            ' string that cmdOk_Click saves for "unchanged".
            If gData(8) = ipData.LandscapeOrientation Then
                .optLandscape.Checked = True
            ElseIf gData(8) = ipData.PortraitOrientation Then
                .optPortrait.Checked = True
            Else
                .optUnchanged.Checked = True
            End If

            ' A saved size is only applied if it is one of the listed names; otherwise the box
            ' keeps "<Kein/Unverändert>".
            If gData(9) <> "" Then
                If cmbPageSize.Items.Contains(gData(9)) Then cmbPageSize.Text = gData(9)
            End If

            If gData(10) <> "" Then
                .chkCreateBookmarks.Checked = CBool(gData(10))
            End If

            If gData(11) <> "" Then
                ' An unknown printer name, such as one no longer installed, leaves "<Standard>" in
                ' place.
                If .cmbPrinter.Items.Contains(gData(11)) Then .cmbPrinter.Text = gData(11)
            End If

        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub 'cmdCancel_Click

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Check
        If txtWordfile.Text = "" Then
            ' An empty path marks the field, and the sub returns without setting DialogResult, so
            ' the dialog stays open; the second check only runs once the first passes.
            ErrorProvider1.SetError(Me.txtWordfile, "Bitte WORD-Datei angeben!")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtWordfile, "")
        End If

        If txtPDFoutput.Text = "" Then
            ErrorProvider1.SetError(Me.txtPDFoutput, "Bitte PDF-Ausgabedatei angeben!")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtPDFoutput, "")
        End If

        ' If Ok, Save Properties in gData
        ReDim gData(11)

        ' Main Infos
        gData(0) = txtWordfile.Text
        gData(1) = txtPDFoutput.Text
        ' Flags are saved as Boolean.TrueString or FalseString so that CBool can read them back on
        ' load.
        If chkAlwaysOverwrite.Checked Then
            gData(2) = String.Concat(Boolean.TrueString)
        Else
            gData(2) = String.Concat(Boolean.FalseString)
        End If
        If chkAutoCreate.Checked Then
            gData(3) = String.Concat(Boolean.TrueString)
        Else
            gData(3) = String.Concat(Boolean.FalseString)
        End If
        If chkIncludeDocProps.Checked Then
            gData(4) = String.Concat(Boolean.TrueString)
        Else
            gData(4) = String.Concat(Boolean.FalseString)
        End If

        ' PDFqualitySetting
        If optQualityPrint.Checked Then
            gData(5) = "Print"
        Else
            gData(5) = "Screen"
        End If

        ' FromPage/ToPage
        gData(6) = txtFromPage.Text
        gData(7) = txtToPage.Text

        ' PageOrientation
        If optPortrait.Checked Then
            gData(8) = ipData.PortraitOrientation
        ElseIf optUnchanged.Checked Then
            ' "Unchanged" is saved as an empty string.
            gData(8) = ""
        Else
            gData(8) = ipData.LandscapeOrientation
        End If

        ' The text is stored as shown, so the placeholder "<Kein/Unverändert>" can end up in
        ' gData(9).
        gData(9) = cmbPageSize.Text

        If chkCreateBookmarks.Checked Then
            gData(10) = String.Concat(Boolean.TrueString)
        Else
            gData(10) = String.Concat(Boolean.FalseString)
        End If

        ' This can be "<kein>", "<Standard>" or a printer name.
        gData(11) = cmbPrinter.Text

        Me.DialogResult = DialogResult.OK
    End Sub 'cmdOk_Click

#Region "BrowseButtons"

    Private Sub cmdBrowseWordfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseWordfile.Click
        With OpenFileDialog1
            .Filter = "Microsoft Word Dateien (*.doc,*.docx,*.dotm,*.dotx)|*.doc;*.docx;*.dotm;*.dotx|Alle Dateien|*.*"
            ' A path containing ">>" is not split into folder and file name, so the dialog opens
            ' with an empty file name.
            If txtWordfile.Text <> "" And Not txtWordfile.Text.Contains(">>") Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtWordfile.Text)
                .FileName = IO.Path.GetFileName(txtWordfile.Text)
            Else
                .FileName = ""
            End If
            ' Only OK replaces the text; cancelling the file dialog keeps the old path.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWordfile.Text = .FileName
            End If
        End With
    End Sub 'cmdBrowseWordfile_Click

    Private Sub cmdBrowsePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePDF.Click
        With SaveFileDialog1
            .Filter = "pdf Dateien (*.pdf)|*.pdf|Alle Dateien|*.*"
            ' The same rule as the Word file browse: a path containing ">>" is not used to preset
            ' the folder or file name.
            If txtPDFoutput.Text <> "" And Not txtPDFoutput.Text.Contains(">>") Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtPDFoutput.Text)
                .FileName = IO.Path.GetFileName(txtPDFoutput.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtPDFoutput.Text = .FileName
            End If
        End With
    End Sub 'cmdBrowsePDF_Click

#End Region

#Region "PictureBoxMouseDown"

    Private Sub picPrinter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPrinter.MouseDown
        cmbPrinter.Focus()
        ' Focus can select the combo's text, and setting SelectionLength to 0 clears that
        ' selection before the menu opens.
        cmbPrinter.SelectionLength = 0
        ' The menu opens at the mouse position relative to the clicked picture box.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picWordfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWordfile.MouseDown
        txtWordfile.Focus()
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

#End Region

#End Region

End Class
