' Edits the two merge parameters held in the shared gData array: gData(0) is the list of source
' files, one name per line, and gData(1) is the output path. On load the form fills its text boxes
' from gData. OK checks that both boxes are filled, writes the values back into gData and closes
' with DialogResult OK. Cancel leaves gData untouched. The browse buttons fill the boxes from file
' dialogs.
Imports System.IO
Public Class frmCommandPDFMergeFiles
    ''' <summary>
    ''' Folder of the last source file picked, kept only while this form instance lives, so the next
    ''' open dialog starts there.
    ''' </summary>
    Dim gLastDir As String

    Private Sub frmCommandPDFMergeFiles_Load(ByVal sender As System.Object, ByVal e As _
            System.EventArgs) Handles MyBase.Load
        With Me
            ' gData(0) separates names with LF; they are turned into CRLF line breaks for display
            ' in the text box.
            .txtSourcefile.Text = Replace(gData(0), Chr(10), vbCrLf)
            .txtOutput.Text = gData(1)
        End With
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Enter input file names. Multiple names have to be seperated by after each source file name")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If


        If txtOutput.Text = "" Then
            ErrorProvider1.SetError(txtOutput, "Specify output file name (to be create)")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtOutput, "")
        End If

        ' ReDim drops the old contents and leaves indices 0 and 1. For example, "a.pdf" CRLF
        ' "b.pdf" CRLF is stored as "a.pdf" LF "b.pdf" LF.
        ReDim gData(1)
        gData(0) = Replace(txtSourcefile.Text, vbCrLf, Chr(10))
        gData(1) = txtOutput.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdBrowseSource_Click(sender As Object, e As EventArgs) Handles cmdBrowseSource.Click
        With OpenFileDialog1
            .Filter = "Pdf files (*.pdf)|*.pdf|All files (*.*)|*.*"
            If gLastDir <> "" Then
                .InitialDirectory = gLastDir
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Each pick appends one name plus CRLF, so the list ends with a line break.
                Me.txtSourcefile.Text &= .FileName & vbCrLf
                gLastDir = Path.GetDirectoryName(.FileName)
            End If

        End With

    End Sub

    Private Sub cmdBrowseOutput_Click(sender As Object, e As EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = "Pdf files (*.pdf)|*.pdf|All files (*.*)|*.*"
            ' The dialog is prefilled only when the text contains a dot; And evaluates both
            ' conditions.
            If Me.txtOutput.Text <> "" And Me.txtOutput.Text.Contains(".") Then
                .InitialDirectory = Path.GetDirectoryName(txtOutput.Text)
                .FileName = Path.GetFileName(Me.txtOutput.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                Me.txtOutput.Text = .FileName
            End If
        End With

    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        'define focus
        Me.txtSourcefile.Focus()
        ' The shared context menu opens at the click point within the picture box.
        gCMmain.Show(sender, e.Location)
    End Sub


    Private Sub picOutput_MouseDown(sender As Object, e As MouseEventArgs) Handles picOutput.MouseDown

        'define focus
        Me.txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
