Imports System.IO

''' <summary>
''' Formular TFTP download
''' </summary>
''' <remarks>
''' </remarks>
Public Class frmCommandTFTPdownload

    ''' <summary>
    ''' Inicializuje formular
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Zobrazi formular a nastavi data
    ''' </remarks>
    Private Sub frmCommandTFTPdownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        With Me
            ' gData must hold at least four items here (server, timeout, remote file, local file),
            ' or indexing fails.
            .txtTFTPserver.Text = gData(0)
            ' Only a non-empty stored timeout replaces the designer default of "30", so a new
            ' command starts with 30 seconds.
            If Not gData(1) = "" Then
                .txtTimeout.Text = gData(1)
            End If
            .txtRemoteFile.Text = gData(2)
            .txtLocalFile.Text = gData(3)
        End With

    End Sub

    ''' <summary>
    ''' Zavrit bez ulozeni
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' potvrzuje vstup a uklada
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' vstup kontroluje prostrednictvim provideru
    ''' </remarks>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        ' kontroly udaju
        If String.Equals(txtTFTPserver.Text, "") Then
            ' Checks stop at the first empty field. Fields further down keep whatever error mark
            ' they had until a later OK reaches them.
            ErrorProvider1.SetError(txtTFTPserver, "chyba v názvu TFTP serveru")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtTFTPserver, "")
        End If

        If String.Equals(txtTimeout.Text, "") Then
            ErrorProvider1.SetError(txtTimeout, "chyba v hodnotě timeoutu")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtTimeout, "")
        End If

        If String.Equals(txtRemoteFile.Text, "") Then
            ErrorProvider1.SetError(txtRemoteFile, "chyba v názvu vzdáleného souboru")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtRemoteFile, "")
        End If

        If String.Equals(txtLocalFile.Text, "") Then
            ErrorProvider1.SetError(txtLocalFile, "chyba v názvu lokálního souboru")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtLocalFile, "")
        End If

        'ulozeni vstupu
        ReDim gData(3)
        ' gData is rebuilt only after all four checks pass, so Cancel or a failed check leaves the
        ' values passed in unchanged.
        gData(0) = txtTFTPserver.Text
        gData(1) = txtTimeout.Text
        gData(2) = txtRemoteFile.Text
        gData(3) = txtLocalFile.Text

        ' Setting DialogResult closes a form shown with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Nastaveni dialogu pro name souboru
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' dialog pro download nastavuje jednoduseji - pro upload slozitejci
    ''' </remarks>
    Private Sub cmdBrowseLocalFile_Click(sender As Object, e As EventArgs) Handles cmdBrowseLocalFile.Click

        With SaveFileDialog1
            .Filter = "Všechny soubory (*.*)|*.*"

            'inicializace z textoveho pole
            If Not (String.Equals(txtLocalFile.Text, "")) And Not (txtLocalFile.Text.Contains(vbCrLf)) Then
                'nastavi adresar a soubor
                .InitialDirectory = Path.GetDirectoryName(txtLocalFile.Text)
                ' The If above skips text containing CR LF, because GetDirectoryName rejects such
                ' path characters. A bare file name gives an empty directory.
                .FileName = Path.GetFileName(txtLocalFile.Text)
            Else
                'jinak vyprazdni nazev souboru
                .FileName = ""
            End If

            'nastaveni a navrat vysledku
            If .ShowDialog() = DialogResult.OK Then
                ' FileName holds the full path the user chose.
                txtLocalFile.Text = .FileName
            End If
        End With

    End Sub


    Private Sub picLocalFile_MouseDown(sender As Object, e As MouseEventArgs) Handles picLocalFile.MouseDown
        txtLocalFile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picRemoteFile_MouseDown(sender As Object, e As MouseEventArgs) Handles picRemoteFile.MouseDown
        txtRemoteFile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTFTPserver_MouseDown(sender As Object, e As MouseEventArgs) Handles picTFTPserver.MouseDown
        txtTFTPserver.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(sender As Object, e As MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
