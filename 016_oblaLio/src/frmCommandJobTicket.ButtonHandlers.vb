Imports System.IO

''' <summary>
''' The buttons and pictures of the job ticket dialog. Tickets are "Name:value" text files, read and
''' written through modJobTicket in its interactive mode (nothing is logged).
''' </summary>
Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Function FindControl(ByVal strName As String) As Object
        Return Me.Controls.Find(strName, True)(0)
    End Function

    Private Sub cmdBrowseJobticket_Click(sender As Object, e As EventArgs) Handles cmdBrowseJobticket.Click
        With Me.OpenFileDialog
            If txtJobticket.Text <> "" Then
                .InitialDirectory = Path.GetDirectoryName(txtJobticket.Text)
                .FileName = Path.GetFileName(txtJobticket.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtJobticket.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills every ticket-name list with the names in the ticket, keeping what each box shows.
    ''' Returns False, with an error on the ticket box, when the file is not there.
    ''' </summary>
    Private Function ImportVarNames() As Boolean
        Dim lists() As String = {"cmbReadTicketVar1", "cmbReadJobticketVar2", "cmbReadJobticketVar3", "cmbReadJobticketVar4", "cmbReadJobticketVar5", _
            "cmbWriteJobticketVar1", "cmbWriteJobticketVar2", "cmbWriteJobticketVar3", "cmbWriteJobticketVar4", "cmbWriteJobticketVar5", _
            "cmbRemoveVar1", "cmbRemoveVar2", "cmbRemoveVar3", "cmbRemoveVar4", "cmbRemoveVar5", "cmbInteractiveVariable"}
        Dim names As New List(Of String)

        If Not File.Exists(txtJobticket.Text) Then
            Me.ErrorProvider1.SetError(txtJobticket, "Jobticket not found!")
            Return False
        End If
        Me.ErrorProvider1.SetError(txtJobticket, "")
        For Each strLine As String In File.ReadAllLines(txtJobticket.Text, System.Text.Encoding.Default)
            ' Only "Name:value" lines hold a variable.
            If strLine.IndexOf(":"c) > 0 AndAlso Not names.Contains(strLine.Split(":"c)(0)) Then names.Add(strLine.Split(":"c)(0))
        Next
        For Each strList As String In lists
            Dim cmb As Object = FindControl(strList)
            Dim strText As String = cmb.Text
            cmb.Items.Clear()
            For Each strName As String In names
                cmb.Items.Add(strName)
            Next
            ' A drop-down list keeps its choice only while the ticket still holds it.
            cmb.Text = strText
        Next
        Return True
    End Function

    Private Sub cmdImportJobticket_Click(sender As Object, e As EventArgs) Handles cmdImportJobticket.Click
        ImportVarNames()
    End Sub

    Private Sub cmdInteractiveSave_Click(sender As Object, e As EventArgs) Handles cmdInteractiveSave.Click
        If cmbInteractiveVariable.Text = "" Then Exit Sub
        If MessageBox.Show("Are you sure you want to save the new value for the variable:" & vbCrLf & vbCrLf & cmbInteractiveVariable.Text & "?", "Save value", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        TicketWriteValue(txtJobticket.Text, cmbInteractiveVariable.Text, txtInteractiveValue.Text, True)
        ImportVarNames()
    End Sub

    Private Sub cmdInteractiveAdd_Click(sender As Object, e As EventArgs) Handles cmdInteractiveAdd.Click
        Dim sVariableName As String = InputBox("Please enter the new variable name:", "New Variable", "")

        ' Cancel and an empty entry both give "".
        If sVariableName = "" Then Exit Sub
        TicketAddValue(txtJobticket.Text, sVariableName, InputBox("Please enter the new variable value:", "New Value", ""), True)
        ImportVarNames()
        cmbInteractiveVariable.Text = sVariableName
    End Sub

    Private Sub cmdInteractiveRemove_Click(sender As Object, e As EventArgs) Handles cmdInteractiveRemove.Click
        If cmbInteractiveVariable.Text = "" Then Exit Sub
        If MessageBox.Show("Are you sure you want to delete the variable:" & vbCrLf & vbCrLf & cmbInteractiveVariable.Text & "?", "Removing variable from jobticket", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        TicketRemoveValue(txtJobticket.Text, cmbInteractiveVariable.Text, True)
        ImportVarNames()
        txtInteractiveValue.Text = ""
    End Sub

    ' The Clear buttons empty the entry of their own page; the page number ends the button's name.
    Private Sub cmdClearReadVar_Click(sender As Object, e As EventArgs) Handles cmdClearReadVar1.Click, cmdClearReadVar2.Click, cmdClearReadVar3.Click, cmdClearReadVar4.Click, cmdClearReadVar5.Click
        Dim i As String = Strings.Right(CType(sender, Control).Name, 1)
        FindControl(If(i = "1", "cmbReadTicketVar1", "cmbReadJobticketVar" & i)).Text = ""
        FindControl("cmbReadVar" & i).SelectedIndex = -1
    End Sub

    Private Sub cmdWriteClear_Click(sender As Object, e As EventArgs) Handles cmdWriteClear1.Click, cmdWriteClear2.Click, cmdWriteClear3.Click, cmdWriteClear4.Click, cmdWriteClear5.Click
        Dim i As String = Strings.Right(CType(sender, Control).Name, 1)
        FindControl("cmbWriteJobticketVar" & i).Text = ""
        FindControl("txtWriteValue" & i).Text = ""
    End Sub

    Private Sub cmdAddClear_Click(sender As Object, e As EventArgs) Handles cmdAddClear1.Click, cmdAddClear2.Click, cmdAddClear3.Click, cmdAddClear4.Click, cmdAddClear5.Click
        Dim i As String = Strings.Right(CType(sender, Control).Name, 1)
        FindControl("txtAddVar" & i).Text = ""
        FindControl("txtAddValue" & i).Text = ""
    End Sub

    Private Sub cmdRemoveClear_Click(sender As Object, e As EventArgs) Handles cmdRemoveClear1.Click, cmdRemoveClear2.Click, cmdRemoveClear3.Click, cmdRemoveClear4.Click, cmdRemoveClear5.Click
        FindControl("cmbRemoveVar" & Strings.Right(CType(sender, Control).Name, 1)).Text = ""
    End Sub

    ''' <summary>
    ''' A pin puts the focus on the box beside it and opens the host's variable menu there, so the
    ''' chosen variable goes into that box.
    ''' </summary>
    Private Sub picVariable_MouseDown(sender As Object, e As MouseEventArgs) Handles picJobticket.MouseDown, _
            picReadVar1.MouseDown, picReadVar2.MouseDown, picReadVar3.MouseDown, picReadVar4.MouseDown, picReadVar5.MouseDown, _
            picWriteVar1.MouseDown, picWriteVar2.MouseDown, picWriteVar3.MouseDown, picWriteVar4.MouseDown, picWriteVar5.MouseDown, _
            picWriteValue1.MouseDown, picWriteValue2.MouseDown, picWriteValue3.MouseDown, picWriteValue4.MouseDown, picWriteValue5.MouseDown, _
            picAddVar1.MouseDown, picAddVar2.MouseDown, picAddVar3.MouseDown, picAddVar4.MouseDown, picAddVar5.MouseDown, _
            picAddValue1.MouseDown, picAddValue2.MouseDown, picAddValue3.MouseDown, picAddValue4.MouseDown, picAddValue5.MouseDown, _
            picRemoveVar1.MouseDown, picRemoveVar2.MouseDown, picRemoveVar3.MouseDown, picRemoveVar4.MouseDown, picRemoveVar5.MouseDown
        Dim strName As String = CType(sender, Control).Name.Substring(3)
        Dim box As Object

        Select Case strName.TrimEnd("12345".ToCharArray)
            Case "Jobticket", "WriteValue", "AddVar", "AddValue"
                box = FindControl("txt" & strName)
            Case "ReadVar"
                box = FindControl(If(strName = "ReadVar1", "cmbReadTicketVar1", "cmbReadJobticketVar" & Strings.Right(strName, 1)))
            Case "WriteVar"
                box = FindControl("cmbWriteJobticketVar" & Strings.Right(strName, 1))
            Case Else
                box = FindControl("cmb" & strName)
        End Select
        box.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
