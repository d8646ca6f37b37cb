' Fills the form's DSN list from the ODBC data sources that the driver manager reports, and fills
' its output-configuration list from records exposed by xmlInternal. The user can then pick, copy,
' rename or delete a configuration. Picking an entry parses its text into xmlDatabaseID and
' xmlDatabaseDESC, which the copy, rename and delete handlers check before they act. After a
' change, LoadIDlist rebuilds the list and resets both fields. The configuration combo box is
' unlocked only after the user confirms the switch prompt, and picking an item locks it again.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports esmiSECghiXXOHjvrI

Partial Public Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Releases the environment handle that SQLAllocEnv returned; LoadDSN calls it once, after the
    ''' enumeration loop ends.
    ''' </summary>
    Private Declare Function SQLFreeEnv Lib "odbc32.dll" (ByVal henv As IntPtr) As Int16

    ''' <summary>
    ''' Clears cmbDSN first so repeated calls don't duplicate entries, then adds each non-blank data
    ''' source name that ODBC returns.
    ''' </summary>
    Private Sub LoadDSN()

        Dim pcbDSN As Int16
        Dim szDSN As String
        Dim pcbDescription As Int16
        Dim szDescription As String
        Dim ReturnCode As Int16
        Dim henv As IntPtr
        Const SQL_SUCCESS As Integer = 0

        ' Fill DSN
        cmbDSN.Items.Clear()

        ' -1 is the ODBC SQL_ERROR code. Without an environment handle there is nothing to
        ' enumerate, so the list stays empty and no handle needs freeing.
        If SQLAllocEnv(henv) = -1 Then
            Exit Sub
        End If

        ' The test comes after the body, so the result of the call that ends the list still goes
        ' through the trim and the blank check.
        Do
            ' Create String buffer to store DSN
            szDSN = Space(1024)

            ' Create String Buffer to store descriptive name
            szDescription = Space(1024)

            ' With SQL_FETCH_NEXT, each call returns the source after the previous one and writes
            ' the real name and description lengths into pcbDSN and pcbDescription.
            ReturnCode = SQLDataSources(henv, SQL_FETCH_NEXT, szDSN, 1024, pcbDSN, szDescription, 1024, pcbDescription)

            ' Shorten Strings to returned length
            szDSN = szDSN.Substring(0, pcbDSN)
            szDescription = szDescription.Substring(0, pcbDescription)

            ' A zero length gives an empty string, and Space(0) is also empty, so a fetch that
            ' returned no name is skipped rather than added as a blank item.
            If szDSN <> Space(pcbDSN) Then
                cmbDSN.Items.Add(szDSN)
            End If

        Loop Until ReturnCode <> SQL_SUCCESS

        SQLFreeEnv(henv)

    End Sub

    ''' <summary>
    ''' Resets the current ID to 0 and the description to empty before refilling, so callers that
    ''' need the selection back must save it first, as GetNewDescription does.
    ''' </summary>
    Friend Sub LoadIDlist()

        Try

            cmbOutputConfiguration.Items.Clear()

            xmlDatabaseID = 0
            xmlDatabaseDESC = ""

            ' Each xmlInternal member is resolved by name at run time through CallByName, and its
            ' result is coerced with CBool; the list is filled only when all three checks pass.
            If CBool(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31426), CallType.Get)) Then
                If CBool(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31442), CallType.Get, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31456))) Then
                    If CBool(CallByName(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31540), CallType.Get), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31552), CallType.Get)) Then
                        Do While CBool(CallByName(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31686), CallType.Get), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31698), CallType.Get))
                            ' Rows whose tested field is DBNull are left out. Other rows become an
                            ' item built from two fields around a separator; the selection handler
                            ' later splits item text on ':' to get the ID and description back.
                            If Not IsDBNull(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31570), CallType.Get)(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31582))) Then
                                cmbOutputConfiguration.Items.Add(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31606), CallType.Get)(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31618)).ToString & eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31642) & CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31648), CallType.Get)(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31660)))
                            End If
                        Loop
                    End If
                Else
                    ' When the second check fails, text read from xmlInternal is shown with an
                    ' error icon and the list stays empty.
                    MessageBox.Show(CStr(CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31710), CallType.Get)), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31738), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
            End If

            Exit Sub

        Catch ex As Exception

            ' Any exception from the late-bound calls is reported by its message; items added
            ' before the failure stay in the list.
            MessageBox.Show(ex.Message, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31786))

        End Try

    End Sub

    Private Sub cmdBrowseOutputFile_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseOutputFile.Click
        Dim dg As SaveFileDialog

        dg = SaveFileDialog1
        dg.Filter = eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31810)

        ' Presets the dialog's folder and name from the typed path only when it is non-empty and
        ' passes the content check; otherwise the dialog opens with a blank name.
        If txtXMLOutputFile.Text <> "" And Not txtXMLOutputFile.Text.Contains(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31872)) Then
            dg.InitialDirectory = Path.GetDirectoryName(txtXMLOutputFile.Text)
            dg.FileName = Path.GetFileName(txtXMLOutputFile.Text)
        Else
            dg.FileName = ""
        End If

        ' The text box changes only when the user confirms with OK.
        If dg.ShowDialog = DialogResult.OK Then
            txtXMLOutputFile.Text = dg.FileName
        End If

        dg = Nothing

    End Sub

    Private Sub picODBCdatabase_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCdatabase.MouseDown

        ' Focusing the paired field first makes it the active control while gCMmain opens at the
        ' click point, relative to the clicked icon.
        txtODBCdatabase.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCdsn_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCdsn.MouseDown

        cmbDSN.Focus()
        ' Removes any text highlight that focusing the combo box may leave.
        cmbDSN.SelectionLength = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCpassword_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCpassword.MouseDown

        txtODBCpassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCusername_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCusername.MouseDown

        txtODBCusername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picXMLOutputFile_MouseDown(sender As Object, e As MouseEventArgs) Handles picXMLOutputFile.MouseDown

        txtXMLOutputFile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub cmdConfigSwitch_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfigSwitch.Click

        If MessageBox.Show(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31878), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(31996), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        ' Reached only after a Yes answer; otherwise the configuration list stays locked.
        cmbOutputConfiguration.Enabled = True
        cmbOutputConfiguration.Focus()
        Exit Sub

    End Sub

    Private Sub cmbOutputConfiguration_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOutputConfiguration.SelectedIndexChanged

        If cmbOutputConfiguration.SelectedItem IsNot Nothing Then
            ' Item text such as 3:Weekly gives ID 3 and description Weekly; CInt throws if the
            ' part before the first colon is not numeric.
            xmlDatabaseID = CInt(cmbOutputConfiguration.Text.Split(":"c)(0))
            xmlDatabaseDESC = cmbOutputConfiguration.Text.Split(":"c)(1)
        End If

        ' Locks the list again, so a further change needs confirmation through cmdConfigSwitch.
        cmbOutputConfiguration.Enabled = False

    End Sub

    Private Sub cmdConfigCopy_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfigCopy.Click

        ' Requires a positive ID, so nothing happens after LoadIDlist has reset it to 0 until an
        ' item is picked again.
        If xmlDatabaseID <= 0 Then Exit Sub
        If MessageBox.Show(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32040), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32184), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Copy2New()
        GetNewDescription()
        cmbOutputConfiguration.Enabled = False
        Exit Sub

    End Sub

    Private Sub cmdCondigRename_Click(sender As System.Object, e As System.EventArgs) Handles cmdCondigRename.Click

        If cmbOutputConfiguration.SelectedItem Is Nothing Then Exit Sub
        GetNewDescription()
        Exit Sub

    End Sub

    Private Sub GetNewDescription()

        Dim NewDescription As String
        Dim InvalidChars As String
        Dim i As Integer
        Dim j As Integer
        Dim ConfigID As Integer
        Dim ConfigDESC As String

