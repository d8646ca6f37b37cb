' A dialog for editing one stored-procedure call: a database handle, the procedure name and a grid
' of parameters. On load it fills the handle list from gDatabasePresets and each variable combo
' from gVariables and gVariablesShared. It then restores the handle, name and serialized
' parameters from garrData elements 0 to 2. OK checks that the handle and name are filled in,
' writes everything into gData as one delimited string and sets DialogResult to OK. The load
' parser and the OK writer share the "}|{" row separator and the "]:[" field separator, so a
' change to either must be made in both.
Partial Public Class frmCommandRunStoredProcedure
    ''' <summary>
    ''' Replaced on load by the menu that ContextPopupMenu returns, and shown by both picture-box
    ''' mouse-down handlers.
    ''' </summary>
    Private myPopup As New ContextMenuStrip

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmCommandRunStoredProcedure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim arrVal() As String
        Dim myValue As String
        Dim i As Int32
        Dim itemCombo As DataGridViewComboBoxCell
        Dim itemText As DataGridViewTextBoxCell
        Dim itemTextB As DataGridViewTextBoxCell
        Dim itemTextC As DataGridViewTextBoxCell
        Dim itemComboB As DataGridViewComboBoxCell
        Dim itemVariable As DataGridViewComboBoxCell
        Dim ColInfo As DataGridViewComboBoxCell
        Dim arrRow() As String
        Dim myRow As DataGridViewRow
        Dim myDatabases, myVariables, myVariablesShared As Object

        With Me
            .cmbHandle.Items.Clear()
            For Each myDatabases In gDatabasePresets
                .cmbHandle.Items.Add(myDatabases.dbName)
            Next

            ' Only the row at index 0, which exists before any parsed rows are appended, gets
            ' variable names here; parsed rows get their own items below, and rows the user adds
            ' get them in gridParameters_UserAddedRow.
            ColInfo = .gridParameters.Rows(0).Cells("colVariable")
            If Not gVariables Is Nothing Then
                For Each myVariables In gVariables
                    ColInfo.Items.Add("<" & myVariables.varName & ">")
                Next
            End If

            If Not gVariablesShared Is Nothing Then
                For Each myVariablesShared In gVariablesShared
                    ColInfo.Items.Add("<" & myVariablesShared.varName & ">")
                Next
            End If

            ' An empty stored handle leaves the combo text as it was.
            If garrData(0) <> "" Then .cmbHandle.Text = garrData(0)
            .txtName.Text = garrData(1)

            'fill parameters
            If garrData(2) <> "" Then
                ' With limit -1 every piece is returned, so the trailing "}|{" that cmdOk writes
                ' yields a final empty element, which the check below skips; for example
                ' "p1]:[Int]:[4]:[]:[Input]:[<v>}|{" gives one row and one empty string.
                arrVal = Split(garrData(2), "}|{", -1, CompareMethod.Text)
                For i = 0 To arrVal.Length - 1
                    myValue = arrVal(i)
                    If myValue <> "" Then
                        myRow = New DataGridViewRow
                        ' Each row must hold at least six fields, because indexes 0 to 5 are read
                        ' below.
                        arrRow = Split(myValue, "]:[", -1, CompareMethod.Text)
                        itemText = New DataGridViewTextBoxCell
                        itemCombo = New DataGridViewComboBoxCell
                        itemTextB = New DataGridViewTextBoxCell
                        itemTextC = New DataGridViewTextBoxCell
                        itemComboB = New DataGridViewComboBoxCell
                        itemVariable = New DataGridViewComboBoxCell

                        itemText.Value = arrRow(0)

                        itemCombo.Items.Add("Char")
                        itemCombo.Items.Add("Date")
                        itemCombo.Items.Add("Decimal")
                        itemCombo.Items.Add("Double")
                        itemCombo.Items.Add("Int")
                        itemCombo.Items.Add("Numeric")
                        itemCombo.Items.Add("VarChar")
                        ' A stored type that is not in the list leaves the cell empty, so an
                        ' unknown value is never assigned to the combo cell.
                        If itemCombo.Items.Contains(arrRow(1)) Then itemCombo.Value = arrRow(1)

                        itemTextB.Value = arrRow(2)
                        itemTextC.Value = arrRow(3)

                        itemComboB.Items.Add("Input")
                        itemComboB.Items.Add("Output")
                        If itemComboB.Items.Contains(arrRow(4)) Then itemComboB.Value = arrRow(4)

                        If Not gVariables Is Nothing Then
                            For Each myVariables In gVariables
                                itemVariable.Items.Add("<" & myVariables.varName & ">")
                            Next
                        End If
                        If Not gVariablesShared Is Nothing Then
                            For Each myVariablesShared In gVariablesShared
                                itemVariable.Items.Add("<" & myVariablesShared.varName & ">")
                            Next
                        End If

                        ' The stored variable is selected only if it is still among the current
                        ' variable names; otherwise the cell stays empty.
                        If itemVariable.Items.Contains(arrRow(5)) Then itemVariable.Value = arrRow(5)

                        ' Cells are added in grid column order: name, type, two text fields,
                        ' direction, variable. cmdOk reads them back by the same indexes 0 to 5.
                        myRow.Cells.Add(itemText)
                        myRow.Cells.Add(itemCombo)
                        myRow.Cells.Add(itemTextB)
                        myRow.Cells.Add(itemTextC)
                        myRow.Cells.Add(itemComboB)
                        myRow.Cells.Add(itemVariable)
                        .gridParameters.Rows.Add(myRow)

                    End If
                Next
            End If
            myPopup = ContextPopupMenu()
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        On Error GoTo ErrorHandler

        If cmbHandle.Text = "" Then
            ErrorProvider1.SetError(cmbHandle, "Handle not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbHandle, "")
        End If

        If txtName.Text = "" Then
            ErrorProvider1.SetError(txtName, "Stored Procedure Name not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtName, "")
        End If

        ' Builds handle]|[name]|[ and then one "}|{"-terminated row per parameter; for example
        ' handle db1, procedure sp and one parameter give
        ' "db1]|[sp]|[p1]:[Int]:[4]:[]:[Input]:[<v>}|{".
        gData = cmbHandle.Text & "]|["
        gData &= txtName.Text & "]|["

        For Each row As DataGridViewRow In gridParameters.Rows
            ' Rows with an empty first cell are skipped. Cells 3 and 5 may be empty, but an empty
            ' cell 1, 2 or 4 makes ToString fail, so control jumps to ErrorHandler and
            ' DialogResult stays unset.
            If Not row.Cells(0).Value Is Nothing Then
                gData &= row.Cells(0).Value.ToString & "]:["
                gData &= row.Cells(1).Value.ToString & "]:["
                gData &= row.Cells(2).Value.ToString & "]:["
                If Not row.Cells(3).Value Is Nothing Then gData &= row.Cells(3).Value.ToString
                gData &= "]:[" & row.Cells(4).Value.ToString & "]:["
                If Not row.Cells(5).Value Is Nothing Then gData &= row.Cells(5).Value.ToString
                gData &= "}|{"
            End If
        Next

        ' Setting DialogResult closes the dialog when it was opened with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Reports grid data errors in a message box in place of the grid's default error dialog.
    ''' </summary>
    Private Sub gridParameters_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles gridParameters.DataError
        MessageBox.Show(e.Exception.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub picHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDown
        cmbHandle.Focus()
        ' Clears any highlighted text in the combo before the menu opens.
        cmbHandle.SelectionLength = 0
        ' The menu opens at the click point relative to the clicked picture box.
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picName.MouseDown
        txtName.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Rows the user adds need the same variable list as the rows built on load, or their variable
    ''' combo would have no items to choose from.
    ''' </summary>
    Private Sub gridParameters_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles gridParameters.UserAddedRow
        Dim ColInfo As DataGridViewComboBoxCell
        Dim myVariables, myVariablesShared As Object

        ColInfo = e.Row.Cells("colVariable")
        If Not gVariables Is Nothing Then
            For Each myVariables In gVariables
                ColInfo.Items.Add("<" & myVariables.varName & ">")
            Next
        End If
        If Not gVariablesShared Is Nothing Then
            For Each myVariablesShared In gVariablesShared
                ColInfo.Items.Add("<" & myVariablesShared.varName & ">")
            Next
        End If
    End Sub

End Class
