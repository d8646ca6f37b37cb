' Collects two source PDF paths, an output PDF path and a page range in a dialog, exchanging them
' with the caller through the shared gData array. Load copies gData into the text boxes. OK
' validates the boxes, writes them back to gData and closes with OK. Browse buttons seed the file
' dialogs from the current text. Clicking each picture box focuses its text box and opens the
' shared gCMmain menu.
Imports ComponentFactory.Krypton.Toolkit
Public Class frmCommandPDFCompareFiles

    Private Sub frmCommandPDFComparePDFfiles_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' gData must hold at least five entries before Load runs; indices 0 to 4 map to source
            ' 1, source 2, output, from page and to page.
            .txtSourcefile1.Text = gData(0)
            .txtSourcefile2.Text = gData(1)
            .txtOutput.Text = gData(2)
            ' The page boxes are only overwritten when a value was passed, so an empty entry keeps
            ' whatever text the box already has.
            If gData(3) <> "" Then .txtFromPage.Text = gData(3)
            If gData(4) <> "" Then .txtToPage.Text = gData(4)

        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Checks run in field order and stop at the first empty box, so only one error icon
        ' appears at a time; each passed check clears that box's earlier error.
        If txtSourcefile1.Text = "" Then ErrorProvider1.SetError(txtSourcefile1, "Please select the source file!") : Exit Sub
        ErrorProvider1.SetError(txtSourcefile1, "")
        If txtSourcefile2.Text = "" Then ErrorProvider1.SetError(txtSourcefile2, "Please select the file which you want to compare with your source file!") : Exit Sub
        ErrorProvider1.SetError(txtSourcefile2, "")
        If txtOutput.Text = "" Then ErrorProvider1.SetError(txtOutput, "Please select the output merged PDF file!") : Exit Sub
        ErrorProvider1.SetError(txtOutput, "")
        If txtFromPage.Text = "" Then ErrorProvider1.SetError(txtFromPage, "Please set the start page number.") : Exit Sub
        ErrorProvider1.SetError(txtFromPage, "")
        If txtToPage.Text = "" Then ErrorProvider1.SetError(txtToPage, "Please set the end page number.") : Exit Sub
        ErrorProvider1.SetError(txtToPage, "")
        ' ReDim without Preserve replaces gData with a fresh five-element array (indices 0 to 4),
        ' discarding its previous contents.
        ReDim gData(4)
        gData(0) = txtSourcefile1.Text
        gData(1) = txtSourcefile2.Text
        gData(2) = txtOutput.Text
        gData(3) = txtFromPage.Text
        gData(4) = txtToPage.Text
        ' Setting DialogResult on a modally shown form closes it and returns OK to the caller,
        ' which can then read gData.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource1.Click
        With OpenFileDialog1
            .Filter = cPDF
            ' The placeholder text is excluded so the dialog is only seeded from a real path; for
            ' example "C:\a\b.pdf" opens in "C:\a" with "b.pdf" preselected. Otherwise only
            ' FileName is cleared, and InitialDirectory keeps its last value.
            If txtSourcefile1.Text <> "" And Not txtSourcefile1.Text.Contains("Select file ...") Then .InitialDirectory = IO.Path.GetDirectoryName(Me.txtSourcefile1.Text) : .FileName = IO.Path.GetFileName(txtSourcefile1.Text) Else .FileName = ""
            If .ShowDialog = Windows.Forms.DialogResult.OK Then Me.txtSourcefile1.Text = .FileName
        End With
    End Sub

    ''' <summary>
    ''' This repeats the first browse logic on the same OpenFileDialog1, so an InitialDirectory set
    ''' from either field can carry over to the other.
    ''' </summary>
    Private Sub cmdBrowseSource2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource2.Click
        With OpenFileDialog1
            .Filter = cPDF
            If txtSourcefile2.Text <> "" And Not txtSourcefile2.Text.Contains("Select file ...") Then .InitialDirectory = IO.Path.GetDirectoryName(Me.txtSourcefile2.Text) : .FileName = IO.Path.GetFileName(txtSourcefile2.Text) Else .FileName = ""
            If .ShowDialog = Windows.Forms.DialogResult.OK Then Me.txtSourcefile2.Text = .FileName
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = cPDF
            If txtOutput.Text <> "" And Not txtOutput.Text.Contains("Select output PDF ...") Then .InitialDirectory = IO.Path.GetDirectoryName(Me.txtOutput.Text) : .FileName = IO.Path.GetFileName(txtOutput.Text) Else .FileName = ""
            ' Cancelling leaves the existing output path untouched.
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            txtOutput.Text = .FileName
        End With
    End Sub

    Private Sub picFromPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFromPage.MouseDown
        ' Focus moves to the matching text box before gCMmain opens at the click point relative to
        ' the clicked picture, so that box is the active control while the menu is shown.
        txtFromPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource1.MouseDown
        txtSourcefile1.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource2.MouseDown
        With txtSourcefile2
            .Focus()
            gCMmain.Show(sender, e.Location)
        End With
    End Sub

    Private Sub picToPage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToPage.MouseDown
        txtToPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
