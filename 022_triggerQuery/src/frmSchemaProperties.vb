' Lets the user view and edit the table definitions of a text-driver schema.ini. The schema is
' read from and written to the schema folder on disk, or fetched from and saved to a remote server
' through frmMain.server when gRemoteConnected is set. LoadSchema fills lSchemaEntries, an
' in-memory list of entries that each hold their columns, and the list box shows their names.
' Selecting a name copies that entry into the property panel and grid and leaves lEntry pointing
' at it, and edits in the panel flow back into lEntry through SaveSchema. bNoSave is raised around
' programmatic fills so that control events do not write half-loaded values back, and OK rewrites
' the whole schema from lSchemaEntries.
Option Explicit On

Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmSchemaProperties
    ''' <summary>
    ''' Folder holding schema.ini, set by the caller before the form loads. When it is empty, Load
    ''' falls back to gSchemaFolder and Shown disables import.
    ''' </summary>
    Friend lSchemaFolder As String
    ''' <summary>
    ''' While True, SaveSchema returns at once without touching lEntry. It is set during load,
    ''' import and entry selection, because assigning the format, separator, encoding and grid rows
    ''' raises the same events that call SaveSchema.
    ''' </summary>
    Private bNoSave As Boolean

    ''' <summary>
    ''' One bracketed section of schema.ini. strEncoding carries the value of the section's Columns=
    ''' key: the file reader puts it there, and OK writes it back under the same key.
    ''' </summary>
    Private Class clsSchemaEntry
        Public strName As String
        Public strFormat As String
        Public strSeparator As String
        Public strEncoding As String
        Public cColumns As New Collection
    End Class

    ''' <summary>
    ''' One ColN= line, holding name, type and width. When the line has fewer than three
    ''' space-separated tokens, the file reader sets the width to 1.
    ''' </summary>
    Private Class clsColumn
        Public colName As String
        Public colDataType As String
        Public colDataSize As Integer
    End Class

    ''' <summary>
    ''' The entry shown in the panel and the one SaveSchema updates. It is also the loop variable of
    ''' the For Each loops in the selection handler and in OK. The selection handler exits on the
    ''' matching name, which is how the chosen entry becomes current.
    ''' </summary>
    Private lEntry As clsSchemaEntry
    ''' <summary>
    ''' 1-based Collection of clsSchemaEntry, rebuilt by each LoadSchema call and written out in its
    ''' order by OK.
    ''' </summary>
    Dim lSchemaEntries As Collection

    Public Sub New()
        InitializeComponent()
        AddHandler gridColumns.DataError, AddressOf gridColumns_DataError
    End Sub

    Private Sub frmSchemaProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Edit schema - " & frmMain.lRemoteServer

        panelProperties.Enabled = False
        bNoSave = True

        ' Must run before any entry is selected, because the selection handler shows an entry's
        ' encoding only if the combo already lists it.
        LoadEncoding()

        If lSchemaFolder = "" Then lSchemaFolder = gSchemaFolder

        gridColumns.Rows.Clear()
        LoadSchema(lSchemaFolder & "\schema.ini")

        bNoSave = False
    End Sub

    ''' <summary>
    ''' Replaces lSchemaEntries and the list box from one of two sources. When connected, the server
    ''' is asked for strFilename and its reply is split. Otherwise the file is read from disk if
    ''' present, and a missing file leaves an empty schema. On an exception, the entries parsed so
    ''' far stay loaded, and the message names the entry and shows the last line read.
    ''' </summary>
    Private Sub LoadSchema(ByVal strFilename As String)
        Dim strLine As String = "", astrSchemaDef() As String, strSchemaEntry As String = ""
        Dim strDef As String, strParam As String
        Dim strColumn As String
        Dim strDetails As String

        Dim lSchemaEntry As clsSchemaEntry
        Dim lColumn As clsColumn

        Try
            lSchemaEntries = New Collection
            listSchemaEntries.Items.Clear()
            cmdEntryRemove.Enabled = False
            If gRemoteConnected Then
                If frmMain.server IsNot Nothing Then
                    strDetails = frmMain.server.GetSchemaDetails(System.Environment.MachineName, strFilename)

                    If strDetails <> "" Then
                        ' The reply has two parts divided by gcSeparator. The first is a
                        ' gsSeparator-divided list of entry names for the list box; the second
                        ' holds the entry bodies, which are split next.
                        astrSchemaDef = Split(Split(strDetails, gcSeparator, -1, CompareMethod.Text)(0), gsSeparator, -1, CompareMethod.Text)
                        For Each strSchemaEntry In astrSchemaDef
                            If strSchemaEntry <> "" Then listSchemaEntries.Items.Add(strSchemaEntry)
                        Next

                        For Each strSchemaEntry In Split(Split(strDetails, gcSeparator, -1, CompareMethod.Text)(1), gsSeparator, -1, CompareMethod.Text)
                            If strSchemaEntry <> "" Then
                                lSchemaEntry = New clsSchemaEntry

                                ' Each body is a header and a column block joined by a tab. The
                                ' header holds name, format, encoding and separator on four lines,
                                ' in that order.
                                lSchemaEntry.strName = Split(Split(strSchemaEntry, Chr(9), -1, CompareMethod.Text)(0), vbNewLine, -1, CompareMethod.Text)(0)

                                lSchemaEntry.strFormat = Split(Split(strSchemaEntry, Chr(9), -1, CompareMethod.Text)(0), vbNewLine, -1, CompareMethod.Text)(1)

                                lSchemaEntry.strEncoding = Split(Split(strSchemaEntry, Chr(9), -1, CompareMethod.Text)(0), vbNewLine, -1, CompareMethod.Text)(2)
                                lSchemaEntry.strSeparator = Split(Split(strSchemaEntry, Chr(9), -1, CompareMethod.Text)(0), vbNewLine, -1, CompareMethod.Text)(3)

                                ' Each non-empty line of the column block is "name type size"
                                ' split on spaces. The third token goes through CInt, so a
                                ' non-number there lands in the catch block.
                                For Each strColumn In Split(Split(strSchemaEntry, Chr(9), -1, CompareMethod.Text)(1), vbNewLine, -1, CompareMethod.Text)
                                    If strColumn <> "" Then
                                        lColumn = New clsColumn

                                        lColumn.colName = Split(strColumn, " ", -1, CompareMethod.Text)(0)
                                        lColumn.colDataType = Split(strColumn, " ", -1, CompareMethod.Text)(1)
                                        lColumn.colDataSize = CInt(Split(strColumn, " ", -1, CompareMethod.Text)(2))

                                        lSchemaEntry.cColumns.Add(lColumn)
                                    End If
                                Next

                                lSchemaEntries.Add(lSchemaEntry)
                            End If
                        Next
                    End If
                End If
            ElseIf IO.File.Exists(strFilename) Then
                Using ooFileIn As New IO.StreamReader(strFilename)
                    Do While Not ooFileIn.EndOfStream
                        strLine = ooFileIn.ReadLine

                        ' A line with text between square brackets starts a new section; this
                        ' outer loop passes over lines outside any section.
                        If Regex.IsMatch(strLine, "(?<=\[)(.+)(?=\])") Then
                            lSchemaEntry = New clsSchemaEntry

                            If Regex.IsMatch(strLine, "(?<=\[).*(?=\])", RegexOptions.IgnoreCase) Then
                                lSchemaEntry.strName = Regex.Match(strLine, "(?<=\[).*(?=\])", RegexOptions.IgnoreCase).Value
                            Else
                                lSchemaEntry.strName = Regex.Replace(strLine, "[^a-zA-Z0-9]+", "")
                            End If
                            ' Passed through CheckFixSchemaName, the same step the Add button
                            ' applies, before the name is listed.
                            lSchemaEntry.strName = CheckFixSchemaName(lSchemaEntry.strName)

                            ' Kept so that the error message can name the entry being parsed.
                            strSchemaEntry = lSchemaEntry.strName

                            listSchemaEntries.Items.Add(lSchemaEntry.strName)

                            ' Reads the section's keys until an empty line. A section must
                            ' therefore end with an empty line, because a following header reached
                            ' first is read as a key and matches no case.
                            Do While Not ooFileIn.EndOfStream
                                strLine = ooFileIn.ReadLine
                                If strLine = "" Or Regex.IsMatch(strLine, "^$\t+") Then Exit Do

                                ' strDef is the text before the first "=", and strParam is the
                                ' text after it with tabs removed. For "Col1=Name Char Width 20"
                                ' these are "Col1" and "Name Char Width 20".
                                strDef = Regex.Replace(strLine, "=.*$", "").Trim
                                strParam = Regex.Replace(strLine, "^[^=]*=|\t+", "").Trim

                                Select Case strDef.ToUpper
                                    Case "[TABLE]"
                                    Case "COLUMNS"
                                        lSchemaEntry.strEncoding = strParam
                                    Case "FORMAT"
                                        lSchemaEntry.strFormat = strParam
                                        ' Compares the first nine characters case-insensitively.
                                        ' "Format=Delimited(;)" gives the separator ";" and stores
                                        ' the format as "Delimited", the form OK writes back with
                                        ' the parentheses restored.
                                        If Strings.Left(lSchemaEntry.strFormat, 9).ToUpper = "DELIMITED" Then
                                            lSchemaEntry.strSeparator = Regex.Match(strParam, "(?<=\().*(?=\))").Value
                                            lSchemaEntry.strFormat = "Delimited"
                                        End If
                                    Case Else
                                        ' Any other key starting with "Col" is a column; the
                                        ' Columns key is caught by its own case above first.
                                        If Strings.Left(strDef, 3).ToUpper = "COL" Then
                                            lColumn = New clsColumn

                                            lColumn.colName = strParam.Split(" "c)(0)
                                            ' The type gets an upper-case first letter and a
                                            ' lower-case rest, so "TEXT" becomes "Text". For the
                                            ' example above, the name is "Name", the type "Char"
                                            ' and the width 20, taken from the last token.
                                            lColumn.colDataType = strParam.Split(" "c)(1).Substring(0, 1).ToUpper & strParam.Split(" "c)(1).Substring(1, strParam.Split(" "c)(1).Length - 1).ToLower
                                            If strParam.Split(" "c).Length >= 3 Then
                                                lColumn.colDataSize = CInt(strParam.Split(" "c).Last)
                                            Else
                                                lColumn.colDataSize = 1
                                            End If

                                            lSchemaEntry.cColumns.Add(lColumn)
                                        End If
                                End Select
                            Loop

                            lSchemaEntries.Add(lSchemaEntry)
                        End If
                    Loop
                End Using
            End If

            ' Leaves no entry selected after a load, so lEntry changes only when the user picks a
            ' name.
            listSchemaEntries.ClearSelected()
        Catch ex As Exception
            MessageBox.Show("Failed to load schema definition for entry '" & strSchemaEntry & "'." & Chr(13) & Chr(13) & ex.Message & Chr(13) & Chr(13) & "Please check your schema.ini carefully." & Chr(13) & Chr(13) & strLine, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the encoding combo with a fixed set of labels and selects the ANSI one. The selection
    ''' handler shows any entry encoding outside this set as ANSI.
    ''' </summary>
    Private Sub LoadEncoding()
        Try
            cmbTextEncoding.Items.Clear()
            With cmbTextEncoding.Items
                .Add("ANSI (default)")
                .Add("OEM 437 United States")
                .Add("ISO 8859-1 Western Europe")

                Me.cmbTextEncoding.Items.Add("ISO 8859-2 Central Europe")
                .Add("Unicode (UCS-2, big-endian)")
                .Add("Unicode (UCS-2, little-endian)")
                .Add("Unicode (UTF-8)")
                cmbTextEncoding.Text = "ANSI (default)"

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The separator fields are enabled only for the Delimited format, and the change is then
    ''' stored into the current entry.
    ''' </summary>
    Private Sub cmbFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat.SelectedIndexChanged
        If cmbFormat.Text = "Delimited" Then
            lblSeparator.Enabled = True
            txtSeparator.Enabled = True
        Else
            lblSeparator.Enabled = False
            txtSeparator.Enabled = False
        End If

        SaveSchema()
    End Sub

    ''' <summary>
    ''' Stores the grid once a row has passed validation, so accepted edits reach lEntry.
    ''' </summary>
    Private Sub gridColumns_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridColumns.RowValidated
        SaveSchema()
    End Sub

    Private Sub gridColumns_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles gridColumns.RowValidating
        If bNoSave = True Then Exit Sub

        If SaveSchema() = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, writes every entry either to the server as text or to schema.ini on
    ''' disk, and closes with OK. A failed remote save shows a warning, but the form still closes
    ''' with OK.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If System.Windows.Forms.MessageBox.Show("Would you like to replace the existing schema?", "Replace existing files", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        If gRemoteConnected Then
            If frmMain.server IsNot Nothing Then
                Dim strCommand As String = ""

                ' Builds, for each entry, one line with name, format, encoding and separator
                ' joined by spaces. A second line follows with each column's name, type and width,
                ' every value followed by a space.
                For Each lSchemaEntry As clsSchemaEntry In lSchemaEntries
                    strCommand &= lSchemaEntry.strName & " " & lSchemaEntry.strFormat & " " & lSchemaEntry.strEncoding & " " & lSchemaEntry.strSeparator & vbNewLine

                    For Each lColumn As clsColumn In lSchemaEntry.cColumns
                        strCommand &= lColumn.colName & " " & lColumn.colDataType & " " & lColumn.colDataSize.ToString & " "
                    Next

                    strCommand &= vbNewLine
                Next

                If Not frmMain.server.SaveSchema(System.Environment.MachineName, lSchemaFolder & "\schema.ini", strCommand) Then
                    MessageBox.Show("Unable to save schema.ini to " & frmMain.lRemoteServer & ".", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Else
            ' The existing file is deleted and written fresh, so keys the editor does not hold are
            ' not carried over.
            If IO.File.Exists(lSchemaFolder & "\schema.ini") Then
                IO.File.Delete(lSchemaFolder & "\schema.ini")
            End If

            Dim sw As New IO.StreamWriter(lSchemaFolder & "\schema.ini")

            Using sw
                For Each lEntry In lSchemaEntries
                    ' Column keys are renumbered from 1 for each entry, in collection order.
                    Dim intColumn As Integer = 1
                    ' An entry "a.csv" with format Delimited, separator ";" and a column Id
                    ' Integer 4 is written as "[a.csv]", "Format=Delimited(;)", "Columns=" plus
                    ' its encoding, "Col1=Id Integer 4" and an empty line. The empty line is what
                    ' the reader uses to end a section.
                    sw.WriteLine("[" & lEntry.strName & "]")

                    If lEntry.strFormat = "Delimited" Then
                        sw.WriteLine("Format=Delimited(" & lEntry.strSeparator & ")")
                    Else
                        sw.WriteLine("Format=" & lEntry.strFormat)
                    End If
                    sw.WriteLine("Columns=" & lEntry.strEncoding)

                    For Each lColumn As clsColumn In lEntry.cColumns
                        sw.WriteLine("Col" & intColumn.ToString & "=" & lColumn.colName & " " & lColumn.colDataType & " " & lColumn.colDataSize.ToString)

                        intColumn += 1
                    Next

                    sw.WriteLine()
                Next
            End Using
        End If

        DialogResult = DialogResult.OK
    End Sub

    Private Sub txtSeparator_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSeparator.LostFocus
        SaveSchema()
    End Sub

    ''' <summary>
    ''' Copies the selected entry into the panel and grid with bNoSave raised, then enables the
    ''' panel and Remove. Entries are matched by name, so the first entry with that name is shown.
    ''' </summary>
    Private Sub listSchemaEntries_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listSchemaEntries.SelectedIndexChanged
        Dim lColumn As clsColumn
        Dim intRow As Integer

        bNoSave = True

        If Not listSchemaEntries.SelectedItem Is Nothing Then
            For Each lEntry In lSchemaEntries
                If lEntry.strName = listSchemaEntries.SelectedItem.ToString Then
                    cmbFormat.Text = lEntry.strFormat
                    txtSeparator.Text = lEntry.strSeparator

                    ' An empty encoding, or one not listed in the combo, is shown as the ANSI
                    ' label.
                    If lEntry.strEncoding <> "" Then
                        If cmbTextEncoding.Items.Contains(lEntry.strEncoding) Then
                            cmbTextEncoding.Text = lEntry.strEncoding
                        Else
                            cmbTextEncoding.Text = "ANSI (default)"
                        End If
                    Else
                        cmbTextEncoding.Text = "ANSI (default)"
                    End If

                    gridColumns.Rows.Clear()

                    gridColumns.SuspendLayout()
                    For Each lColumn In lEntry.cColumns
                        intRow = gridColumns.Rows.Add

                        gridColumns.Rows(intRow).Cells("colName").Value = lColumn.colName
                        gridColumns.Rows(intRow).Cells("colDataType").Value = lColumn.colDataType
                        gridColumns.Rows(intRow).Cells("colWidth").Value = lColumn.colDataSize
                    Next
                    gridColumns.ResumeLayout()

                    panelProperties.Enabled = True
                    cmdEntryRemove.Enabled = True

                    Exit For
                End If
            Next
        End If

        bNoSave = False
    End Sub

    Private Sub cmdEntryRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntryRemove.Click
        Dim i As Integer

        If MessageBox.Show("Are you sure you want to remove the entry '" & listSchemaEntries.SelectedItem.ToString & "' from the schema?", "Remove entry?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        ' Collection indexes start at 1. The loop exits right after Remove, so the shrinking Count
        ' is never read again.
        For i = 1 To lSchemaEntries.Count
            If lSchemaEntries(i).strName = listSchemaEntries.SelectedItem.ToString Then
                lSchemaEntries.Remove(i)

                listSchemaEntries.Items.Remove(listSchemaEntries.SelectedItem)

                listSchemaEntries.ClearSelected()
                panelProperties.Enabled = False
                cmdEntryRemove.Enabled = False
                Exit For
            End If
        Next
    End Sub

    Private Sub cmdEntryAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntryAdd.Click
        ' InputBox returns an empty string on Cancel, and the check below treats that as no input.
        Dim strInput As String = InputBox("Enter name of table", "Add new table", "")

        strInput = CheckFixSchemaName(strInput)

        ' Duplicates are checked against the listed names after the input has been passed through
        ' CheckFixSchemaName.
        If listSchemaEntries.Items.Contains(strInput) = True Then
            MessageBox.Show("A table with the name '" & strInput & "' already exists in the schema.", "Duplicate table", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If strInput <> "" Then
            ' Makes the new entry current before selecting it. The selection then fires the
            ' selection handler, which shows its empty fields and enables the panel.
            lEntry = New clsSchemaEntry

            lEntry.strName = strInput
            lSchemaEntries.Add(lEntry)

            listSchemaEntries.Items.Add(strInput)
            listSchemaEntries.SelectedItem = strInput
        End If
    End Sub

    Private Sub cmbTextEncoding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTextEncoding.SelectedIndexChanged
        SaveSchema()
    End Sub

    ''' <summary>
    ''' Replaces the whole in-memory schema with another file, and nothing is written until OK. When
    ''' connected, LoadSchema passes the chosen path to the server instead of reading it locally.
    ''' </summary>
    Private Sub cmdImportSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportSchema.Click
        If MessageBox.Show("Are you sure you would like to import an existing schema?", "Import schema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        With OpenFileDialog1
            .FileName = "schema.ini"

            .Filter = "Schema files (*.ini)|*.ini"
            If .ShowDialog = DialogResult.OK AndAlso .FileName <> "" Then
                bNoSave = True
                LoadSchema(.FileName)
                bNoSave = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Import is offered only when the schema folder exists.
    ''' </summary>
    Private Sub frmSchemaProperties_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        bNoSave = True

        If lSchemaFolder = "" Then
            cmdImportSchema.Enabled = False
        Else
            cmdImportSchema.Enabled = IO.Directory.Exists(lSchemaFolder)
        End If

        bNoSave = False
    End Sub

    ''' <summary>
    ''' Writes the shown entry's format, separator, encoding and grid rows back into it. False when a
    ''' named column has no whole-number width, so RowValidating keeps the user on that row.
    ''' </summary>
    Private Function SaveSchema() As Boolean
        ' Nothing is stored while a fill is in progress or before any entry has been made current.
        If bNoSave OrElse lEntry Is Nothing Then Return True
        Dim cColumns As New Collection
        For Each row As DataGridViewRow In gridColumns.Rows
            ' The grid's placeholder row and rows without a name are skipped, and so they drop out
            ' of the entry.
            If row.IsNewRow OrElse row.Cells("colName").Value Is Nothing Then Continue For
            ' Returns before any field of lEntry changes, so the entry keeps its previous values.
            If Not IsNumeric(row.Cells("colWidth").Value) Then Return False
            cColumns.Add(New clsColumn With {.colName = CStr(row.Cells("colName").Value), .colDataType = CStr(row.Cells("colDataType").Value), .colDataSize = CInt(row.Cells("colWidth").Value)})
        Next
        lEntry.strFormat = cmbFormat.Text
        lEntry.strSeparator = txtSeparator.Text
        lEntry.strEncoding = cmbTextEncoding.Text
        ' The collection is replaced as a whole, so deleted and reordered grid rows are reflected
        ' exactly.
        lEntry.cColumns = cColumns
        Return True
    End Function

    Private Sub gridColumns_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        ' A value the cell cannot take is refused, and the user stays in the cell.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Stores the grid after a row is deleted, so the removed column leaves lEntry.
    ''' </summary>
    Private Sub gridColumns_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles gridColumns.UserDeletedRow
        SaveSchema()
    End Sub
End Class
