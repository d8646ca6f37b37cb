' Edits a set of named flat-file schemas, each with a format, a separator, a text encoding label
' and typed columns, held in memory as clsSchemaEntry objects. On load, entries come either from
' the remote server object as a marker-delimited string or from a local schema.inf text file, and
' their names fill the list box. Picking a name copies that entry into the format, separator,
' encoding and column grid controls. Edits in those controls call SaveSchema, and bNoSave is
' raised while controls are filled by code. OK serialises every in-memory entry back to the server
' or to the local file.
Imports System.IO
Imports System.Text.RegularExpressions
Public Class frmSchemaProperties

    ''' <summary>
    ''' One named schema. strSeparator is only written out for the "Delimited Text" format, and
    ''' cColumns is a 1-based VB Collection of clsColumn in file order.
    ''' </summary>
    Private Class clsSchemaEntry
        Public strName As String
        Public strFormat As String
        Public strSeparator As String
        Public strEncoding As String
        Public cColumns As New Collection
    End Class

    ''' <summary>
    ''' One column definition. colDataSize falls back to 1 when a local def line gives no size.
    ''' </summary>
    Private Class clsColumn
        Public colName As String
        Public colDataType As String
        Public colDataSize As Integer
    End Class

    ''' <summary>
    ''' Set by the caller before showing the form; if it is empty at load time, gSchemaFolder is
    ''' used, and schema.inf is read from and written to this folder.
    ''' </summary>
    Friend lSchemaFolder As String
    ''' <summary>
    ''' Raised while code fills controls; RowValidating checks it so that loading or selecting an
    ''' entry does not trigger a cancellable save.
    ''' </summary>
    Private bNoSave As Boolean
    ''' <summary>
    ''' Shared between handlers: the selection handler leaves it at the matched entry, Add sets it
    ''' to the new entry, and OK's local write reuses it as its loop variable.
    ''' </summary>
    Private lEntry As clsSchemaEntry
    ''' <summary>
    ''' Master list of entries, kept in step with listSchemaEntries by name; lookups compare the
    ''' entry name to the list item text.
    ''' </summary>
    Private lSchemaEntries As Collection

    Public Sub New()
        InitializeComponent()
        ' DataError is wired here with AddHandler rather than through a Handles clause.
        AddHandler gridColumns.DataError, AddressOf gridColumns_DataError
    End Sub

    Private Sub frmSchemaProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Schema Manager - Manage the schema then assign a schema to the data pipe. " & frmMain.lRemoteServer

        ' The properties panel stays disabled until a list selection loads an entry into it.
        panelProperties.Enabled = False
        bNoSave = True
        LoadEncoding()

        If (lSchemaFolder = "") Then
            lSchemaFolder = gSchemaFolder
        End If

        gridColumns.Rows.Clear()

        ' Loading happens with bNoSave raised, so the row validation fired by filling or clearing
        ' the grid skips its save.
        LoadSchema(lSchemaFolder & "\schema.inf")

        bNoSave = False
    End Sub

    ''' <summary>
    ''' Replaces lSchemaEntries with a fresh collection and refills the list box, so any earlier
    ''' in-memory entries are discarded whichever source is used.
    ''' </summary>
    Private Sub LoadSchema(ByVal strFilename As String)
        Dim strBuff As String = ""
        Dim strCurrentEntry As String = ""

        Try
            lSchemaEntries = New Microsoft.VisualBasic.Collection

            listSchemaEntries.Items.Clear()
            cmdEntryRemove.Enabled = False

            ' When connected remotely, the server returns one string. The text before the first
            ' "<forms>" holds the names, and the next segment holds the entries separated by
            ' "<schema>". Marker matching is case-insensitive (CompareMethod.Text).
            If (gRemoteConnected) Then
                Dim strTemp As String
                If (frmMain.server Is Nothing = False) Then
                    strTemp = frmMain.server.LoadSchema(Environment.MachineName, strFilename)

                    If (strTemp <> "") Then
                        ' The names segment is split on "<schemanames>", and empty pieces are
                        ' skipped.
                        Dim strTempList() = Split(Split(strTemp, "<forms>", -1, CompareMethod.Text)(0), "<schemanames>", -1, CompareMethod.Text)
                        For Each strCurrentEntry In strTempList
                            If (strCurrentEntry <> "") Then listSchemaEntries.Items.Add(strCurrentEntry)
                        Next

                        Dim strTempList2() = Split(Split(strTemp, "<forms>", -1, CompareMethod.Text)(1), "<schema>", -1, CompareMethod.Text)
                        For Each strCurrentEntry In strTempList2
                            If (strCurrentEntry <> "") Then
                                Dim clSchemaEntries As New clsSchemaEntry

                                ' Each field is the text between two markers. The name comes
                                ' before "<defs>"/"<name>", the format lies between "<name>" and
                                ' "<format>", the encoding between "<format>" and "<encoding>",
                                ' and the separator between "<encoding>" and "<separator>".
                                clSchemaEntries.strName = Split(Split(strCurrentEntry, "<defs>", -1, CompareMethod.Text)(0), "<name>", -1, CompareMethod.Text)(0)
                                clSchemaEntries.strFormat = Split(Split(strCurrentEntry, "<format>", -1, CompareMethod.Text)(0), "<name>", -1, CompareMethod.Text)(1)
                                clSchemaEntries.strEncoding = Split(Split(strCurrentEntry, "<encoding>", -1, CompareMethod.Text)(0), "<format>", -1, CompareMethod.Text)(1)
                                clSchemaEntries.strSeparator = Split(Split(strCurrentEntry, "<separator>", -1, CompareMethod.Text)(0), "<encoding>", -1, CompareMethod.Text)(1)

                                ' Column chunks come from the text after the first "<format>",
                                ' split on "<def>".
                                Dim strTempList3() = Split(Split(strCurrentEntry, "<format>", -1, CompareMethod.Text)(1), "<def>", -1, CompareMethod.Text)
                                Dim strCurrentColumn As String

                                For Each strCurrentColumn In strTempList3
                                    If (strCurrentColumn <> "") Then
                                        Dim clsColumn As New clsColumn

                                        ' For a chunk "Id<datatype>Integer<datasize>4<fieldname>"
                                        ' this yields name "Id", type "Integer" and size 4. A
                                        ' non-numeric size makes CInt throw into the Catch below.
                                        clsColumn.colName = Split(strCurrentColumn, "<datatype>", -1, CompareMethod.Text)(0)
                                        clsColumn.colDataType = Split(Split(strCurrentColumn, "<datasize>", -1, CompareMethod.Text)(0), "<datatype>", -1, CompareMethod.Text)(1)
                                        clsColumn.colDataSize = CInt(Split(Split(strCurrentColumn, "<fieldname>", -1, CompareMethod.Text)(0), "<datasize>", -1, CompareMethod.Text)(1))

                                        clSchemaEntries.cColumns.Add(clsColumn)

                                    End If
                                Next

                                lSchemaEntries.Add(clSchemaEntries)
                            End If
                        Next
                    End If
                End If
            Else
                ' Local path: a missing file simply leaves the list empty.
                If (IO.File.Exists(strFilename) = True) Then
                    Using readFile As StreamReader = New StreamReader(strFilename)
                        Do While (readFile.EndOfStream = False)
                            Dim clSchemaEntries As clsSchemaEntry

                            strBuff = readFile.ReadLine

                            ' The starred class lets any line beginning with lowercase "schema"
                            ' start an entry; the following lines up to a blank line or a "#" line
                            ' are its properties.
                            If (Regex.IsMatch(strBuff, "^schema[.name:]*") = True) Then
                                clSchemaEntries = New clsSchemaEntry

                                ' For "schema: Orders" the class matches ":", and the replace
                                ' strips "schema:" plus spaces, giving "Orders".
                                If (Regex.IsMatch(strBuff, "^schema[.name:]", RegexOptions.IgnoreCase) = True) Then
                                    clSchemaEntries.strName = Regex.Replace(strBuff, "^schema[.name:][\s]*", "", RegexOptions.IgnoreCase)
                                Else
                                    clSchemaEntries.strName = Regex.Replace(strBuff, "^schema[.name][\s]*", "")
                                End If

                                clSchemaEntries.strName = CheckFixSchemaName(clSchemaEntries.strName)

                                strCurrentEntry = clSchemaEntries.strName
                                listSchemaEntries.Items.Add(clSchemaEntries.strName)

                                Do While (readFile.EndOfStream = False)
                                    strBuff = readFile.ReadLine

                                    ' A blank line ends the entry, which matches the blank line
                                    ' the OK handler writes after each entry.
                                    If (strBuff = "" Or Regex.IsMatch(strBuff, "^#+")) Then Exit Do

                                    ' Splits a property line into key and value. ".def1: Id
                                    ' integer 4" gives strTemp "def1" and strRemainder "Id integer
                                    ' 4".
                                    Dim strTemp As String = Regex.Replace(strBuff, "^[.]([\w]+).*$", "$1").Trim
                                    Dim strRemainder As String = Regex.Replace(strBuff, "^[.][\w]+[\s:]*", "").Trim

                                    ' Keys compare case-insensitively through ToUpper. A NAME line
                                    ' is accepted but ignored, and unknown keys not starting with
                                    ' DEF are dropped.
                                    Select Case (strTemp.ToUpper)
                                        Case "NAME"

                                        Case "ENCODING"
                                            clSchemaEntries.strEncoding = strRemainder

                                        Case "FORMAT"
                                            clSchemaEntries.strFormat = strRemainder
                                            ' ".format: delimited: ," gives remainder "delimited:
                                            ' ,". The regex strips "delimited: " to leave
                                            ' separator ",", and the format is normalised to
                                            ' "Delimited Text".
                                            If (Strings.Left(clSchemaEntries.strFormat, 9).ToUpper = "DELIMITED") Then
                                                clSchemaEntries.strSeparator = System.Text.RegularExpressions.Regex.Replace(strRemainder, "[\s]*(delimited[\s]*)[:][\s]*", "", RegexOptions.IgnoreCase)
                                                clSchemaEntries.strFormat = "Delimited Text"
                                            End If

                                        Case Else
                                            ' Any key starting with DEF (def1, def2, ...) is a
                                            ' column; the number itself is not used, so column
                                            ' order follows line order.
                                            If (Strings.Left(strTemp, 3).ToUpper = "DEF") Then
                                                Dim column As New clsColumn

                                                column.colName = strRemainder.Split(" ")(0)

                                                ' The type is the second space-separated token,
                                                ' recased so "VARCHAR" becomes "Varchar". A token
                                                ' that is empty or missing makes Substring or the
                                                ' index throw into the Catch.
                                                column.colDataType = strRemainder.Split(" ")(1).Substring(0, 1).ToUpper & strRemainder.Split(" ")(1).Substring(1, strRemainder.Split(" ")(1).Length - 1).ToLower

                                                If (strRemainder.Split(" ").Length >= 3) Then
                                                    column.colDataSize = CInt(strRemainder.Split(" ")(2))
                                                Else
                                                    column.colDataSize = 1
                                                End If

                                                clSchemaEntries.cColumns.Add(column)
                                            End If
                                    End Select
                                Loop

                                ' The entry is only added after its property loop ends, so an
                                ' exception leaves out the entry being parsed while keeping the
                                ' earlier ones.
                                lSchemaEntries.Add(clSchemaEntries)
                            End If
                        Loop

                    End Using
                End If
            End If
            listSchemaEntries.ClearSelected()
        Catch exp As Exception
            ' Reports the last entry name and the raw line being read, so the user can find the
            ' offending text in the file.
            MessageBox.Show("An error occurred while processing the entry: " & strCurrentEntry & ":" & exp.Message & vbCrLf & strBuff, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the encoding combo with fixed display labels. The selection handler compares stored
    ''' encodings to these labels by exact text, so the saved text must match a label to be shown.
    ''' </summary>
    Private Sub LoadEncoding()
        Try
            cmbTextEncoding.Items.Clear()

            Me.cmbTextEncoding.Items.Add("Unicode (UTF-7)")
            Me.cmbTextEncoding.Items.Add("7-Bit English (ASCII)")
            Me.cmbTextEncoding.Items.Add("Western European (Windows)")
            Me.cmbTextEncoding.Items.Add("US2 (MAC)")
            Me.cmbTextEncoding.Items.Add("Unicode (UTF-16 | Big Ending) (MAC)")
            Me.cmbTextEncoding.Items.Add("Unicode (UTF-32 | Little Endian) (MAC)")
            Me.cmbTextEncoding.Items.Add("Unicode (UTF-8)")
            Me.cmbTextEncoding.Text = "Unicode (UTF-8)"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fetching codepages.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Separator controls are enabled only for the "Delimited Text" format.
    ''' </summary>
    Private Sub cmbFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat.SelectedIndexChanged
        Select Case cmbFormat.Text
            Case "Delimited Text"
                lblSeparator.Enabled = True
                txtSeparator.Enabled = True
            Case Else
                lblSeparator.Enabled = False
                txtSeparator.Enabled = False
        End Select
        SaveSchema()
    End Sub

    Private Sub gridColumns_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridColumns.RowValidated
        SaveSchema()
    End Sub

    Private Sub gridColumns_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles gridColumns.RowValidating
        ' Validation is cancelled, keeping the user on the row, when SaveSchema does not return
        ' True.
        If (bNoSave = True) Then Exit Sub
        If (SaveSchema() <> True) Then
            e.Cancel = True
        End If
    End Sub


    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Declining the prompt keeps the dialog open with nothing written.
        If (MessageBox.Show("Saving the current schema will replace the schema currently on disk. Are you sure you want to proceed?", "Confirm schema update", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            If (gRemoteConnected) Then
                If (frmMain.server Is Nothing = False) Then
                    Dim strBuff As String = ""

                    ' Builds a string in the marker format, e.g. "Orders<defs><name>Delimited
                    ' Text<format>Unicode
                    ' (UTF-8)<encoding>,<separator><forms>Id<datatype>Integer<datasize>4<fieldname><schema>".
                    For Each entry As clsSchemaEntry In lSchemaEntries
                        Dim column As clsColumn

                        strBuff += entry.strName & "<defs><name>" & entry.strFormat & "<format>" & entry.strEncoding & "<encoding>" & entry.strSeparator & "<separator><forms>"

                        For Each column In entry.cColumns
                            strBuff += column.colName & "<datatype>" & column.colDataType & "<datasize>" & column.colDataSize.ToString & "<fieldname>"
                        Next

                        strBuff += "<schema>"
                    Next

                    If (frmMain.server.SaveSchema(Environment.MachineName, lSchemaFolder & "\schema.inf", strBuff) = False) Then MessageBox.Show("The schema file could not be saved on the remote system: " & frmMain.lRemoteServer & vbCrLf & ", the schema configuration could not be saved.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ' The local file is removed and then rewritten from lSchemaEntries in collection
                ' order, in the same line format LoadSchema reads.
                If (IO.File.Exists(lSchemaFolder & "\schema.inf")) Then
                    IO.File.Delete(lSchemaFolder & "\schema.inf")
                End If

                Using dataWriter As New StreamWriter(lSchemaFolder & "\schema.inf")
                    For Each lEntry In lSchemaEntries
                        Dim column As clsColumn

                        Dim count As Integer = 1

                        dataWriter.WriteLine("schema: " & lEntry.strName)
                        ' A delimited entry writes "delimited:" followed by its separator as the format text.
                        If (lEntry.strFormat = "Delimited Text") Then
                            dataWriter.WriteLine(".format: delimited: " & lEntry.strSeparator)
                        Else
                            dataWriter.WriteLine(".format: " & lEntry.strFormat)
                        End If
                        dataWriter.WriteLine(".encoding:" & lEntry.strEncoding)

                        For Each column In lEntry.cColumns
                            ' Produces lines like ".def1: Id Integer 4", numbered from 1 within
                            ' each entry.
                            dataWriter.WriteLine(".def" & count.ToString & ": " & column.colName & " " & column.colDataType & " " & column.colDataSize.ToString)
                            count += 1
                        Next

                        dataWriter.WriteLine()
                    Next
                End Using

            End If

            ' Set after either branch, so a failed remote save still closes the dialog with OK
            ' after its warning.
            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub txtSeparator_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSeparator.LostFocus
        Me.SaveSchema()
    End Sub

    Private Sub listSchemaEntries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listSchemaEntries.SelectedIndexChanged
        ' bNoSave is raised before cmbFormat, txtSeparator, cmbTextEncoding and the grid are
        ' filled, so their change events run while it is set.
        bNoSave = True

        If (Not listSchemaEntries.SelectedItem Is Nothing) Then
            For Each lEntry In lSchemaEntries
                ' Matching is by name text, so the first entry with that name is shown.
                If (lEntry.strName = listSchemaEntries.SelectedItem.ToString) Then
                    Dim lCol As clsColumn
                    Dim row As Integer

                    cmbFormat.Text = lEntry.strFormat
                    txtSeparator.Text = lEntry.strSeparator


                    ' An empty encoding is shown as "(System default)"; an encoding text not among
                    ' the combo labels is shown as UTF-8.
                    If (lEntry.strEncoding <> "") Then

                        If (cmbTextEncoding.Items.Contains(lEntry.strEncoding)) Then
                            cmbTextEncoding.Text = lEntry.strEncoding
                        Else
                            cmbTextEncoding.Text = "Unicode (UTF-8)"
                        End If
                    Else
                        cmbTextEncoding.Text = "(System default)"
                    End If

                    ' The grid is rebuilt from the entry's columns; the "colWidth" cell carries
                    ' colDataSize.
                    gridColumns.Rows.Clear()
                    gridColumns.SuspendLayout()

                    For Each lCol In lEntry.cColumns
                        row = gridColumns.Rows.Add

                        gridColumns.Rows(row).Cells("colName").Value = lCol.colName
                        gridColumns.Rows(row).Cells("colDataType").Value = lCol.colDataType
                        gridColumns.Rows(row).Cells("colWidth").Value = lCol.colDataSize
                    Next
                    gridColumns.ResumeLayout()
                    panelProperties.Enabled = True
                    cmdEntryRemove.Enabled = True
                    ' Leaving the loop here keeps lEntry on the selected entry and enables Remove;
                    ' if no name matches, the panel state is left unchanged.
                    Exit For
                End If
            Next
        End If
        bNoSave = False
    End Sub

    Private Sub cmdEntryRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntryRemove.Click
        ' Remove is only enabled after a selection has loaded an entry, so SelectedItem is set
        ' when this runs.
        If (MessageBox.Show("Deleting the schema entry """ & listSchemaEntries.SelectedItem.ToString & """ will erase this from the schame configuration.  " & vbCrLf & "Are you sure you want to delete this entry?", "Confirm schema deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then

            ' The VB Collection is 1-based. Exit For after Remove is needed because the loop bound
            ' was fixed before the count shrank.
            For count As Integer = 1 To lSchemaEntries.Count
                If ((lSchemaEntries(count).strName) = (listSchemaEntries.SelectedItem.ToString)) Then
                    lSchemaEntries.Remove(count)
                    listSchemaEntries.Items.Remove(listSchemaEntries.SelectedItem)

                    listSchemaEntries.ClearSelected()
                    panelProperties.Enabled = False

                    cmdEntryRemove.Enabled = False
                    Exit For
                End If
            Next
        End If
    End Sub


    Private Sub cmdEntryAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntryAdd.Click
        Dim strNewName As String

        strNewName = InputBox("Enter the name of the schema to be entered:", "Enter a schema name", "")

        ' The duplicate check uses the name after CheckFixSchemaName, so it compares the same form
        ' that gets stored.
        strNewName = CheckFixSchemaName(strNewName)

        If (listSchemaEntries.Items.Contains(strNewName)) Then
            MessageBox.Show("The value """ & strNewName & """ already exists in the schema.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' An empty name adds nothing.
        If (strNewName <> "") Then
            lEntry = New clsSchemaEntry
            lEntry.strName = strNewName

            lSchemaEntries.Add(lEntry)
            listSchemaEntries.Items.Add(strNewName)
            ' Selecting the new name fires SelectedIndexChanged, which loads the empty entry into
            ' the panel and enables Remove.
            listSchemaEntries.SelectedItem = strNewName
        End If
    End Sub

    Private Sub cmbTextEncoding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTextEncoding.SelectedIndexChanged
        Me.SaveSchema()
    End Sub

    Private Sub cmdImportSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportSchema.Click
        If (MessageBox.Show("Importing a new schema will erase all records of the schema currently loaded.  Do you wish to continue loading a new schema?", "Confirm schema load", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
            With OpenFileDialog1
                .FileName = ""
                .Filter = "Flat file formats (*.*)|*.*"

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If (.FileName.ToString <> "") Then
                        ' Importing replaces the in-memory entries and the list, but disk is only
                        ' written when OK is confirmed.
                        bNoSave = True

                        LoadSchema(.FileName)

                        bNoSave = False
                    End If
                End If

            End With
        End If

    End Sub

    Private Sub frmSchemaProperties_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        bNoSave = True
        ' Import is enabled only when a schema folder is set and exists.
        If (lSchemaFolder = "") Then
            cmdImportSchema.Enabled = False
        Else
            cmdImportSchema.Enabled = IO.Directory.Exists(lSchemaFolder)
        End If

        bNoSave = False
    End Sub

    Private Sub gridColumns_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles gridColumns.UserDeletedRow
        ' Removing a grid row triggers a save so the deletion reaches the current entry.
        SaveSchema()
    End Sub
End Class
