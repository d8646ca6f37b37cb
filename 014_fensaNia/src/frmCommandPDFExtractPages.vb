''' <summary>
''' Collects a source PDF, an output PDF and a page number for a page-extraction command, and
''' exchanges them with the caller through the shared gData array. Load prefills the three text
''' boxes from gData(0) to gData(2), so gData must hold at least three entries before the form is
''' shown. OK validates the fields and, only when all three are filled, rewrites gData and returns
''' OK. Cancel leaves gData untouched, and the browse buttons change only the text boxes.
''' </summary>
Public Class frmCommandPDFExtractPages

    Private Sub frmCommandPDFExtractPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtSourcefile.Text = gData(0)
        Me.txtOutput.Text = gData(1)
        ' In VB, a Nothing entry compares equal to "", so an unset page slot leaves the box as it
        ' was.
        If gData(2) <> "" Then
            Me.txtPageNumber.Text = gData(2)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Output is checked only once the source is filled, and each field that passes clears its
        ' earlier error marker.
        If txtSourcefile.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtSourcefile, "Sorry, you have to choose a source file!")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(Me.txtSourcefile, "")

            If txtOutput.Text = "" Then
                Me.ErrorProvider1.SetError(txtOutput, "Choose a valid page file")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.txtOutput, "")
            End If
        End If

        ' Only emptiness is checked, so text such as 3 or abc is passed on unchanged.
        If Me.txtPageNumber.Text = "" Then
            ErrorProvider1.SetError(Me.txtPageNumber, "You have to indicate the page to extract")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtPageNumber, "")
        End If

        ' ReDim without Preserve replaces the array with four empty slots, indices 0 to 3. Only
        ' slots 0 to 2 are filled, and slot 3 stays Nothing.
        ReDim gData(3)
        ' return the following
        gData(0) = Me.txtSourcefile.Text
        gData(1) = Me.txtOutput.Text
        gData(2) = Me.txtPageNumber.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub picNumPages_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNumPages.MouseDown
        txtPageNumber.Focus()
        ' The text box is focused first, so it is the active control when the shared gCMmain menu
        ' opens at the click point.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        With OpenFileDialog1
            .Filter = "PDF files|*.pdf"
            ' A path containing * is not used to seed the dialog. For example, C:\docs\a.pdf opens
            ' in C:\docs with a.pdf selected.
            If txtSourcefile.Text <> "" And Me.txtSourcefile.Text.Contains("*") = False Then
                .InitialDirectory = IO.Path.GetDirectoryName(Me.txtSourcefile.Text)
                .FileName = IO.Path.GetFileName(Me.txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtSourcefile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = "PDF files|*.pdf"
            ' This follows the same seeding rule as the source dialog, and the box changes only
            ' when the user confirms.
            If Me.txtOutput.Text <> "" And Me.txtOutput.Text.Contains("*") = False Then
                .InitialDirectory = IO.Path.GetDirectoryName(Me.txtOutput.Text)
                .FileName = IO.Path.GetFileName(Me.txtOutput.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtOutput.Text = .FileName
            End If

        End With
    End Sub
End Class
