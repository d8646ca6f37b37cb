Option Strict Off
Option Explicit On

Imports ComponentFactory.Krypton

Public Class frmCommandReadEventLog

    Dim myPopup As New ContextMenuStrip

    Private Sub frmCommandReadEventLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        With Me
            .cmbLogName.Items.Add("Application")
            .cmbLogName.Items.Add("Security")
            .cmbLogName.Items.Add("System")

            ' Application is the default and is replaced by a saved log name when one exists.
            .cmbLogName.Text = "Application"

            .cmbHandle.Items.Clear()
            Dim d As Object
            ' The handle list is filled from the database presets by name. A saved handle that is
            ' not in the list is still shown as text.
            For Each d In modDatabaseObjects.gDatabasePresets
                .cmbHandle.Items.Add(d.dbName)
            Next

            ' Any value other than "REMOTE" selects the local machine.
            If garrData(0) = "REMOTE" Then
                .optRemoteMachine.Checked = True
            Else
                .optLocalMachine.Checked = True
            End If
            .txtRemoteMachine.Text = garrData(1)

            If garrData(2) <> "" Then cmbHandle.Text = garrData(2)

            If garrData(3) <> "" Then cmbLogName.Text = garrData(3)

            If garrData(4) <> "" Then
                ' With Option Strict Off, each "0"/"1" character becomes a Boolean through CInt. A
                ' non-digit character, or a field shorter than 5 characters (9 for the columns
                ' field), throws here.
                .chkTypeInformation.Checked = CInt(garrData(4).Substring(0, 1))
                .chkTypeWarning.Checked = CInt(garrData(4).Substring(1, 1))
                .chkTypeError.Checked = CInt(garrData(4).Substring(2, 1))
                .chkTypeAuditSuccess.Checked = CInt(garrData(4).Substring(3, 1))
                .chkTypeAuditFailure.Checked = CInt(garrData(4).Substring(4, 1))
            End If

            If garrData(5) <> "" Then
                .chkEnableFilterByDate.Checked = CInt(garrData(5))
            End If

            If garrData(6) <> "" Then
                .txtFilterFrom.Text = garrData(6)
            End If

            If garrData(7) <> "" Then
                .txtFilterTo.Text = garrData(7)
            End If

            If garrData(8) <> "" Then
                .chkToday.Checked = CInt(garrData(8))
            End If

            .txtCategory.Text = garrData(9)
            .txtSourceName.Text = garrData(10)
            If garrData(11) <> "" Then
                .chkSourceName.Checked = CInt(garrData(11).Substring(0, 1))
                .chkTimeGenerated.Checked = CInt(garrData(11).Substring(1, 1))
                .chkTimeWritten.Checked = CInt(garrData(11).Substring(2, 1))
                .chkEventID.Checked = CInt(garrData(11).Substring(3, 1))
                .chkComputerName.Checked = CInt(garrData(11).Substring(4, 1))
                .chkUserName.Checked = CInt(garrData(11).Substring(5, 1))
                .chkData.Checked = CInt(garrData(11).Substring(6, 1))
                .chkCategory.Checked = CInt(garrData(11).Substring(7, 1))
                .chkMessage.Checked = CInt(garrData(11).Substring(8, 1))
            End If

            ' This replaces the empty menu created with the field, so the icon popups show the
            ' real menu only after Load has run.
            myPopup = ContextPopupMenu()

        End With

    End Sub
    
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click


        ' The checks run in order and stop at the first failure. An earlier field's error marker
        ' is cleared only when that field passes.
        If cmbHandle.Text = "" Then
            ErrorProvider1.SetError(cmbHandle, "Output Handle not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbHandle, "")
        End If

        If Me.optRemoteMachine.Checked Then
            If txtRemoteMachine.Text = "" Then
                ErrorProvider1.SetError(txtRemoteMachine, "Remote Machine not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtRemoteMachine, "")
            End If
        End If

        If cmbLogName.Text = "" Then
            ErrorProvider1.SetError(cmbLogName, "Log Name not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbLogName, "")
        End If

        ' The saved string is the fields below joined by "]|[" in this order: machine mode, remote
        ' name, handle, log name, type flags, date-filter flag, from, to, today flag, category,
        ' source name, column flags. The last field has no trailing separator. Load reads garrData
        ' by these same indexes, so any change in order must be made in both places.
        If Me.optLocalMachine.Checked Then
            gData = "LOCAL]|["
        Else
            gData = "REMOTE]|["
        End If

        ' The remote name is upper-cased and saved even when Local Machine is chosen.
        gData &= txtRemoteMachine.Text.ToUpper() & "]|["
        gData &= Me.cmbHandle.Text & "]|["
        gData &= cmbLogName.Text & "]|["

        ' These five flags form one field of "1"/"0" characters in the order Information, Warning,
        ' Error, Audit Success, Audit Failure. For example, Information and Error only gives
        ' "10100".
        If chkTypeInformation.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTypeWarning.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTypeError.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTypeAuditSuccess.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTypeAuditFailure.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkEnableFilterByDate.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' The From and To text is saved unchecked and unparsed, even when the date filter is off
        ' or Today is ticked.
        gData &= Me.txtFilterFrom.Text & "]|["
        gData &= Me.txtFilterTo.Text & "]|["

        If chkToday.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        gData &= Me.txtCategory.Text & "]|["
        gData &= Me.txtSourceName.Text & "]|["

        ' The nine column flags must stay in the order Load reads them: Source Name, Time
        ' Generated, Time Written, Event ID, Machine Name, User Name, Data, Category, Message.
        ' This is not the order SetColumns uses.
        If chkSourceName.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTimeGenerated.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkTimeWritten.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkEventID.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkComputerName.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkUserName.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkData.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkCategory.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        If chkMessage.Checked Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        ' DialogResult is set only after gData is complete, so a failed check above leaves the
        ' dialog open and gData unchanged.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        
    End Sub

    Private Sub optLocalMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocalMachine.CheckedChanged
    
        picRemoteMachine.Enabled = False
        txtRemoteMachine.Enabled = False

    End Sub

    Private Sub optRemoteMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoteMachine.CheckedChanged
    
        picRemoteMachine.Enabled = True
        txtRemoteMachine.Enabled = True

    End Sub

    Private Sub chkEnableFilterByDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableFilterByDate.CheckedChanged

        navFilterByDate.Enabled = chkEnableFilterByDate.Checked

    End Sub

    Private Sub chkToday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToday.CheckedChanged
    
        ' Today disables the From/To boxes but leaves their text in place.
        picFilterFrom.Enabled = Not chkToday.Checked
        txtFilterFrom.Enabled = Not chkToday.Checked
        picFilterTo.Enabled = Not chkToday.Checked
        txtFilterTo.Enabled = Not chkToday.Checked

    End Sub


    Private Sub SetColumns(ByVal bOption As Boolean)

        With Me

            .chkSourceName.Checked = bOption
            .chkTimeGenerated.Checked = bOption
            .chkTimeWritten.Checked = bOption
            .chkCategory.Checked = bOption
            .chkMessage.Checked = bOption
            .chkComputerName.Checked = bOption
            .chkData.Checked = bOption
            .chkUserName.Checked = bOption
            .chkEventID.Checked = bOption

        End With

    End Sub

    Private Sub cmdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click

        SetColumns(True)

    End Sub

    Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click

        SetColumns(False)

    End Sub

    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click

        ' Clearing first leaves exactly the four columns that the designer checks by default.
        SetColumns(False)

        chkTimeGenerated.Checked = True
        chkSourceName.Checked = True
        chkMessage.Checked = True
        chkEventID.Checked = True

    End Sub

    Private Sub picHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDown

        ' Focus moves to the field beside the icon before the popup opens.
        Me.cmbHandle.Focus()
        Me.cmbHandle.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picLogName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLogName.MouseDown

        Me.cmbLogName.Focus()
        Me.cmbLogName.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picCategory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCategory.MouseDown

        Me.txtCategory.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picFilterFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilterFrom.MouseDown

        Me.txtFilterFrom.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picFilterTo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilterTo.MouseDown

        Me.txtFilterTo.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picRemoteMachine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRemoteMachine.MouseDown

        Me.txtRemoteMachine.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picSourceName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSourceName.MouseDown

        Me.txtSourceName.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub txtFilterFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilterFrom.GotFocus

        ' Selecting all lets typing replace the "dd-mmm-yyyy" placeholder text in one step.
        txtFilterFrom.SelectAll()

    End Sub

    Private Sub txtFilterTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilterTo.GotFocus

        txtFilterTo.SelectAll()

    End Sub
End Class
