''' <summary>
''' Edits one registry step that is held in the shared array gData. On load, the form fills its
''' controls from gData; on OK, it rebuilds gData as an 11-element array using the same index
''' layout, so the load and OK handlers must agree on positions 0 through 10. The four action radio
''' buttons each swap which input panel is visible. The small picture boxes focus their field and
''' open gCMmain at the click point. The caller reads the outcome from DialogResult, and Cancel
''' leaves gData as it was.
''' </summary>
Public Class frmCommandRegEdit

    ''' <summary>
    ''' Restores the step from gData, reading indices 0 through 9 (and 10 when present), so gData must hold at least ten
    ''' elements when the form loads.
    ''' </summary>
    Private Sub frmCommandRegEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim w As frmCommandRegEdit = Me

        ' Clearing first keeps repeated loads from stacking duplicate entries.
        w.cmbReadVarname.Items.Clear()
        If Not gVariables Is Nothing Then
            For Each v As Object In gVariables
                ' Each variable is offered as a [var name="..."] token. Because v is typed Object,
                ' .name is resolved late at run time.
                w.cmbReadVarname.Items.Add("[var name=""" & v.name & """]")
            Next
        End If

        If Not gVariablesShared Is Nothing Then
            For Each v As Object In gVariablesShared
                w.cmbReadVarname.Items.Add("[var name=""" & v.name & """]")
            Next
        End If

        w.cmbWriteType.Text = "REG_NONE"

        ' An unrecognised type string leaves every type option unchecked.
        Select Case gData(0)
            Case "REG_SZ"
                w.opt1.Checked = True
            Case "REG_DWORD"
                w.opt2.Checked = True
            Case "REG_MULTI_SZ"
                w.opt3.Checked = True
            Case "REG_NONE"
                w.opt4.Checked = True
            Case "REG_EXPAND_SZ"
                w.opt5.Checked = True
        End Select

        If gData(1) <> "" Then w.txtKey.Text = gData(1)

        ' Empty or unknown actions fall back to read. Setting Checked raises the matching
        ' CheckedChanged handler when the value changes, and that handler picks the visible panel.
        Select Case gData(2)
            Case "KEY_READ"
                w.optRead.Checked = True
            Case "KEY_WRITE"
                w.optWrite.Checked = True
            Case "KEY_DELETE"
                w.optDelete.Checked = True
            Case "KEY_DELETESUBKEY"
                w.optDeleteSubkey.Checked = True
            Case Else
                w.optRead.Checked = True
        End Select

        w.txtReadKeyname.Text = gData(3)
        ' The saved variable is restored only if it still appears in the freshly built list. A
        ' name missing from the list is not copied into the combo.
        If Not (gData(4) = "") AndAlso w.cmbReadVarname.Items.Contains(gData(4)) Then
            w.cmbReadVarname.Text = gData(4)
        End If

        w.txtWriteName.Text = gData(5)
        w.cmbWriteType.Text = gData(6)
        w.txtWriteValue.Text = gData(7)

        w.txtDeleteKeyname.Text = gData(8)
        w.txtSubkeyName.Text = gData(9)
        ' Only the exact string "YES" checks the box. A ten-element gData leaves the checkbox as
        ' the designer set it.
        If gData.Length > 10 Then w.chkDeleteTree.Checked = (gData(10) = "YES")
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' An empty key stops OK here and flags the field. The next OK with a key clears the flag.
        If txtKey.Text = "" Then
            ErrorProvider1.SetError(txtKey, "Keyname Required")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtKey, "")
        End If

        ' ReDim without Preserve throws away the old contents and allocates indices 0 to 10. These
        ' are the eleven slots the load handler reads back.
        ReDim gData(10)

        ' If none of opt1 to opt5 is checked, gData(0) keeps the Nothing value left by the ReDim.
        If opt1.Checked Then
            gData(0) = "REG_SZ"

        ElseIf opt2.Checked Then
            gData(0) = "REG_DWORD"

        ElseIf opt3.Checked Then
            gData(0) = "REG_MULTI_SZ"

        ElseIf opt4.Checked Then
            gData(0) = "REG_NONE"

        ElseIf opt5.Checked Then
            gData(0) = "REG_EXPAND_SZ"
        End If

        gData(1) = txtKey.Text

        ' The final Else covers optDeleteSubkey, and also the case where no action button is
        ' checked.
        If optRead.Checked Then
            gData(2) = "KEY_READ"
        ElseIf optWrite.Checked Then
            gData(2) = "KEY_WRITE"
        ElseIf optDelete.Checked Then
            gData(2) = "KEY_DELETE"
        Else
            gData(2) = "KEY_DELETESUBKEY"
        End If

        ' Every panel's fields are saved whatever the action is. Switching actions later therefore
        ' still finds the other panels' values.
        gData(3) = txtReadKeyname.Text
        gData(4) = cmbReadVarname.Text
        gData(5) = txtWriteName.Text
        gData(6) = cmbWriteType.Text
        gData(7) = txtWriteValue.Text
        gData(8) = txtDeleteKeyname.Text

        gData(9) = txtSubkeyName.Text

        If chkDeleteTree.Checked Then
            gData(10) = "YES"
        Else
            gData(10) = "NO"
        End If

        ' Setting DialogResult on a form shown modally closes it and returns this value to the
        ' caller.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#Region "IFnotDELETE"
    ''' <summary>
    ''' Each of the four handlers sets all four panels explicitly. It runs on both check and
    ''' uncheck, so exactly one panel is shown after each handler.
    ''' </summary>
    Private Sub optRead_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optRead.CheckedChanged
        Me.panelREAD.Visible = True
        Me.panelWRITE.Visible = False

        Me.panelDELETE.Visible = False
        Me.panelDELETESUBKEY.Visible = False
    End Sub

    Private Sub optWrite_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optWrite.CheckedChanged
        Me.panelREAD.Visible = False
        Me.panelWRITE.Visible = True

        Me.panelDELETE.Visible = False
        Me.panelDELETESUBKEY.Visible = False
    End Sub

    Private Sub optDelete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDelete.CheckedChanged
        Me.panelREAD.Visible = False
        Me.panelWRITE.Visible = False

        Me.panelDELETE.Visible = True
        Me.panelDELETESUBKEY.Visible = False
    End Sub

    Private Sub optDeleteSubkey_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDeleteSubkey.CheckedChanged
        Me.panelREAD.Visible = False
        Me.panelWRITE.Visible = False
        Me.panelDELETE.Visible = False

        Me.panelDELETESUBKEY.Visible = True
    End Sub

#Region "CurrentKey"
    ''' <summary>
    ''' All the picture-box handlers follow one pattern. They move focus to the paired field first,
    ''' then show gCMmain at the mouse position relative to the picture box.
    ''' </summary>
    Private Sub picDeleteKeyname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDeleteKeyname.MouseDown
        Me.txtDeleteKeyname.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picKey_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picKey.MouseDown
        Me.txtKey.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picReadKeyname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReadKeyname.MouseDown
        Me.txtReadKeyname.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picSubkeyName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSubkeyName.MouseDown
        Me.txtSubkeyName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picWriteName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWriteName.MouseDown
        Me.txtWriteName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picWriteType_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWriteType.MouseDown
        cmbWriteType.Focus()
        ' Clearing the selection removes any text highlight the combo may get from Focus.
        cmbWriteType.SelectionLength = 0

        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picWriteValue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWriteValue.MouseDown
        Me.txtWriteValue.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region
#End Region

End Class
