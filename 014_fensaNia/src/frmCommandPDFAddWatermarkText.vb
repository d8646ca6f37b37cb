' Edits the settings of a PDF text-watermark command through the shared gData array. The load
' handler fills the controls from it, and the OK handler checks the inputs and writes them back
' before closing with OK. The slots hold, in order, the source file, output file, watermark text,
' diagonal flag, semi-transparent flag, color and font name. Browse buttons pick the PDF paths,
' and presses on the picture boxes focus the matching text box before showing gCMmain at the
' pointer.
Imports System.IO
Public Class frmCommandPDFAddWatermarkText

    Private Sub frmCommandPDFAddWatermarkText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' These defaults stay unless slots 5 and 6 below hold a non-empty value.
            .cmbColor.Text = "Black"
            .cmbFontName.Text = "Times-Roman"
            .txtSourcefile.Text = gData(0)
            .txtOutput.Text = gData(1)
            ' The stored text uses bare line feeds, but the multi-line text box needs CrLf, so "A"
            ' Lf "B" shows as two lines.
            .txtWatermarkText.Text = Replace(gData(2), ControlChars.Lf, ControlChars.CrLf)

            ' An empty slot keeps the designer state. Otherwise VB converts the string to Boolean,
            ' so the "1" and "0" written by cmdOk_Click become checked and unchecked.
            If gData(3) <> "" Then
                .chkDiagonally.Checked = gData(3)
            End If

            If gData(4) <> "" Then
                .chkSemiTransparent.Checked = gData(4)
            End If

            If gData(5) <> "" Then
                .cmbColor.Text = gData(5)
            End If

            If gData(6) <> "" Then
                .cmbFontName.Text = gData(6)
            End If
        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes the modal form without writing to gData.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click


        ' Checks run in order and stop at the first failure, so each click sets at most one new
        ' error icon, while each field that passes clears its earlier icon.
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "missing file name")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If

        If txtWatermarkText.Text = "" Then
            ErrorProvider1.SetError(txtWatermarkText, "missing text")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtWatermarkText, "")
        End If

        If txtOutput.Text = "" Then
            ErrorProvider1.SetError(txtOutput, "missing file name")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtOutput, "")
        End If

        If cmbFontName.Text = "" Then
            ErrorProvider1.SetError(cmbFontName, "missing font name")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFontName, "")
        End If


        ' Reallocates gData with seven slots, 0 to 6, dropping any extra entries the caller
        ' passed.
        ReDim gData(6)

        gData(0) = txtSourcefile.Text
        gData(1) = txtOutput.Text
        ' Converts back to bare line feeds, the reverse of the load step.
        gData(2) = Replace(txtWatermarkText.Text, ControlChars.CrLf, ControlChars.Lf)
        ' Flags are stored as the strings "1" or "0", which the load handler reads back.
        If chkDiagonally.Checked = True Then
            gData(3) = "1"
        Else
            gData(3) = "0"
        End If

        If chkSemiTransparent.Checked = True Then
            gData(4) = "1"
        Else
            gData(4) = "0"
        End If
        gData(5) = Me.cmbColor.Text
        gData(6) = Me.cmbFontName.Text

        ' Reached only when all four required fields are non-empty, and closes the form with OK.
        Me.DialogResult = DialogResult.OK


    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        Me.txtOutput.Focus()
        ' Focus moves to the text box beside this picture before gCMmain opens at the press point.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        Me.txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picWatermarkText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWatermarkText.MouseDown
        txtWatermarkText.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click


        With OpenFileDialog1
            .Filter = "PDF-Files|*.pdf"

            ' A non-empty path without "folder.pdf" sets the dialog's starting folder and file
            ' name; otherwise the name is blanked.
            If Me.txtSourcefile.Text <> "" And Not Me.txtSourcefile.Text.Contains("folder.pdf") Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtSourcefile.Text)
                .FileName = Path.GetFileName(Me.txtSourcefile.Text)
            Else
                .FileName = ""
            End If


            If .ShowDialog() = DialogResult.OK Then


                ' Takes the full path the user chose; cancelling the dialog leaves the text box
                ' unchanged.
                Me.txtSourcefile.Text = .FileName
            End If


        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

        With SaveFileDialog1
            .Filter = "PDF-Files|*.pdf"

            ' Uses the same rule as the source browser to set the save dialog's starting folder
            ' and name.
            If Me.txtOutput.Text <> "" And Not Me.txtOutput.Text.Contains("folder.pdf") Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtOutput.Text)

                .FileName = Path.GetFileName(Me.txtOutput.Text)
            Else
                .FileName = ""
            End If


            If .ShowDialog() = DialogResult.OK Then

                Me.txtOutput.Text = .FileName
            End If

        End With
    End Sub
End Class
