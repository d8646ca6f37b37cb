Partial Public Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Class clsCommand
        Private lCommand As String
        Private lData As String
        Private lIndex As Integer

        Friend Property Index() As Integer
            Get
                Return lIndex
            End Get
            Set(ByVal value As Integer)
                lIndex = value
            End Set
        End Property

        Friend Property Command() As String
            Get
                Return lCommand
            End Get
            Set(ByVal value As String)
                lCommand = value
            End Set
        End Property

        Friend Property Data() As String
            Get
                Return lData
            End Get
            Set(ByVal value As String)
                lData = value
            End Set
        End Property
    End Class
    Private Sub listCommands_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listCommands.DoubleClick
        If listCommands.SelectedItem Is Nothing Then
            Return
        End If
        activeCommand = lCommands.Item(listCommands.SelectedItem.Index + 1)
        Dim action As String = listCommands.SelectedItem.TagString
        Select Case action
            Case "CopyFile"
                SetupCopyFile()
            Case "MoveFile"
                SetupMoveFile()
            Case "PurgeFile"
                SetupPurgeFile()
        End Select
    End Sub

    Private Sub navCopy_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles navCopy.Leave
        AddCopyFile()
    End Sub
    Private Sub navMove_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles navMove.Leave
        AddMoveFile()
    End Sub

    Private Sub listCommands_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles listCommands.KeyDown
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Delete
                If listCommands.SelectedItem Is Nothing Then
                    Exit Sub
                End If
                lCommands.Remove(listCommands.SelectedItem.Index + 1)
                'Rebuild the listbox
                Dim i As Integer = 1
                listCommands.Items.Clear()
                For Each sCommand As clsCommand In lCommands
                    Dim iCommand As New LidorSystems.IntegralUI.Lists.ListBoxItem With {.Content = CreateContent(sCommand.Command, i.ToString), .TagString = sCommand.Command}
                    listCommands.Items.Add(iCommand)
                    i += 1
                Next
        End Select
    End Sub

    Private Sub optActionLater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optActionLater.CheckedChanged
        KryptonButton9.Enabled = False
    End Sub

    Private Sub optActionCopy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optActionCopy.CheckedChanged
        KryptonButton9.Enabled = True
    End Sub

    Private Sub optActionMove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optActionMove.CheckedChanged
        KryptonButton9.Enabled = True
    End Sub

    Private Sub SetDays(ByVal bChecked As Boolean)
        chkMonday.Checked = bChecked
        chkTuesday.Checked = bChecked
        chkWednesday.Checked = bChecked
        chkThursday.Checked = bChecked
        chkFriday.Checked = bChecked
        chkSaturday.Checked = bChecked
        chkSunday.Checked = bChecked
    End Sub

    Private Sub cmDaysSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDaysSelectAll.Click
        SetDays(True)
    End Sub

    Private Sub cmDaysUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDaysUnselectAll.Click
        SetDays(False)
    End Sub

    Private Sub lblCommandsInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCommandsInfo.LinkClicked
        bContinue = True
        navMain.SelectedPage = navActions
        For iPage As Integer = navMain.SelectedIndex + 1 To navMain.Pages.Count - 1
            navMain.Pages(iPage).Visible = False
        Next
        bContinue = False
    End Sub

    Private Sub SetHours(ByVal bChecked As Boolean)
        chk00.Checked = bChecked
        chk01.Checked = bChecked
        chk02.Checked = bChecked
        chk03.Checked = bChecked
        chk04.Checked = bChecked
        chk05.Checked = bChecked
        chk06.Checked = bChecked
        chk07.Checked = bChecked
        chk08.Checked = bChecked
        chk09.Checked = bChecked
        chk10.Checked = bChecked
        chk11.Checked = bChecked
        chk12.Checked = bChecked
        chk13.Checked = bChecked
        chk14.Checked = bChecked
        chk15.Checked = bChecked
        chk16.Checked = bChecked
        chk17.Checked = bChecked
        chk18.Checked = bChecked
        chk19.Checked = bChecked
        chk20.Checked = bChecked
        chk21.Checked = bChecked
        chk22.Checked = bChecked
        chk23.Checked = bChecked
    End Sub

    Private Sub cmRunHoursSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRunHoursSelectAll.Click
        SetHours(True)
    End Sub

    Private Sub cmRunHoursUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRunHoursUnselectAll.Click
        SetHours(False)
    End Sub

    Private Sub KryptonButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton23.Click
        'Cancel
        Me.Close()
    End Sub

    Private Sub KryptonButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton22.Click
        'Previous
        If txtSourcePurge.Text = "" Then
            ErrorProvider1.SetError(txtSourcePurge, "Source not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcePurge, "")
        End If
        bContinue = True
        navMain.SelectedPage = navActions
        For iPage As Integer = navMain.SelectedIndex + 1 To navMain.Pages.Count - 1
            navMain.Pages(iPage).Visible = False
        Next
        bContinue = False
    End Sub

    Private Sub KryptonButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton24.Click
        'Finish
        If txtSourcePurge.Text = "" Then
            ErrorProvider1.SetError(txtSourcePurge, "Source not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcePurge, "")
        End If
        bContinue = True
        navFinalize.Visible = True
        navMain.SelectedPage = navFinalize
        bContinue = False
    End Sub

    Private Sub KryptonButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton21.Click
        Dim sTemp As String = txtPurgeDays.Text + "]|["
        sTemp += txtSourcePurge.Text + "]|["
        If optPurgeFile.Checked Then
            sTemp += "FILE]|["
        Else
            sTemp += "DIR]|["
        End If
        If chkPurgeIncludeSubdir.Checked Then
            sTemp += "1]|["
        Else
            sTemp += "0]|["
        End If
        If chkPurgeIncludeHidden.Checked Then
            sTemp += "1]|["
        Else
            sTemp += "0]|["
        End If
        If chkPurgeEmpty.Checked Then
            sTemp += "1]|["
        Else
            sTemp += "0]|["
        End If
        sTemp += "]|[]|["

        sTemp = SetupPlugin("PurgeFile", sTemp)
        If sTemp = "" Then
            Exit Sub
        End If
        Dim sRes() As String = Split(sTemp, "]|[", -1, CompareMethod.Text)
        txtPurgeDays.Text = sRes(0)
        txtSourcePurge.Text = sRes(1)
        If sRes(2) = "DIR" Then
            optPurgeTree.Checked = True
        Else
            optPurgeFile.Checked = True
        End If
        chkPurgeIncludeSubdir.Checked = CBool(sRes(3))
        chkPurgeIncludeHidden.Checked = CBool(sRes(4))
        chkPurgeEmpty.Checked = CBool(sRes(5))
    End Sub

    Private Sub KryptonRadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonRadioButton5.CheckedChanged
        picSourcePurge.Enabled = True
        txtSourcePurge.Enabled = True
        cmdBrowsePurge.Enabled = True
    End Sub
    Private Sub KryptonRadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonRadioButton6.CheckedChanged
        picSourcePurge.Enabled = False
        txtSourcePurge.Enabled = False
        cmdBrowsePurge.Enabled = False
        txtSourcePurge.Text = "<ScanPathFileName>"
    End Sub

    Private Sub picSourcePurge_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSourcePurge.MouseDown
        txtSourcePurge.Focus()
        myPopup.Show(DirectCast(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picDays_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDays.MouseDown
        txtPurgeDays.Focus()
        myPopup.Show(DirectCast(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub optPurgeFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPurgeFile.CheckedChanged
        chkPurgeEmpty.Visible = False
        chkPurgeIncludeHidden.Visible = False
        chkPurgeIncludeSubdir.Visible = False
    End Sub

    Private Sub optPurgeTree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPurgeTree.CheckedChanged
        chkPurgeEmpty.Visible = True
        chkPurgeIncludeHidden.Visible = True
        chkPurgeIncludeSubdir.Visible = True
    End Sub

    Private Sub cmdBrowsePurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePurge.Click
        If optPurgeFile.Checked Then
            'Browse File
            With Me.OpenFileDialog1
                If txtSourcePurge.Text <> "" AndAlso Not txtSourcePurge.Text.Contains("<") Then
                    .FileName = txtSourcePurge.Text
                End If
                .Filter = "All files (*.*)|*.*"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    txtSourcePurge.Text = .FileName
                End If
            End With
        Else
            'Browse Folder
            With Me.FolderBrowserDialog1
                If txtSourcePurge.Text <> "" And Not txtSourcePurge.Text.Contains("<") Then
                    .SelectedPath = txtSourcePurge.Text
                End If
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    txtSourcePurge.Text = .SelectedPath
                End If
            End With
        End If

    End Sub

    Private Sub optActionPurge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optActionPurge.CheckedChanged
        KryptonButton9.Enabled = True
    End Sub

    Private Sub navPurge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles navPurge.Leave
        AddPurgeFile()
    End Sub

    Private Sub frmWizard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lCommands = New Collection
        activeCommand = Nothing

        If gWorkflows.Count >= 2 Then
            MessageBox.Show("You can only have a maximum of two workflows in the trialversion!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
        End If
    End Sub
End Class
