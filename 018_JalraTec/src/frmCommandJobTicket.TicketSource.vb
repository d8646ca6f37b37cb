Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ' A ticket line reads "<INname = value>", the form GetTicketVariable looks for. ImportVarNames
    ' removes this pattern from each line, so only the variable name goes into the lists; a line of
    ' another form is listed as it is.
    Private Const varEnterVariable As String = "^.*<\s*IN|\s*=.*$"
    Private Const varJobticket_var_2 As String = varEnterVariable
    Private Const varJobticket_var_3 As String = varEnterVariable
    Private Const varJobticket_var_4 As String = varEnterVariable
    Private Const varJobticket_var_5 As String = varEnterVariable
    Private Const varIntern_jobTicket_1 As String = varEnterVariable
    Private Const varIntern_jobTicket_2 As String = varEnterVariable
    Private Const varIntern_jobTicket_3 As String = varEnterVariable
    Private Const varIntern_jobTicket_4 As String = varEnterVariable
    Private Const varIntern_jobTicket_5 As String = varEnterVariable
    Private Const varTrans_send_1 As String = varEnterVariable
    Private Const varTrans_send_2 As String = varEnterVariable
    Private Const varTrans_send_3 As String = varEnterVariable
    Private Const varTrans_send_4 As String = varEnterVariable
    Private Const varTrans_send_5 As String = varEnterVariable

    ' The database preset that holds the tickets as files. ImportVarNames opens it and then reads
    ' the handle gDatabase("File"), which is the name a preset is opened under.
    Private Const dataPresetSharepoint As String = "File"
    ' The Exists flag: the ticket is looked for under the path as given.
    Private Const cDBTypeSamePath As Integer = 0

    Private Sub cmdBrowseWEBfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowseWEBfile.Click
        With Me.OpenFileDialog
            If txtWEBfile.Text <> "" Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtWEBfile.Text)
                .FileName = System.IO.Path.GetFileName(txtWEBfile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWEBfile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseWEBroot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowseWEBroot.Click
        With Me.FolderBrowserDialog1
            .SelectedPath = txtWEBroot.Text
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtWEBroot.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tickets from the database: the list is filled with the ticket names, a ticket ID can be given
    ''' and there is no file to browse for. Load relies on the list being filled here.
    ''' </summary>
    Private Sub optDATABASE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDATABASE.CheckedChanged
        ' CheckedChanged also fires when the option is cleared.
        If Not optDATABASE.Checked Then Exit Sub
        cmdBrowseJobticket.Enabled = False
        lblTicketID.Enabled = True
        txtTicketID.Enabled = True
        picTicketID.Enabled = True
        LoadTickets()
    End Sub

    ''' <summary>
    ''' Tickets from a file: the ticket box takes a path, and the database's ticket names go.
    ''' </summary>
    Private Sub optFILE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optFILE.CheckedChanged
        If Not optFILE.Checked Then Exit Sub
        cmdBrowseJobticket.Enabled = True
        lblTicketID.Enabled = False
        txtTicketID.Enabled = False
        picTicketID.Enabled = False
        txtJobTicket.Items.Clear()
        txtJobTicket.Text = ""
    End Sub

    ' Choosing another ticket from the list refills the variable lists from that ticket.
    Private Sub txtJobTicket_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtJobTicket.SelectedIndexChanged
        ImportVarNames()
    End Sub

    ''' <summary>
    ''' A pin puts the caret in the box beside it and opens the variable menu there, as
    ''' picReadVar1_MouseDown does, so the chosen variable is typed into that box.
    ''' </summary>
    Private Sub picVariable_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picJobticket.MouseDown, _
            picTicketID.MouseDown, picFeedback.MouseDown, picWEBfile.MouseDown, picWEBroot.MouseDown, _
            picWriteVar2.MouseDown, picWriteVar3.MouseDown, picWriteVar4.MouseDown, _
            picWriteValue2.MouseDown, picWriteValue3.MouseDown, picWriteValue4.MouseDown, _
            picAddVar1.MouseDown, picAddVar2.MouseDown, picAddVar3.MouseDown, picAddVar4.MouseDown, _
            picAddValue1.MouseDown, picAddValue2.MouseDown, picAddValue3.MouseDown, picAddValue5.MouseDown, _
            picRemoveVar1.MouseDown, picRemoveVar3.MouseDown, picRemoveVar4.MouseDown, picRemoveVar5.MouseDown
        Dim box As Object = Nothing

        Select Case CType(sender, Control).Name
            Case "picJobticket" : box = txtJobTicket
            Case "picTicketID" : box = txtTicketID
            Case "picFeedback" : box = txtFeedback
            Case "picWEBfile" : box = txtWEBfile
            Case "picWEBroot" : box = txtWEBroot
            Case "picWriteVar2" : box = cmbWriteJobticketVar2
            Case "picWriteVar3" : box = cmbWriteJobticketVar3
            Case "picWriteVar4" : box = cmbWriteJobticketVar4
            Case "picWriteValue2" : box = txtWriteValue2
            Case "picWriteValue3" : box = txtWriteValue3
            Case "picWriteValue4" : box = txtWriteValue4
            Case "picAddVar1" : box = txtAddVar1
            Case "picAddVar2" : box = txtAddVar2
            Case "picAddVar3" : box = txtAddVar3
            Case "picAddVar4" : box = txtAddVar4
            Case "picAddValue1" : box = txtAddValue1
            Case "picAddValue2" : box = txtAddValue2
            Case "picAddValue3" : box = txtAddValue3
            Case "picAddValue5" : box = txtAddValue5
            Case "picRemoveVar1" : box = cmbRemoveVar1
            Case "picRemoveVar3" : box = cmbRemoveVar3
            Case "picRemoveVar4" : box = cmbRemoveVar4
            Case "picRemoveVar5" : box = cmbRemoveVar5
        End Select
        box.Focus()
        box.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

End Class
