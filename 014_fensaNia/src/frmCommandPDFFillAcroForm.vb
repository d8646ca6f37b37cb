' Edits the settings of a fill-PDF-form command: a source PDF path, an output PDF path and a list
' of field name/value pairs, exchanged through the shared gData array. Load reads gData(0) and
' gData(1) into the text boxes and decodes gData(2), a string of "name<tab>value;" entries, into
' grid rows. OK validates the inputs and writes all three back in the same format before closing
' with DialogResult OK. Import replaces the grid with the AcroForm field names read from a chosen
' PDF, each with an empty value.
Imports System.IO

Public Class frmCommandPDFFillAcroForm

    Private Sub frmCommandPDFFillAcroForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim aPairs() As String
        Dim i As Integer
        Dim grid As DataGridViewRow
        Dim data As String

        With Me

            .txtSourcefile.Text = gData(0)
            .txtOutput.Text = gData(1)
            .gridFields.Rows.Clear()
            If gData(2) <> "" Then
                aPairs = Split(gData(2), ";", -1, CompareMethod.Text)
                For i = 0 To aPairs.Length - 1
                    data = aPairs(i)
                    ' Entries that are empty or have an empty name are skipped, so the trailing
                    ' ";" is harmless: "A<tab>1;B<tab>2;" splits into "A<tab>1", "B<tab>2" and "",
                    ' and only two rows are made.
                    If data = "" OrElse Split(data, vbTab, -1, CompareMethod.Text)(0) = "" Then Continue For
                    grid = New DataGridViewRow
                    grid.CreateCells(gridFields)
                    grid.Cells(0).Value = Split(data, vbTab, -1, CompareMethod.Text)(0)
                    grid.Cells(1).Value = Split(data, vbTab, -1, CompareMethod.Text)(1)
                    gridFields.Rows.Add(grid)

                Next
            End If
        End With

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        Dim grid As DataGridViewRow


        If txtSourcefile.Text = "" Then

            ErrorProvider1.SetError(txtSourcefile, "Source file missing!")
            Return

        Else

            ErrorProvider1.SetError(txtSourcefile, "")

        End If

        If txtOutput.Text = "" Then

            ErrorProvider1.SetError(txtOutput, "Output file missing!")
            Return

        Else

            ErrorProvider1.SetError(txtOutput, "")

        End If

        For Each grid In gridFields.Rows
            ' Both cells are checked together because tab and semicolon are the delimiters of the
            ' gData(2) format; either one inside a name or value would split an entry wrongly on
            ' the next load. Convert.ToString turns an empty cell into "" so the check does not
            ' fail on Nothing.
            If (Convert.ToString(grid.Cells(0).Value) & Convert.ToString(grid.Cells(1).Value)).IndexOfAny({";"c, ControlChars.Tab}) >= 0 Then
                MessageBox.Show("Field names and values must not contain a tab or a semicolon!", "PDF Fill form", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        Next

        ' A fresh four-element array (indices 0 to 3) replaces gData, and only the first three
        ' slots are filled.
        gData = New String(3) {}

        gData(0) = txtSourcefile.Text
        gData(1) = txtOutput.Text

        gData(2) = ""

        For Each grid In gridFields.Rows
            ' Each row is encoded exactly as Load decodes it, ending with ";", so the result
            ' always carries a trailing separator.
            gData(2) &= grid.Cells(0).Value & vbTab & grid.Cells(1).Value & ";"
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdBrowseSource_Click(sender As Object, e As EventArgs) Handles cmdBrowseSource.Click

        With OpenFileDialog1

            .Filter = "PDF files (*.pdf)|*.pdf"

            ' A path containing "%" is not split into directory and file name, and the dialog then
            ' opens with an empty file name.
            If txtSourcefile.Text <> "" And Not txtSourcefile.Text.Contains("%") Then

                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)

            Else

                .FileName = ""

            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                txtSourcefile.Text = .FileName

            End If


        End With

    End Sub

    Private Sub cmdBrowseOutput_Click(sender As Object, e As EventArgs) Handles cmdBrowseOutput.Click

        With SaveFileDialog1

            .Filter = "PDF files (*.pdf)|*.pdf"

            If txtOutput.Text <> "" And Not txtOutput.Text.Contains("%") Then

                .InitialDirectory = Path.GetDirectoryName(txtOutput.Text)
                .FileName = Path.GetFileName(txtOutput.Text)

            Else

                .FileName = ""

            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                txtOutput.Text = .FileName

            End If


        End With

    End Sub

    Private Sub picOutput_MouseDown(sender As Object, e As MouseEventArgs) Handles picOutput.MouseDown

        txtOutput.Focus()
        ' The shared context menu opens at the click point, given in the picture box's own
        ' coordinates.
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSource_MouseDown(sender As Object, e As MouseEventArgs) Handles picSource.MouseDown

        txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click

        Dim pdf As PDFTech.PDFDocument
        Dim i As Integer
        Dim error_msg As String
        Dim aField As String
        Dim wksheets() As String
        Dim row As DataGridViewRow
        Dim Filedlg As OpenFileDialog

        If MessageBox.Show("WARNING! This option will clear current configured fields. Continue?", "Import fields from PDF", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Return

        ' The same OpenFileDialog1 as the source browse button is used, but the file picked here
        ' does not change txtSourcefile.
        Filedlg = OpenFileDialog1
        With Filedlg

            .Filter = "PDF files (*.pdf)|*.pdf"

            If txtSourcefile.Text <> "" And Not txtSourcefile.Text.Contains("%") Then

                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)

            Else

                .FileName = ""

            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"  'product key
                pdf = New PDFTech.PDFDocument("1")

                ' The default page is removed before LoadPdf reads the chosen file.
                pdf.Pages.Delete(pdf.CurrentPage)
                pdf.LoadPdf(.FileName, "")
                error_msg = ""
                For i = 0 To pdf.AcroForm.Fields.Count - 1
                    ' Names are joined with a trailing tab, so fields A and B give "A<tab>B<tab>",
                    ' which the split below turns into "A", "B" and "", with the last element
                    ' skipped.
                    error_msg = error_msg & pdf.AcroForm.Fields(i).Name & vbTab

                Next

                pdf.Abort()

                ' An empty string means the form has no fields. In that case the grid is left
                ' untouched despite the earlier warning, because it is only cleared after fields
                ' are found.
                If error_msg = "" Then

                    MessageBox.Show("No fields found!", "PDF Fill form", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Else

                    gridFields.Rows.Clear()
                    wksheets = Split(error_msg, vbTab, -1, CompareMethod.Text)
                    For i = 0 To wksheets.Length - 1
                        aField = wksheets(i)
                        If aField = "" Then Continue For
                        row = New DataGridViewRow
                        row.CreateCells(gridFields)
                        row.Cells(0).Value = aField
                        row.Cells(1).Value = ""
                        gridFields.Rows.Add(row)
                    Next

                End If

            End If


        End With

    End Sub

    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click

        ' Unlike Import, this empties the grid without asking for confirmation.
        gridFields.Rows.Clear()

    End Sub
End Class
