' Shows a settings dialog for scripting SQL objects, covering a connection, a table, a view and a
' stored procedure. On load, it fills the three variable combo boxes from gVariables and
' gVariablesShared. It then restores each control from a fixed slot in the string array gData. On
' OK, the array is rebuilt with 19 slots in the same order, and the dialog returns its result, so
' the caller reads gData only after OK.
Imports ActiproSoftware.SyntaxEditor

Partial Public Class frmCommandScriptObject
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Expects gData to hold at least 19 entries in the layout written by cmdOk_Click. The variable
    ''' lists must be filled first, because each saved variable choice is only restored if a
    ''' matching item exists.
    ''' </summary>
    Private Sub frmCommandScriptObject_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        cmbVarTable.Items.Clear()
        cmbVarView.Items.Clear()
        cmbVarStoredProcedure.Items.Clear()

        If gVariables Is Nothing = False Then

            For Each vItem As clsVariable In gVariables
                ' Names are wrapped in brackets, the same form that OK saves, so the later
                ' Contains checks can match saved values.
                cmbVarTable.Items.Add("[" & vItem.varName & "]")
                cmbVarView.Items.Add("[" & vItem.varName & "]")
                cmbVarStoredProcedure.Items.Add("[" & vItem.varName & "]")
            Next

        End If

        If gVariablesShared Is Nothing = False Then
            For Each vItem As clsVariable In gVariablesShared
                cmbVarTable.Items.Add("[" & vItem.varName & "]")
                cmbVarView.Items.Add("[" & vItem.varName & "]")
                cmbVarStoredProcedure.Items.Add("[" & vItem.varName & "]")
            Next
        End If

        txtSQLexportServer.Text = gData(0)
        txtSQLexportDatabase.Text = gData(1)

        txtSQLexportUsername.Text = gData(2)
        txtSQLexportPassword.Text = gData(3)

        ' Empty slots are skipped because CBool cannot convert an empty string. Otherwise the slot
        ' holds "True" or "False", as OK writes it.
        If gData(4) <> "" Then
            chkSQLexportTrusted.Checked = CBool(gData(4))
        End If

        If gData(5) <> "" Then
            chkSQLexportPersist.Checked = CBool(gData(5))
        End If

        If gData(6) <> "" Then
            chkEnableTable.Checked = CBool(gData(6))
        End If

        SetComboBoxText(cmbTable, gData(7))

        If gData(8) <> "" Then
            ' A saved "[x]" whose variable no longer exists is ignored, leaving the combo box on
            ' its default text.
            If cmbVarTable.Items.Contains(gData(8)) Then
                cmbVarTable.Text = gData(8)
            End If

        End If

        If gData(9) <> "" Then
            chkIfNotExistTable.Checked = CBool(gData(9))
        End If
        If gData(10) <> "" Then
            chkIncludeTable.Checked = CBool(gData(10))
        End If

        If gData(11) <> "" Then
            chkEnableView.Checked = CBool(gData(11))
        End If

        ' The view name is assigned directly, unlike the table name, which goes through
        ' SetComboBoxText.
        cmbView.Text = gData(12)

        If gData(13) <> "" AndAlso cmbVarView.Items.Contains(gData(13)) Then
            cmbVarView.Text = gData(13)
        End If

        If gData(14) <> "" Then
            chkIfNotExistView.Checked = CBool(gData(14))
        End If

        If gData(15) <> "" Then
            chkIncludeView.Checked = CBool(gData(15))
        End If

        If gData(16) <> "" Then
            chkEnableStoredProcedure.Checked = CBool(gData(16))
        End If

        cmbSPlist.Text = gData(17)

        If gData(18) <> "" Then
            If cmbVarStoredProcedure.Items.Contains(gData(18)) Then
                cmbVarStoredProcedure.Text = gData(18)
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click

        ' Cancel leaves gData exactly as it was loaded.
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click

        ' ReDim discards the old contents and creates slots 0 to 18, the indices that Load reads.
        ReDim gData(18)
        '-------------------------
        'connection
        gData(0) = txtSQLexportServer.Text
        gData(1) = txtSQLexportDatabase.Text
        gData(2) = txtSQLexportUsername.Text
        gData(3) = txtSQLexportPassword.Text & ""
        ' Check boxes are stored as the strings "True" or "False" so that CBool in Load can read
        ' them back.
        If chkSQLexportTrusted.Checked Then
            gData(4) = "True"
        Else
            gData(4) = "False"
        End If
        If chkSQLexportPersist.Checked Then
            gData(5) = "True"
        Else
            gData(5) = "False"
        End If
        '-------------------------
        'table
        If chkEnableTable.Checked Then
            gData(6) = "True"
        Else
            gData(6) = "False"
        End If
        gData(7) = cmbTable.Text
        ' The combo box text is saved as shown, brackets included, matching the items Load adds.
        gData(8) = cmbVarTable.Text
        If chkIfNotExistTable.Checked Then
            gData(9) = "True"
        Else
            gData(9) = "False"
        End If
        If chkIncludeTable.Checked Then
            gData(10) = "True"
        Else
            gData(10) = "False"
        End If
        '-------------------------
        'view
        If chkEnableView.Checked Then
            gData(11) = "True"
        Else
            gData(11) = "False"
        End If
        gData(12) = cmbView.Text
        gData(13) = cmbVarView.Text
        If chkIfNotExistView.Checked Then
            gData(14) = "True"
        Else
            gData(14) = "False"
        End If
        If chkIncludeView.Checked Then
            gData(15) = "True"
        Else
            gData(15) = "False"
        End If
        '-------------------------
        'stored procedure
        If chkEnableStoredProcedure.Checked Then
            gData(16) = "True"
        Else
            gData(16) = "False"
        End If

        gData(17) = cmbSPlist.Text
        gData(18) = cmbVarStoredProcedure.Text

        ' Setting DialogResult to OK closes a modally shown form and tells the caller that gData
        ' now holds the new values.
        Me.DialogResult = DialogResult.OK

    End Sub

End Class
