Imports System.IO
Public Class frmCommandPDFSplitPages

    Private Sub frmCommandPDFSplitPages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' gData must already hold at least three elements here, or indexing throws. An empty
            ' destination means the source file itself is the target.
            .txtSourcefile.Text = gData(0)
            .txtOutput.Text = gData(1)
            'inizializza i controlli
            If gData(2) <> "" Then
                ' An empty value keeps the designer default of "2".
                .txtNumPages.Text = gData(2)
            End If
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes the modal form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        'validazione sorgente e destinazione
        If txtSourcefile.Text = "" Then
            ' Control returns without setting DialogResult, so the dialog stays open until the
            ' errors are corrected. The page count is checked only once a source is given.
            ErrorProvider1.SetError(txtSourcefile, "A source document filename is required")
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
            If txtNumPages.Text = "" Then
                ErrorProvider1.SetError(txtNumPages, "Value needed here")
            Else
                ErrorProvider1.SetError(txtNumPages, "")
                'valori accettabili
                ReDim gData(2)
                ' ReDim discards the previous contents. gData always goes back with exactly three
                ' entries: source, destination and page count. The page count is returned as typed
                ' text; only emptiness is tested.
                gData(0) = txtSourcefile.Text
                gData(1) = txtOutput.Text
                gData(2) = txtNumPages.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        'cerca il file sorgente
        With OpenFileDialog1
            .Filter = "Pdf Files (*.pdf)|*.pdf"
            ' Text containing {WatchFolder} is a placeholder, not a real path, so it is not used
            ' to seed the dialog.
            If (txtSourcefile.Text <> "") And (txtSourcefile.Text.Contains("{WatchFolder}") = False) Then
                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtSourcefile.Text = .FileName
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        'cerca il file di destinazione
        With SaveFileDialog1
            .Filter = "Pdf Files (*.pdf)|*.pdf"
            If (txtOutput.Text <> "") And (txtOutput.Text.Contains("{WatchFolder}") = False) Then
                .InitialDirectory = Path.GetDirectoryName(txtOutput.Text)
                .FileName = Path.GetFileName(txtOutput.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtOutput.Text = .FileName
        End With
    End Sub

    Private Sub picNumPages_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNumPages.MouseDown
        'trova il modulo corrente a cui far ritornare il focus, poi apre il menu contestuale dei macros
        txtNumPages.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        'trova il modulo corrente a cui far ritornare il focus, poi apre il menu contestuale dei macros
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        'trova il modulo corrente a cui far ritornare il focus, poi apre il menu contestuale dei macros
        txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
