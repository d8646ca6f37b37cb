' Treats a folder of text files, described by a Schema.dat file, as a set of SQL tables. Open
' parses Schema.dat into cSchemaInfo and the lSchemaTable catalogue. Query takes the table names
' from the statement and, for each table with a schema entry, builds a typed DataTable and fills
' it from the matching .txt file. It then passes the statement and the DataSet to
' QueryADataSet.DsCommand. After a non-select, ExportDatabase writes every loaded table back to
' disk; after a select, the rows are kept for Read. Callers set SchemaFolder, call Open, run
' queries, then call Close.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' State is held in fields: Open fills cSchemaInfo and lSchemaTable, and each Query rebuilds
''' lDataSet and lDataTable. Query's table loop sets lCurrentSchema to the matched entry, and
''' CreateDataTable and ImportTextfile read that entry, so those helpers only give correct results
''' inside that loop.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
    Friend Class DatabaseTEXT

        ''' <summary>
        ''' One column definition taken from a COL line of Schema.dat; name, type keyword and width.
        ''' </summary>
        Private Class clsColumn
            Public colName As String
            Public colDataType As String
            ''' <summary>
            ''' Field width in characters, used to slice and pad FIXED files; it comes from the COL
            ''' line's size token, or is 1 when the line has only a name and a type.
            ''' </summary>
            Public colDataSize As Integer
        End Class

        Private Class clsSchemaEntry
            Public TableName As String
            Public FileEncoding As String
            Public Separator As String
            ''' <summary>
            ''' Either "Delimited" (normalized in GetSchemaInfo) or the uppercased FORMAT value such
            ''' as "FIXED" or "TABDELIMITED"; ExportDatabase compares it case-sensitively against
            ''' exactly these spellings.
            ''' </summary>
            Public Format As String
            ''' <summary>
            ''' Holds clsColumn items in schema-file order, which defines both the field order when
            ''' reading lines and the column order when writing them back.
            ''' </summary>
            Public Columns As New Collection
        End Class

        Private dbConnectTimeout As Integer
        Private dbQueryTimeout As Integer

        Private lOpen As Boolean
        Private lSchemaFolder As String
        Private lTable As String

        ''' <summary>
        ''' Nothing in the class clears it, so after a successful call it may still hold text from
        ''' an earlier failure or a non-fatal note set by AddSchemaTable or CreateDataTable.
        ''' </summary>
        Private lErrorMessage As String
        Private lAffectedRecords As Integer
        ''' <summary>
        ''' True after a non-select ran, False after a select; a query that fails before execution
        ''' leaves the previous value.
        ''' </summary>
        Private lIsNonquery As Boolean
        ''' <summary>
        ''' Milliseconds taken by the last successful Query; reset to 0 at the start of each Query
        ''' on an open connection.
        ''' </summary>
        Private lLastTimeDuration As Integer
        Private lTransaction As Boolean
        Private lReadOpen As Boolean

        ''' <summary>
        ''' One row per schema column, not per table, filled by AddSchemaTable during Open.
        ''' </summary>
        Private lSchemaTable As DataTable
        ''' <summary>
        ''' Indexed from 0 in the order tables appear in the statement; Query sizes it one slot
        ''' larger than the table count.
        ''' </summary>
        Private lDataTable() As DataTable
        Private lDataSet As DataSet
        ''' <summary>
        ''' Set only by a select in Query, so it keeps the previous select's result after a
        ''' non-query.
        ''' </summary>
        Private lResultTable As DataTable

        ''' <summary>
        ''' clsSchemaEntry items returned by GetSchemaInfo; Nothing before Open and after Close.
        ''' </summary>
        Private cSchemaInfo As Collection

        Private lCurrentSchema As clsSchemaEntry

        Public ReadOnly Property LastDuration() As Integer
            Get
                Return lLastTimeDuration
            End Get
        End Property

        Public ReadOnly Property isNonQuery() As Boolean
            Get
                Return lIsNonquery
            End Get
        End Property
        ' Number of records affected by the last executed query
        Public ReadOnly Property AffectedRecords() As Integer
            Get
                Return lAffectedRecords
            End Get
        End Property
        ' Error message 
        Public ReadOnly Property ErrorMessage() As String
            Get
                Return lErrorMessage
            End Get
        End Property
        Public ReadOnly Property SchemaTables() As DataTable
            Get
                Return lSchemaTable
            End Get
        End Property
        ''' <summary>
        ''' Requires Open to have run, since lSchemaTable is created there. The name match uses the
        ''' default string comparison, so the casing must equal the stored Table_name. Each matching
        ''' schema row becomes one row here.
        ''' </summary>
        Public ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
            Get
                Dim lSchemaInfo As DataTable
                Dim lRow, lNewRow As DataRow

                lSchemaInfo = New DataTable
                lSchemaInfo.Columns.Add("Column_name")
                lSchemaInfo.Columns.Add("Data_type")
                lSchemaInfo.Columns.Add("Column_size")
                For Each lRow In lSchemaTable.Rows
                    If lRow.Item("Table_name") = strTable Then
                        lNewRow = lSchemaInfo.NewRow
                        lNewRow.Item("Column_name") = lRow.Item("Column_name")
                        lNewRow.Item("Data_type") = lRow.Item("Data_type")
                        lNewRow.Item("Column_size") = lRow.Item("Column_size")
                        lSchemaInfo.Rows.Add(lNewRow)
                    End If
                Next
                Return lSchemaInfo
            End Get
        End Property
        ' Set the schema folder (full path where all schema files are)
        Public WriteOnly Property SchemaFolder() As String
            Set(ByVal NewSchemaFolder As String)
                lSchemaFolder = NewSchemaFolder
            End Set
        End Property
        ' Set table to work with
        Public WriteOnly Property Table() As String
            Set(ByVal newTable As String)
                lTable = newTable
            End Set
        End Property
        Public ReadOnly Property isOpen() As Boolean
            Get
                Return lOpen
            End Get
        End Property
        ' Set the connection timeout
        Public WriteOnly Property ConnectionTimeout() As Integer
            Set(ByVal lTimeOut As Integer)
                dbConnectTimeout = lTimeOut
            End Set
        End Property
        ' Set the query timeout
        Public WriteOnly Property QueryTimeout() As Integer
            Set(ByVal lTimeOut As Integer)
                dbQueryTimeout = lTimeOut
            End Set
        End Property

        ' Transaction processing
        Public Sub BeginTransaction()
        End Sub

        Public Sub CommitTransaction()
        End Sub

        Public Sub RollbackTransaction()
        End Sub

        ''' <summary>
        ''' Needs SchemaFolder to be set first, because GetSchemaInfo reads Schema.dat from it.
        ''' lSchemaTable is rebuilt from scratch, so calling Open again replaces the earlier schema
        ''' rows rather than appending to them.
        ''' </summary>
        Public Function Open() As Boolean
            Try
                'build a DataTable to contain the table name and file info
                lSchemaTable = New DataTable
                ' Columns are added by name only, so they are string columns and every value,
                ' Column_size included, is stored as text.
                lSchemaTable.Columns.Add("Table_name")
                lSchemaTable.Columns.Add("File_encoding")
                lSchemaTable.Columns.Add("Separator")
                lSchemaTable.Columns.Add("Table_type")
                lSchemaTable.Columns.Add("Column_name")
                lSchemaTable.Columns.Add("Data_type")
                lSchemaTable.Columns.Add("Column_size")

                'and finally, open all schema entries
                cSchemaInfo = GetSchemaInfo()

                ' GetSchemaInfo traps its own errors and returns Nothing rather than throwing;
                ' Open then fails and ErrorMessage holds the reason.
                If cSchemaInfo Is Nothing Then lOpen = False : Return False
                lOpen = True
                Open = True
            Catch ex As Exception
                lErrorMessage = "Unable to open schema file. " & ex.Message
                Open = False
            End Try
        End Function
        ''' <summary>
        ''' Names must match exactly, case included; anything else falls back to Encoding.Default,
        ''' including Nothing when the schema has no FILE_ENCODING line.
        ''' </summary>
        Private Function GetEncoding(ByVal strEncoding As String) As System.Text.Encoding
            Select Case strEncoding
                Case "ASCII"
                    Return Encoding.ASCII
                Case "BigEndianUnicode"
                    Return Encoding.BigEndianUnicode
                Case "Unicode"
                    Return Encoding.Unicode
                Case "UTF32"
                    Return Encoding.UTF32
                Case "UTF7"
                    Return Encoding.UTF7
                Case "UTF8"
                    Return Encoding.UTF8
                Case Else
                    Return Encoding.Default
            End Select
        End Function
        'Reading the schema file
        Private Function GetSchemaInfo() As Collection
            ' Parses Schema.dat as a series of entries. Each entry is a "[Table=...]" header
            ' followed by NAME=VALUE lines, ending at a blank line, the next header or end of
            ' file. Each finished entry is registered in lSchemaTable via AddSchemaTable and added
            ' to the returned collection; lines outside an entry are skipped.
            Dim lLine As String
            Dim lSchemaInfo As clsSchemaEntry

            Dim lValue As String
            Dim lColumn As clsColumn
            Dim lProp As String
            ' Set when the inner loop stopped on a header line, so the outer loop processes that
            ' line instead of reading a new one.
            Dim lPending As Boolean

            Try
                GetSchemaInfo = New Collection

                Using objReader As New StreamReader(lSchemaFolder & "\" & "Schema.dat")

                    ' The loop keeps going while a header is pending even at end of stream;
                    ' otherwise a header on the file's last line would be lost.
                    Do Until objReader.EndOfStream And Not lPending
                        ' A header that ended the previous entry has already been read.
                        If Not lPending Then lLine = objReader.ReadLine
                        lPending = False

                        'find table entry
                        If Regex.IsMatch(lLine, "\[Table=[A-Za-z0-9_$#]*\]") Then
                            lSchemaInfo = New clsSchemaEntry

                            If Regex.IsMatch(lLine, "\[Table=[A-Za-z0-9_$#]*;", RegexOptions.IgnoreCase) = True Then
                                ' Both branches strip only the "[Table=" prefix; the remainder of
                                ' the line is passed to CheckFixSchemaName unchanged.
                                lSchemaInfo.TableName = Regex.Replace(lLine, "\[Table=", "", RegexOptions.IgnoreCase)
                            Else
                                lSchemaInfo.TableName = Regex.Replace(lLine, "\[Table=", "")
                            End If
                            lSchemaInfo.TableName = modDatabaseObjects.CheckFixSchemaName(lSchemaInfo.TableName)

                            Do Until objReader.EndOfStream
                                'read the rest of the file until the end of the file,
                                'an empty line or the next [Table=...] entry
                                lLine = objReader.ReadLine

                                'if the line is empty then this entry is finished
                                If lLine = "" Or Regex.IsMatch(lLine, "\[Table=[A-Za-z0-9_$#]*\]") = True Then
                                    ' A header sets lPending so the outer loop starts the next
                                    ' entry with it; a blank line leaves it False and the outer
                                    ' loop reads on.
                                    lPending = (lLine <> "")
                                    Exit Do
                                Else
                                    'check the property name
                                    lProp = Regex.Replace(lLine, "=.*", "")
                                    lValue = Regex.Replace(lLine, "^[^=]*=", "")

                                    ' Property names are compared case-insensitively; names that
                                    ' are neither FORMAT nor FILE_ENCODING and don't start with
                                    ' COL are ignored.
                                    Select Case lProp.ToUpper()
                                        Case "FORMAT"
                                            ' The value is stored uppercased; only a value
                                            ' starting with DELIMITED is rewritten to the
                                            ' mixed-case "Delimited", the spelling ExportDatabase
                                            ' matches.
                                            lSchemaInfo.Format = lValue.ToUpper
                                            If Left(lSchemaInfo.Format, 9) = "DELIMITED" Then
                                                lSchemaInfo.Separator = Regex.Replace(lValue, "",
                                                                                      "")
                                                lSchemaInfo.Format = "Delimited"
                                            End If
                                        Case "FILE_ENCODING"
                                            lSchemaInfo.FileEncoding = lValue
                                        Case Else
                                            ' Any property whose first three letters are COL in
                                            ' any case defines a column, so COL1, Col2 and
                                            ' COLUMN_X all qualify, in the order they appear.
                                            If Left(lProp, 3).ToUpper = "COL" Then
                                                lColumn = New clsColumn
                                                ' The value is split on single spaces. With fewer
                                                ' than two tokens the index throws, which aborts
                                                ' GetSchemaInfo and makes Open fail.
                                                lColumn.colName = lValue.Split(" ")(0)
                                                lColumn.colDataType = lValue.Split(" ")(1)
                                                If lValue.Split(" ").Length >= 3 Then
                                                    ' The size comes from the third token, or the fourth
                                                    ' when there are four or more. "Name TEXT 10" has 3
                                                    ' tokens, so index Min(3,2)=2 gives "10"; "Name TEXT
                                                    ' x 10" uses index 3, also "10". The string is
                                                    ' converted to Integer on assignment.
                                                    lColumn.colDataSize = lValue.Split(" ")(Math.Min(3, lValue.Split(" ").Length - 1))
                                                Else
                                                    lColumn.colDataSize = 1
                                                End If
                                                lSchemaInfo.Columns.Add(lColumn)
                                            End If
                                    End Select
                                End If
                            Loop
                            'add the entry to the collection of entries
                            AddSchemaTable(lSchemaInfo.TableName, lSchemaInfo)
                            ' Entries are kept even when they define no columns.
                            GetSchemaInfo.Add(lSchemaInfo)
                        Else
                            'ignore the entry
                        End If
                    Loop
                End Using

            Catch ex As Exception
                ' Any exception, a missing Schema.dat included, ends parsing; entries read so far
                ' are discarded because Nothing is returned.
                lErrorMessage = "Unable to read schema info. " & ex.Message
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Handler for DsCommand.Print, attached in Query. It logs each statement only when
        ''' gDatabaseShowInfoMessage is True, and it processes pending window messages so the UI
        ''' keeps responding during long runs.
        ''' </summary>
        Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
            If gDatabaseShowInfoMessage = True Then
                LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
            End If
            Application.DoEvents()
        End Sub

        'Add entries to SchemaTable
        Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean
            Dim lColumn As clsColumn
            Dim lSchemaRow As DataRow

            Try
                If lSchemaInfo.TableName = strTable Then
                    If lSchemaInfo.Columns.Count > 0 Then
                        For Each lColumn In lSchemaInfo.Columns
                            lSchemaRow = lSchemaTable.NewRow()
                            lSchemaRow("Table_type") = "TABLE"
                            lSchemaRow("Table_name") = strTable
                            lSchemaRow("Column_name") = lColumn.colName
                            lSchemaRow("Data_type") = lColumn.colDataType
                            ' Stored through an untyped column, so the width reads back as a
                            ' string in SchemaColumns.
                            lSchemaRow("Column_size") = lColumn.colDataSize

                            lSchemaTable.Rows.Add(lSchemaRow)
                        Next
                    Else
                        lErrorMessage = "No column info for table " & strTable & " in schema file."
                        Return True
                    End If
                Else
                    lErrorMessage = "No schema info for table " & strTable & " in schema file."
                    Return False
                End If
                Return True

            Catch ex As Exception
                lErrorMessage = "Unable to add entry " & strTable & " to schema DataTable. " & ex.Message
                Return False
            End Try
        End Function

        'Create the data table from the schema information
        Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean
            ' Builds an empty typed DataTable from lCurrentSchema, which Query must already have
            ' set to the matching entry; names compare case-insensitively. The new table replaces
            ' the placeholder that Query stored in lDataTable(tableID).
            Dim lColumn As clsColumn

            Try
                If lCurrentSchema.TableName.ToUpper = strTable.ToUpper Then
                    If lCurrentSchema.Columns.Count > 0 Then

                        lDataTable(tableID) = New DataTable(strTable)
                        For Each lColumn In lCurrentSchema.Columns

                            'create the column
                            Select Case lColumn.colDataType.ToUpper
                                Case "TEXT"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.String"))
                                Case "INTEGER"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Int32"))
                                Case "NUMBER"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Double"))
                                Case "DATE"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.DateTime"))
                                Case "BOOL"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Boolean"))
                                Case "BYTE"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Byte"))
                                Case "FLOAT"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Single"))
                                Case "VARCHAR2"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.String"))
                                Case "SHORT"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Int16"))
                                Case "SINGLE"
                                    lDataTable(tableID).Columns.Add(lColumn.colName, System.Type.GetType("System.Single"))
                                Case Else
                            End Select
                        Next
                    Else
                        lErrorMessage = "No columns defined for table " & strTable & " in schema file."
                        Return True
                    End If
                Else
                    lErrorMessage = "No schema info for table " & strTable & " in schema file."
                    Return False
                End If
                Return True

            Catch ex As Exception
                lErrorMessage = "Unable to import schema info for table " & strTable & ". " & ex.Message
                Return False
            End Try
        End Function

        'Import the text file
        Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As System.Text.Encoding) As Boolean
            ' Reads <folder>\<table>.txt line by line into lDataTable(tableID), one row per
            ' non-blank line, using lCurrentSchema for layout and types. A missing file is not an
            ' error: the method returns True and the table stays empty.
            Dim lData() As String
            Dim lCount, lPos As Integer
            Dim lLine As String
            Dim lDataRow As DataRow
            Dim lColumn As clsColumn
            Dim lValue As Object
            Dim lSeparator As String

            Dim lLinecount As Integer

            Dim strDataType As String

            Try
                If File.Exists(lSchemaFolder & "\" & strTable & ".txt") Then
                    'create the table
                    Using objReader As New StreamReader(lSchemaFolder & "\" & strTable & ".txt", fileEncoding)
                        lCount = 0

                        ' TABDELIMITED always splits on a tab, whatever Separator holds; other
                        ' non-FIXED formats split on the schema's separator.
                        lSeparator = lCurrentSchema.Separator
                        If lCurrentSchema.Format.ToUpper = "TABDELIMITED" Then
                            lSeparator = vbTab
                        End If
                        lLinecount = 0
                        Do Until objReader.EndOfStream
                            lLine = objReader.ReadLine
                            lLinecount = lLinecount + 1

                            ' Blank lines are skipped without creating a row.
                            If lLine <> "" Then

                                Select Case lCurrentSchema.Format.ToUpper
                                    Case "FIXED"
                                        lCount = 0
                                        lPos = 0
                                        ' ReDim with the column count as upper bound gives one
                                        ' spare slot, so lData(lCount) stays in range for every
                                        ' column.
                                        ReDim lData(lCurrentSchema.Columns.Count)
                                        For Each lColumn In lCurrentSchema.Columns
                                            'retrieve the data from the line
                                            If lLine.Length >= lPos And lLine.Length >= lPos + lColumn.colDataSize Then

                                                lData(lCount) = lLine.Substring(lPos, lColumn.colDataSize)
                                            ElseIf lLine.Length > lPos And lPos + lColumn.colDataSize > lLine.Length Then
                                                If lPos = 0 Then
                                                    lData(lCount) = lLine
                                                Else
                                                    lData(lCount) = lLine.Substring(lPos)
                                                End If
                                            ElseIf lPos + lColumn.colDataSize > lLine.Length Then
                                                If lPos = 0 Then
                                                    If lLine.Length > 0 Then
                                                        lData(lCount) = lLine
                                                    End If
                                                Else
                                                    lData(lCount) = ""
                                                End If
                                            End If

                                            lPos = lPos + lColumn.colDataSize
                                            lCount = lCount + 1
                                        Next
                                    Case Else
                                        ' Split with CompareMethod.Text matches the separator
                                        ' case-insensitively. ReDim Preserve then pads a short
                                        ' line with Nothing entries or drops fields beyond the
                                        ' schema's columns, so every column has a slot.
                                        lData = Split(lLine, lSeparator, -1, CompareMethod.Text)
                                        ReDim Preserve lData(lCurrentSchema.Columns.Count)
                                End Select

                                ' Fields are matched to columns purely by position: the n-th
                                ' schema column takes lData(n).
                                lCount = 0
                                lDataRow = lDataTable(tableID).NewRow
                                For Each lColumn In lCurrentSchema.Columns
                                    ' lValue only receives TryParse output; the stored value is
                                    ' always converted again from the trimmed text.
                                    lValue = Nothing
                                    'data type

                                    strDataType = lColumn.colDataType.ToUpper
                                    Select Case strDataType
                                        Case "TEXT"
                                            ' Text values are stored untrimmed, so FIXED padding
                                            ' is kept.
                                            lDataRow(lColumn.colName) = lData(lCount)
                                        Case "INTEGER"
                                            ' A value that fails IsNumeric leaves the field
                                            ' DBNull. A value that IsNumeric accepts but
                                            ' Int32.TryParse rejects goes through CInt, which
                                            ' rounds: "1.5" fails TryParse, and CInt gives 2.
                                            If IsNumeric(lData(lCount)) Then
                                                If Int32.TryParse(Trim$(lData(lCount)), lValue) Then
                                                    lDataRow(lColumn.colName) = Convert.ToInt32(Trim$(lData(lCount)))
                                                Else
                                                    lDataRow(lColumn.colName) = CInt(Trim$(lData(lCount)))
                                                End If
                                            End If
                                        Case "NUMBER"
                                            If IsNumeric(lData(lCount)) Then
                                                If Double.TryParse(Trim$(lData(lCount)), lValue) Then
                                                    lDataRow(lColumn.colName) = Convert.ToDouble(Trim$(lData(lCount)))
                                                Else
                                                    lDataRow(lColumn.colName) = CDbl(Trim$(lData(lCount)))
                                                End If
                                            End If
                                        Case "DATE"
                                            ' Text that IsDate rejects leaves the field DBNull.
                                            If IsDate(lData(lCount)) Then
                                                lDataRow(lColumn.colName) = Convert.ToDateTime((Trim$(lData(lCount))))
                                            End If
                                        Case "BOOL"
                                            ' BOOL and BYTE have no guard, so text such as "yes",
                                            ' an empty field, or 300 for a byte throws, and the
                                            ' catch makes the whole import fail.
                                            lDataRow(lColumn.colName) = Convert.ToBoolean(Trim$(lData(lCount)))
                                        Case "BYTE"
                                            lDataRow(lColumn.colName) = Convert.ToByte(Trim$(lData(lCount)))
                                        Case "FLOAT"
                                            If IsNumeric(lData(lCount)) Then
                                                If Single.TryParse(Trim$(lData(lCount)), lValue) Then
                                                    lDataRow(lColumn.colName) = Convert.ToSingle(Trim$(lData(lCount)))
                                                Else
                                                    lDataRow(lColumn.colName) = CSng(Trim$(lData(lCount)))
                                                End If
                                            End If
                                        Case "VARCHAR2"
                                            lDataRow(lColumn.colName) = lData(lCount)
                                        Case "SHORT"
                                            If IsNumeric(lData(lCount)) Then
                                                If Int16.TryParse(Trim$(lData(lCount)), lValue) Then
                                                    lDataRow(lColumn.colName) = Convert.ToInt16(Trim$(lData(lCount)))
                                                Else
                                                    lDataRow(lColumn.colName) = CShort(Trim$(lData(lCount)))
                                                End If
                                            End If
                                        Case "SINGLE"
                                            If IsNumeric(lData(lCount)) Then
                                                If Single.TryParse(Trim$(lData(lCount)), lValue) Then
                                                    lDataRow(lColumn.colName) = Convert.ToSingle(Trim$(lData(lCount)))
                                                Else
                                                    lDataRow(lColumn.colName) = CSng(Trim$(lData(lCount)))
                                                End If
                                            End If
                                        Case Else
                                    End Select
                                    lCount = lCount + 1
                                Next
                                ' Query adds the filled table to lDataSet only after this method
                                ' returns True.
                                lDataTable(tableID).Rows.Add(lDataRow)
                            End If
                        Loop
                    End Using
                End If

                Return True
            Catch ex As Exception
                lErrorMessage = "Unable to import file " & strTable & ". " & ex.Message
                Return False
            End Try
        End Function

        'Export ADO data in dataset to a text file
        Private Function ExportDatabase() As Boolean
            ' Rewrites the text file of every table in lDataSet from its current rows, using that
            ' table's schema entry for format, encoding and column order. Query calls it after a
            ' non-select has changed the DataSet.
            Dim lTable As DataTable
            Dim lRow As DataRow
            Dim lSchema As clsSchemaEntry
            Dim lRecordsLine, lValue As String
            Dim lColumn As clsColumn
            Dim iPad As Integer

            Try
                For Each lTable In lDataSet.Tables
                    lSchema = New clsSchemaEntry

                    ' Schema names compare case-insensitively; the matched entry stays in lSchema
                    ' after Exit For.
                    For Each lSchema In cSchemaInfo
                        If lSchema.TableName.ToUpper = lTable.TableName.ToUpper Then
                            Exit For
                        End If
                    Next
                    ' A table without columns is not rewritten; a table left with no rows is
                    ' written empty.
                    If lTable.Columns.Count > 0 Then
                        ' The file is deleted and recreated, so its previous content is replaced,
                        ' not merged.
                        If File.Exists(lSchemaFolder & "\" & lTable.TableName & ".txt") Then
                            File.Delete(lSchemaFolder & "\" & lTable.TableName & ".txt")
                        End If
                        Using objWriter As New StreamWriter(lSchemaFolder & "\" & lTable.TableName & ".txt", False, Me.GetEncoding(lSchema.FileEncoding))
                            For Each lRow In lTable.Rows
                                lRecordsLine = ""
                                ' Columns are written in schema order; a DataSet column absent
                                ' from the schema is not written.
                                For Each lColumn In lSchema.Columns
                                    ' Format values are compared case-sensitively against the
                                    ' spellings set in GetSchemaInfo. Any other format leaves the
                                    ' line empty, so one empty line is written per row.
                                    Select Case lSchema.Format
                                        Case "Delimited"
                                            lRecordsLine = lRecordsLine & lRow(lColumn.colName).ToString() & lSchema.Separator
                                        Case "TABDELIMITED"
                                            lRecordsLine = lRecordsLine & lRow(lColumn.colName).ToString() & vbTab
                                        Case "FIXED"
                                            lValue = lRow(lColumn.colName).ToString()
                                            ' FIXED values are padded with spaces to the column
                                            ' width: "ab" in a width-5 column becomes "ab   ".
                                            ' Values longer than the width are written in full.
                                            If lValue.Length < lColumn.colDataSize Then
                                                For iPad = 1 To lColumn.colDataSize - lValue.Length
                                                    lValue = lValue & " "
                                                Next
                                            End If
                                            lRecordsLine = lRecordsLine & lValue
                                    End Select
                                Next
                                Select Case lSchema.Format
                                    Case "Delimited"
                                        ' Every delimited value was followed by a separator, so
                                        ' the trailing one is cut: "a;b;" becomes "a;b".
                                        lRecordsLine = Left(lRecordsLine, lRecordsLine.Length - lSchema.Separator.Length)
                                    Case "TABDELIMITED"
                                        lRecordsLine = Left(lRecordsLine, lRecordsLine.Length - vbTab.Length)
                                End Select
                                objWriter.WriteLine(lRecordsLine)
                            Next
                        End Using

                    End If
                Next

                Return True
            Catch ex As Exception
                lErrorMessage = "Unable to write data. " & ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Releases all per-connection data and detaches the Print handler. lOpen becomes False
        ''' even when a step throws, so Query refuses to run until Open is called again.
        ''' </summary>
        Public Sub Close()
            Try
                If lDataTable IsNot Nothing Then
                    lDataTable = Nothing
                End If
                If lDataSet IsNot Nothing Then
                    lDataSet.Clear()
                    lDataSet.Dispose()
                End If
                If lSchemaTable IsNot Nothing Then
                    'empty the schema table
                    lSchemaTable.Clear()
                    'and delete it
                    lSchemaTable.Dispose()
                End If
                'delete any result table
                If lResultTable IsNot Nothing Then
                    lResultTable.Clear()
                    lResultTable.Dispose()
                End If
                'delete the schema Collection
                cSchemaInfo = Nothing

                RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
            Catch ex As Exception
                LogMessage("Attempt to close OpenSchema failed. " & ex.Message, LogMessageEnum.eSystemError, True)
            End Try
            lOpen = False
        End Sub

        ''' <summary>
        ''' Runs one statement against the text tables. It extracts table names, loads each table
        ''' that has a schema entry from its file into a fresh DataSet, and hands the statement to
        ''' QueryADataSet.DsCommand. Non-selects run on the DataSet and are written back with
        ''' ExportDatabase; select results are kept for Read. On failure it returns False with
        ''' ErrorMessage set, except when closed, where only a log message is written.
        ''' </summary>
        Public Function Query(ByVal sqlQuery As String) As Boolean
            Dim sqlMatch, tableMatch As Match
            Dim tableList As Collection
            Dim lStart As DateTime
            Dim lDuration As TimeSpan
            Dim i As Integer

            Try
                If lOpen Then
                    lLastTimeDuration = 0
                    ' Wall-clock start time used for LastDuration.
                    lStart = Now()

                    tableList = New Collection
                    ' Each call starts a fresh DataSet, so tables are always reread from disk
                    ' rather than reused from a previous query.
                    lDataSet = New DataSet

                    ' Every "from <name>" occurrence is collected as a table. Statements without
                    ' "from" are accepted only as create or drop table, so "UPDATE T SET x=1"
                    ' reaches the Else branch and is rejected.
                    If Regex.IsMatch(sqlQuery & " ", "[\s]{1,}from[\s]{1,}[" & vbCrLf & vbTab & "]{0,}", RegexOptions.IgnoreCase) Then
                        For Each sqlMatch In System.Text.RegularExpressions.Regex.Matches(sqlQuery & " ", "[\s]{1,}from[\s]{1,}([A-Za-z0-9_$#]{1,})", RegexOptions.IgnoreCase)
                            tableList.Add(sqlMatch.Groups(1).Value)
                            LogMessage("Processing statement " & sqlMatch.Value & "...", LogMessageEnum.eNormal, True)
                        Next
                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(sqlQuery & " ", "create[\s]{1,}table[\s]{0,}", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then

                        For Each tableMatch In System.Text.RegularExpressions.Regex.Matches(sqlQuery & " ", "create[\s]{1,}table[\s]{0,}([a-z0-9_]{0,})", RegexOptions.IgnoreCase)
                            tableList.Add(tableMatch.Groups(1).Value)
                            LogMessage("Processing statement " & tableMatch.Value & "...", LogMessageEnum.eNormal, True)
                        Next

                    ElseIf System.Text.RegularExpressions.Regex.IsMatch(sqlQuery & " ", "[\s]{1,}drop[\s]{1,}table[\s]{0,}", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                        tableList.Add(System.Text.RegularExpressions.Regex.Replace(sqlQuery & " ", "[\s]{1,}drop[\s]{1,}table[\s]{0,}", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                        LogMessage("Processing statement " & System.Text.RegularExpressions.Regex.Replace(sqlQuery & " ", "[\s]{1,}drop[\s]{1,}table[\s]{0,}", "drop table ", System.Text.RegularExpressions.RegexOptions.IgnoreCase) & "...", LogMessageEnum.eNormal, True)
                    Else
                        lErrorMessage = "Only query statement for reading purposes allowed."
                        Return False
                    End If
                    If tableList.Count > 0 Then
                        ' The upper bound equals the count, so slots 0 to Count-1 are used and one
                        ' is spare. Collection indexes start at 1, hence i - 1.
                        ReDim lDataTable(tableList.Count)

                        'create a Datatable and insert the rows
                        For i = 1 To tableList.Count
                            ' Placeholder under the statement's name. CreateDataTable replaces it
                            ' when a schema entry matches; a name with no entry is never added to
                            ' lDataSet.
                            lDataTable(i - 1) = New DataTable(tableList(i))
                            ' The loop variable is the shared field lCurrentSchema, which
                            ' CreateDataTable and ImportTextfile read, so they must run inside
                            ' this loop after the match.
                            For Each lCurrentSchema In cSchemaInfo
                                If lCurrentSchema.TableName.ToUpper = tableList(i).ToString.ToUpper Then
                                    'import the schema information
                                    If CreateDataTable(tableList(i), i - 1) = False Then
                                        Return False
                                    Else
                                        'import the data
                                        If ImportTextfile(tableList(i), i - 1, GetEncoding(lCurrentSchema.FileEncoding)) = False Then
                                            Return False
                                        Else
                                            lDataSet.Tables.Add(lDataTable(i - 1))
                                            LogMessage("Table " & tableList(i) & " successfully imported.", LogMessageEnum.eNormal, gAutoLog)
                                        End If
                                    End If
                                    Exit For
                                End If
                            Next
                        Next

                        ' Removing first keeps the handler attached once, however many queries
                        ' run; RemoveHandler on a handler that isn't attached has no effect.
                        RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
                        AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline

                        ' Only statements that start with SELECT, after optional whitespace,
                        ' return rows. Everything else, "delete from T" included, runs as a
                        ' non-query, and then every loaded table is written back to its file.
                        If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^[\s]{0,}select[\s]{1,}", RegexOptions.IgnoreCase) Then
                            'drop into database
                            lIsNonquery = True
                            lAffectedRecords = QueryADataSet.DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                            ' Negative counts from ExecuteNonQuery are reported as 0.
                            If lAffectedRecords < 0 Then
                                lAffectedRecords = 0
                            End If
                            If ExportDatabase() = False Then
                                Return False
                            End If
                        Else
                            'select into DataTable
                            lResultTable = QueryADataSet.DsCommand.ExecuteToTable(sqlQuery, lDataSet)
                            If lResultTable IsNot Nothing Then
                                lAffectedRecords = lResultTable.Rows.Count
                            Else
                                lAffectedRecords = 0
                            End If
                            lIsNonquery = False
                        End If
                        If lAffectedRecords < 0 Then
                            lAffectedRecords = 0
                        End If
                        lDuration = Now.Subtract(lStart)
                        ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
                        lLastTimeDuration = CInt(lDuration.TotalMilliseconds)
                        Return True
                    Else
                        lErrorMessage = "No table specified in the statement. Schema should be accessed with prefix"
                        Return False
                    End If
                Else
                    ' ErrorMessage is not updated on this path, only the log.
                    LogMessage("Connection is closed. Command is aborted", LogMessageEnum.eSystemError, True)
                    Return False
                End If
            Catch ex As Exception
                lErrorMessage = "Unable to execute query. " & ex.Message
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Always fails with a message; no file is written.
        ''' </summary>
        Public Function XMLoutput(ByVal XMLfile As String) As Boolean

            lErrorMessage = "XML not supported."
            Return False
        End Function

        ''' <summary>
        ''' Returns the last select result, or Nothing if no select has run; a non-query does not
        ''' reset it.
        ''' </summary>
        Public Function Read() As DataTable
            Return lResultTable
        End Function

        ''' <summary>
        ''' Returns the DataSet of the last query, which holds the tables loaded for it.
        ''' </summary>
        Public Function ReadDataset() As DataSet
            Return lDataSet
        End Function

        ''' <summary>
        ''' Always fails, leaving the reason in ErrorMessage; none of the arguments are read.
        ''' </summary>
        Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, _
                                                ByVal colType() As String, ByVal colSize() As String, _
                                                ByVal colValue() As String, ByVal colDirection() As String, _
                                                ByVal colVariable() As String) As Boolean
            lErrorMessage = "Stored procedures not supported."
            Return False
        End Function

    End Class