EnterDescription:
        ' Offers the current description as the default; Cancel or an empty entry returns "",
        ' which leaves everything unchanged.
        NewDescription = InputBox(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32224), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32286), xmlDatabaseDESC, -1, -1)

        If NewDescription <> "" Then

            InvalidChars = eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32312)

            ' Compares each character of the entry with each invalid character. The first match
            ' shows that character and jumps back to the prompt, which repeats until the entry is
            ' clean or empty.
            For i = 1 To NewDescription.Length
                For j = 1 To Len(InvalidChars)
                    If NewDescription.Substring(i - 1, 1) = InvalidChars.Substring(j - 1, 1) Then
                        MessageBox.Show(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32372) & InvalidChars.Substring(j - 1, 1), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32466), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        GoTo EnterDescription
                    End If
                Next
            Next

            xmlDatabaseDESC = NewDescription
            ' Sends xmlInternal a late-bound method call whose argument is built from the new
            ' description and the current ID.
            CallByName(xmlInternal, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32504), CallType.Method, eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32518) & xmlDatabaseDESC & eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32584) & xmlDatabaseID.ToString)

            ' Keeps local copies because LoadIDlist clears xmlDatabaseID and xmlDatabaseDESC;
            ' writing the text afterwards puts the renamed entry back into the combo box.
            ConfigID = xmlDatabaseID
            ConfigDESC = xmlDatabaseDESC
            LoadIDlist()
            cmbOutputConfiguration.Text = ConfigID.ToString & eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32626) & ConfigDESC

        End If

    End Sub

    Private Sub cmdConfigDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdConfigDelete.Click

        If cmbOutputConfiguration.SelectedItem Is Nothing Then Exit Sub
        If xmlDatabaseID <= 0 Then Exit Sub
        If MessageBox.Show(eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32632), eNQ3Jf6G6vENo1KFlF.eacsfnmlb(32798), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        DeleteDatabaseID()
        ' Rebuilds the list after deletion. Selecting the first entry, if any, fires
        ' SelectedIndexChanged, which reloads the ID and description from that entry.
        LoadIDlist()
        If cmbOutputConfiguration.Items.Count > 0 Then
            cmbOutputConfiguration.SelectedIndex = 0
        End If

    End Sub

End Class
