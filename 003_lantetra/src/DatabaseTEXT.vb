' Puts a database-style interface over plain text files: Open reads Schema.txt from SchemaFolder
' into schema entries, and Query loads the bracketed tables named in a SQL statement from their
' <table>.txt files into a fresh DataSet. The statement then runs against that DataSet through
' QueryADataSet.DsCommand, and every statement without SELECT in it is followed by ExportDatabase
' rewriting the loaded tables to disk. State is shared through fields rather than parameters:
' cSchemaInfo and lSchemaTable come from Open, lCurrentSchema is set by Query's matching loop and
' read by CreateDataTable and ImportTextfile, and ExportDatabase reads lDataSet. The expected
' order is SchemaFolder, Open, one or more Query calls with Read or ReadDataset after each, then
' Close; failures are reported as False plus the text in ErrorMessage.
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' ComVisible(False) keeps the class out of COM exposure, and Friend limits it to its own assembly.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseTEXT

    #Region "dbVariables"

    ' System variables

        Public ReadOnly Property LastDuration() As Integer
            Get
                ' Milliseconds that the last successful Query took, covering file import,
                ' execution and any write-back; Query resets it to 0 on an open connection, so a
                ' call that fails afterward leaves 0.
                Return lLastTimeDuration
            End Get
        End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            ' True after a statement without SELECT text went through ExecuteNonQuery, False after
            ' the result-table path; a Query that fails before execution leaves the earlier value.
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            ' For non-queries, the count from ExecuteNonQuery clamped at 0; for SELECTs, the row
            ' count of the result table, or 0 when none came back.
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            ' Each message is prefixed with the name of the step that set it, and nothing ever
            ' clears it, so it can still hold text from an earlier call; AddSchemaTable and
            ' CreateDataTable even set it while returning True.
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' One row per schema column with Type "COLUMN", Table and Column, filled during Open
            ' by AddSchemaTable; it is Nothing before the first Open and is emptied by Close.
            Return lSchemaTable
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
        Get
            ' Every read builds a new, detached table and copies the lSchemaTable rows whose Table
            ' equals strTable, so changes to the result never reach the schema; lSchemaTable only
            ' exists after Open.
            SchemaColumns = New DataTable
            SchemaColumns.Columns.Add("Type")
            SchemaColumns.Columns.Add("Table")
            SchemaColumns.Columns.Add("Column")
            For Each dRowTables As DataRow In lSchemaTable.Rows
                If dRowTables("Table") = strTable Then
                    Dim dRowNew As DataRow = SchemaColumns.NewRow()
                    dRowNew("Type") = "COLUMN"
                    dRowNew("Table") = strTable
                    dRowNew("Column") = dRowTables("Column")
                    SchemaColumns.Rows.Add(dRowNew)
                End If
            Next
        End Get
    End Property

    #End Region

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Public WriteOnly Property SchemaFolder() As String
        Set(ByVal Value As String)
            ' Holds Schema.txt and every <table>.txt data file; all paths are built as this value,
            ' a backslash and the file name.
            lSchemaFolder = Value
        End Set
    End Property

    Public WriteOnly Property Table() As String
        Set(ByVal Value As String)
            lTable = Value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            ' Set True only by a successful Open and back to False by Close; Query refuses to run
            ' while it is False.
            isOpen = lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    #Region "private_dbVariables"

    Private lOpen As Boolean
    Private lSchemaFolder As String
    Private lTable As String
    Private lAffectedRecords As Integer
    Private lErrorMessage As String
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen As Boolean
    Private lSchemaTable As DataTable
    ''' <summary>
    ''' One slot per table name found in the current statement, indexed from 0 in the order the
    ''' names appear; Query sizes it, and CreateDataTable and ImportTextfile fill the slot they are
    ''' given.
    ''' </summary>
    Private lDataTable() As DataTable
    ''' <summary>
    ''' Built new on every Query, filled with the imported tables, handed to DsCommand and then read
    ''' by ExportDatabase to write the files back.
    ''' </summary>
    Private lDataSet As DataSet
    ''' <summary>
    ''' Result of the most recent SELECT; non-query statements leave it as it was, so Read can
    ''' return an older result.
    ''' </summary>
    Private lResultTable As DataTable
    ''' <summary>
    ''' clsSchemaEntry objects in the order their tables appear in Schema.txt; Nothing when reading
    ''' the schema failed.
    ''' </summary>
    Private cSchemaInfo As Collection
    ''' <summary>
    ''' Used as the loop variable of Query's schema search, so CreateDataTable and ImportTextfile
    ''' see the matched entry only when they are called from inside that loop.
    ''' </summary>
    Private lCurrentSchema As clsSchemaEntry

    #End Region

    ''' <summary>
    ''' Empty, as are CommitTransaction and RollbackTransaction: each non-query Query already
    ''' rewrites the table files before it returns, so nothing is left pending to commit or undo.
    ''' </summary>
    Public Sub BeginTransaction()
        'nothing here
    End Sub

    Public Sub CommitTransaction()
        'nothing here
    End Sub

    Public Sub RollbackTransaction()
        'nothing here
    End Sub

    ''' <summary>
    ''' A missing or unreadable Schema.txt makes Open fail. GetSchemaInfo catches the error,
    ''' sets ErrorMessage and returns Nothing, and Open then returns False. Check ErrorMessage after
    ''' opening.
    ''' </summary>
    Public Function Open() As Boolean
        ' Each call builds a new schema table and collection, so opening again after Close reads
        ' Schema.txt from disk again.
        Try
            ' create schematable
            lSchemaTable = New DataTable()
            ' add fields to schemadata table
            lSchemaTable.Columns.Add("Type")
            lSchemaTable.Columns.Add("Table")
            lSchemaTable.Columns.Add("Column")
            ' SchemaFolder must be set before Open, because the schema is read from
            ' <SchemaFolder>\Schema.txt right here. If it cannot be read, Open fails.
            cSchemaInfo = GetSchemaInfo()
            ' GetSchemaInfo catches its own errors and has already stored the reason; the Catch
            ' below only sees exceptions raised outside it.
            If cSchemaInfo Is Nothing Then lOpen = False : Return False
            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = "SqlOpen: " & ex.Message()
            lOpen = False
            Return False
        End Try
    End Function

    Private Function GetEncoding(ByVal strEncoding As String) As System.Text.Encoding
        ' Matches only these exact uppercase names; FileEncoding is stored as written, so "utf-8",
        ' an unknown name or a table without an Encoding line all get Encoding.Default.
        Select Case strEncoding
            Case "UNICODE"
                Return System.Text.Encoding.Unicode
            Case "UNICODE BIG-ENDIAN"
                Return System.Text.Encoding.BigEndianUnicode
            Case "UTF-32"
                Return System.Text.Encoding.UTF32
            Case "UTF-7"
                Return System.Text.Encoding.UTF7
            Case "UTF-8"
                Return System.Text.Encoding.UTF8
            Case "ASCII"
                Return System.Text.Encoding.ASCII
            Case Else
                Return System.Text.Encoding.Default
        End Select
    End Function

    Private Function GetSchemaInfo() As Collection
        'derive schema information from the schema file lying in the same folder as the database
        ' Read the file line by line.
        Try
            ' A table block is a header such as "[Orders]:", then lines of the form
            ' key:value:comment, ended by a blank line; for example "Format:DELIMITED(;):"
            ' followed by "Col1:Id Int32 Width 10:" gives a DELIMITED table with separator ";" and
            ' one Int32 column Id of width 10.
            GetSchemaInfo = New Collection
            Using file As System.IO.StreamReader = New System.IO.StreamReader(lSchemaFolder & "\Schema.txt")
                Dim strLine As String
                Dim lSchemaInfo As clsSchemaEntry
                Dim lKey As String
                Dim lValue As String
                Dim lColumnInfo As clsColumn
                While file.EndOfStream = False
                    ' Lines outside a block that don't match the header pattern, such as text
                    ' before the first header, are skipped.
                    strLine = file.ReadLine()
                    'check for table line
                    If System.Text.RegularExpressions.Regex.IsMatch(strLine, "^\[(?<tabname>.+)\][:](?<encoding>.*)") Then
                        lSchemaInfo = New clsSchemaEntry
                        'get the tablename
                        If System.Text.RegularExpressions.Regex.IsMatch(strLine, "^\[(?<tabname>.+)\][:](?<encoding>.*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                            ' The pattern runs to the end of the line, so replacing it with the
                            ' tabname group leaves only the name: "[Orders]:UTF-8" becomes
                            ' "Orders".
                            lSchemaInfo.TableName = System.Text.RegularExpressions.Regex.Replace(strLine, "^\[(?<tabname>.+)\][:](?<encoding>.*)", "${tabname}", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        Else
                            lSchemaInfo.TableName = System.Text.RegularExpressions.Regex.Replace(strLine, "^\[(?<tabname>.+)\]", "${tabname}")
                        End If
                        'the schema file changes the file extension!
                        lSchemaInfo.TableName = CheckFixSchemaName(lSchemaInfo.TableName)
                        'read the settings of this table up to the next empty line
                        While file.EndOfStream = False
                            ' Only a blank or whitespace-only line or the end of the file ends a
                            ' block, so tables must be separated by a blank line; a header met
                            ' here has one colon, fails the key:value:comment pattern and is
                            ' ignored as a setting.
                            strLine = file.ReadLine()
                            'an empty line ends the table
                            If strLine = "" Or System.Text.RegularExpressions.Regex.IsMatch(strLine, "^[\s]+$") Then
                                Exit While
                            End If
                            ' Both Replace calls need two colons in the line; with fewer, the
                            ' pattern doesn't match and both lKey and lValue hold the whole line,
                            ' and with more, the greedy first group takes every colon except the
                            ' last two.
                            lKey = System.Text.RegularExpressions.Regex.Replace(strLine, "^(?<encoding>.*)[:](?<format>.*)[:](?<comment>.*)", "${encoding}")
                            lValue = System.Text.RegularExpressions.Regex.Replace(strLine, "^(?<encoding>.*)[:](?<format>.*)[:](?<comment>.*)", "${format}")
                            ' Keys are compared in uppercase, so "format" and "Format" both count;
                            ' values keep their case except Format.
                            Select Case lKey.ToUpper
                                Case "FORMAT"
                                    ' set schema information for current table
                                    lSchemaInfo.Format = lValue.ToUpper
                                    ' "DELIMITED(;)" gives Separator ";" from the text between the
                                    ' parentheses and Format "DELIMITED"; "TABDELIMITED" and
                                    ' "FIXEDWIDTH" don't start with DELIMITED and are kept as they
                                    ' are.
                                    If Left(lSchemaInfo.Format, 9) = "DELIMITED" Then
                                        'the separator is given between brackets
                                        lSchemaInfo.Separator = System.Text.RegularExpressions.Regex.Replace(lValue, "^.*[(](?<separator>.+)[)].*$", "${separator}")
                                        lSchemaInfo.Format = "DELIMITED"
                                    End If
                                Case "ENCODING"
                                    lSchemaInfo.FileEncoding = lValue
                                Case Else
                                    'a column line: <column name> <type> ... <size>
                                    If Left(lKey, 3).ToUpper = "COL" Then
                                        lColumnInfo = New clsColumn
                                        ' The value is split on single spaces, so doubled spaces
                                        ' create empty tokens that shift positions; a value with
                                        ' only one token throws here, which makes the whole schema
                                        ' read fail and Open return False.
                                        lColumnInfo.colName = lValue.Split(" "c)(0)
                                        lColumnInfo.colDataType = lValue.Split(" "c)(1)
                                        If lValue.Split(" "c).Length >= 3 Then
                                            ' The size is the fourth token when there are four or
                                            ' more, otherwise the third: "Id Int32 Width 10" gives
                                            ' index Min(3, 3) = 3 and so 10, while "Id Int32 10"
                                            ' gives Min(3, 2) = 2 and also 10; a non-numeric token
                                            ' makes CInt throw and fails the read.
                                            lColumnInfo.colDataSize = CInt(lValue.Split(" "c)(Math.Min(3, lValue.Split(" "c).Length - 1)))
                                        Else
                                            ' Without a size token the width defaults to 1, which
                                            ' matters only for FIXEDWIDTH tables.
                                            lColumnInfo.colDataSize = 1
                                        End If
                                        lSchemaInfo.Columns.Add(lColumnInfo)
                                    End If
                            End Select
                        End While
                        ' The entry is passed together with its own name, so the name check in
                        ' AddSchemaTable passes, and the entry is added to the collection whatever
                        ' that call returns.
                        AddSchemaTable(lSchemaInfo.TableName, lSchemaInfo)
                        GetSchemaInfo.Add(lSchemaInfo)
                    End If
                End While
            End Using
        Catch ex As Exception
            ' Returning Nothing is what makes Open report failure.
            lErrorMessage = "GetSchemaInfo: " & ex.Message()
            GetSchemaInfo = Nothing
        End Try
    End Function

    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
        ' Handles DsCommand's Print event, attached in Query; the statement is logged only when
        ' the global flag is on.
        If gDatabaseShowInfoMessage = True Then
            Call LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
        End If
        ' DoEvents lets the window message queue run between printed statements, so a form can
        ' repaint during a long run.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean
        Try
            ' Each schema column becomes a row with Type "COLUMN"; a table without columns adds no
            ' rows, and only the message records it.
            If lSchemaInfo.TableName = strTable Then
                If lSchemaInfo.Columns.Count > 0 Then
                    For Each lClmInfo As clsColumn In lSchemaInfo.Columns
                        Dim dRowNew As DataRow = lSchemaTable.NewRow()
                        dRowNew("Type") = "COLUMN"
                        dRowNew("Table") = strTable
                        dRowNew("Column") = lClmInfo.colName
                        lSchemaTable.Rows.Add(dRowNew)
                    Next
                Else
                    lErrorMessage = "AddSchemaTable: table '" & strTable & "' doesn't contain any column information"
                    Return True
                End If
            Else
                lErrorMessage = "AddSchemaTable: type '" & strTable & "' not found"
                Return False
            End If
            Return True
        Catch ex As Exception
            lErrorMessage = "AddSchemaTable: " & strTable & ": " & ex.Message()
            Return False
        End Try
    End Function

    Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean
        Try
            ' The name is compared case-insensitively with the entry Query's loop is on.
            If lCurrentSchema.TableName.ToUpper = strTable.ToUpper Then
                If lCurrentSchema.Columns.Count > 0 Then
                    ' Replaces the untyped placeholder table that Query put in the same slot.
                    lDataTable(tableID) = New DataTable(strTable)
                    For Each lClmInfo As clsColumn In lCurrentSchema.Columns
                        ' DATETIME and TIME both become DateTime columns, and INT16 and I2 both
                        ' become Int16; type names are compared in uppercase.
                        Select Case lClmInfo.colDataType.ToUpper
                            Case "STRING"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.String"))
                            Case "INT32"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Int32"))
                            Case "INT16", "I2" 'Int16 and I1 can be both, so I2 is for Int16 and I1 for Byte
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Int16"))
                            Case "INT64"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Int64"))
                            Case "I1"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Byte"))
                            Case "R4"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Single"))
                            Case "R8"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Double"))
                            Case "BOOLEAN"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.Boolean"))
                            Case "DATETIME"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.DateTime"))
                            Case "TIME"
                                lDataTable(tableID).Columns.Add(lClmInfo.colName, System.Type.GetType("System.DateTime"))
                            Case Else
                                ' An unknown type creates no DataColumn; ImportTextfile has no
                                ' branch for it either, so its field is skipped while the field
                                ' position still moves on.
                                Continue For
                        End Select
                    Next
                Else
                    ' With no columns defined, the message is set but True is returned, and the
                    ' slot keeps the column-less placeholder from Query.
                    lErrorMessage = "createDataTable: table '" & strTable & "' doesn't contain any column information"
                    Return True
                End If
            Else
                lErrorMessage = "AddSchemaTable: type '" & strTable & "' not found"
                Return False
            End If
            Return True
        Catch ex As Exception
            lErrorMessage = "createDataTable: " & strTable & ": " & ex.Message()
            Return False
        End Try
    End Function

    Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As System.Text.Encoding) As Boolean
        Try
            'use the schemainfo to setup the import
            ' The files are to be placed in the schema folder!
            If File.Exists(lSchemaFolder & "\" & strTable & ".txt") Then
                Using file As System.IO.StreamReader = New System.IO.StreamReader(lSchemaFolder & "\" & strTable & ".txt", fileEncoding)
                    Dim strLine As String
                    Dim lineCount As Integer
                    Dim tableData() As String
                    Dim columnID As Integer = 0
                    ' DELIMITED tables use the separator from the schema; TABDELIMITED always uses
                    ' a tab, set just below.
                    Dim separator As String = lCurrentSchema.Separator
                    Dim lineSize As Integer
                    Dim lColumnInfo As clsColumn
                    If lCurrentSchema.Format.ToUpper = "TABDELIMITED" Then
                        ' a tab delimited file always uses a tab as separator
                        separator = vbTab
                    End If
                    lineCount = 0
                    'loop through all lines on the file
                    While file.EndOfStream = False
                        strLine = file.ReadLine()
                        lineCount += 1
                        'skip empty lines
                        If strLine <> "" Then
                            Select Case lCurrentSchema.Format.ToUpper
                                Case "FIXEDWIDTH"
                                    'current schema describes a FIXEDWIDTH text file
                                    columnID = 0
                                    lineSize = 0
                                    ' ReDim takes an upper bound, so Count columns give Count + 1
                                    ' slots, one spare.
                                    ReDim tableData(lCurrentSchema.Columns.Count)
                                    For Each lColumnInfo In lCurrentSchema.Columns
                                        ' lineSize is the running start offset of the current
                                        ' field. With widths 5, 3 and 4 and the line "ABCDEFG",
                                        ' the first field is "ABCDE", the second starts at 5 but
                                        ' needs 8 characters, so it takes the rest, "FG", and the
                                        ' third starts at 8, past the end, so it gets "".
                                        If strLine.Length >= lineSize And strLine.Length >= lineSize + lColumnInfo.colDataSize Then
                                            'normal situation
                                            tableData(columnID) = strLine.Substring(lineSize, lColumnInfo.colDataSize)
                                        ElseIf strLine.Length > lineSize And lineSize + lColumnInfo.colDataSize > strLine.Length Then
                                            'missing end, so take rest of string
                                            If lineSize = 0 Then
                                                tableData(columnID) = strLine
                                            Else
                                                tableData(columnID) = strLine.Substring(lineSize)
                                            End If
                                        Else
                                            If lineSize + lColumnInfo.colDataSize > strLine.Length Then
                                                'last record, not long enough
                                                If lineSize = 0 Then
                                                    If strLine.Length > 0 Then
                                                        tableData(columnID) = strLine
                                                    End If
                                                Else
                                                    tableData(columnID) = ""
                                                End If
                                            End If
                                        End If
                                        lineSize += lColumnInfo.colDataSize
                                        columnID += 1
                                    Next
                                Case Else
                                    'it should be a separated text file
                                    ' resize the array so it always has a null value at the end and will not break 
                                    ' with our later functions
                                    tableData = Split(strLine, separator, -1, CompareMethod.Text)
                                    ReDim Preserve tableData(lCurrentSchema.Columns.Count)
                            End Select
                            ' The second pass converts field by field in schema column order, with
                            ' columnID as the position in tableData.
                            columnID = 0
                            Dim lRow As DataRow = lDataTable(tableID).NewRow
                            Dim x As Object
                            Dim lDataType As String
                            For Each lColumnInfo In lCurrentSchema.Columns
                                x = Nothing
                                lDataType = lColumnInfo.colDataType.ToUpper
                                Select Case lDataType
                                    Case "STRING"
                                        ' Strings are stored untrimmed, padding included.
                                        lRow(lColumnInfo.colName) = tableData(columnID)
                                    Case "INT32"
                                        ' For numeric types, a field that isn't numeric, or is
                                        ' missing, is left unset, so that column stays DBNull in
                                        ' the new row.
                                        If IsNumeric(tableData(columnID)) Then
                                            If Int32.TryParse(Trim(tableData(columnID)), x) = True Then
                                                lRow(lColumnInfo.colName) = Convert.ToInt32(Trim(tableData(columnID)))
                                            Else
                                                lRow(lColumnInfo.colName) = CType(Trim(tableData(columnID)), Integer)
                                            End If
                                        End If
                                    Case "INT16" 'Int16 and I1 can be both, so I2 is for Int16 and I1 for Byte
                                        If IsNumeric(tableData(columnID)) Then
                                            If Int16.TryParse(Trim(tableData(columnID)), x) = True Then
                                                lRow(lColumnInfo.colName) = Convert.ToInt16(Trim(tableData(columnID)))
                                            Else
                                                lRow(lColumnInfo.colName) = CType(Trim(tableData(columnID)), Int16)
                                            End If
                                        End If
                                    Case "I2" 'Int16 and I1 can be both, so I2 is for Int16 and I1 for Byte
                                        If IsNumeric(tableData(columnID)) Then
                                            If Single.TryParse(Trim(tableData(columnID)), x) = True Then
                                                lRow(lColumnInfo.colName) = Convert.ToSingle(Trim(tableData(columnID)))
                                            Else
                                                lRow(lColumnInfo.colName) = CType(Trim(tableData(columnID)), Single)
                                            End If
                                        End If
                                    Case "I1"
                                        ' I1 and BOOLEAN have no guard: an empty or invalid field
                                        ' throws, which ends the import and makes Query return
                                        ' False. Convert.ToBoolean accepts only "True" or "False"
                                        ' in any case.
                                        lRow(lColumnInfo.colName) = Convert.ToByte(Trim(tableData(columnID)))
                                    Case "R4"
                                        If IsNumeric(tableData(columnID)) Then
                                            If Single.TryParse(Trim(tableData(columnID)), x) = True Then
                                                lRow(lColumnInfo.colName) = Convert.ToSingle(Trim(tableData(columnID)))
                                            Else
                                                lRow(lColumnInfo.colName) = CType(Trim(tableData(columnID)), Single)
                                            End If
                                        End If
                                    Case "R8"
                                        If IsNumeric(tableData(columnID)) Then
                                            If Double.TryParse(Trim(tableData(columnID)), x) = True Then
                                                lRow(lColumnInfo.colName) = Convert.ToDouble(Trim(tableData(columnID)))
                                            Else
                                                lRow(lColumnInfo.colName) = CType(Trim(tableData(columnID)), Double)
                                            End If
                                        End If
                                    Case "BOOLEAN"
                                        lRow(lColumnInfo.colName) = Convert.ToBoolean(Trim(tableData(columnID)))
                                    Case "DATETIME"
                                        ' IsDate checks the raw field, and the trimmed text is
                                        ' converted.
                                        If IsDate(tableData(columnID)) Then
                                            lRow(lColumnInfo.colName) = Convert.ToDateTime(Trim(tableData(columnID)))
                                        End If
                                    Case "TIME"
                                        If Trim(tableData(columnID)) <> "" Then
                                            ' TIME stores the untrimmed text, and only when it
                                            ' isn't blank.
                                            lRow(lColumnInfo.colName) = tableData(columnID)
                                        End If
                                End Select
                                columnID += 1
                            Next
                            ' Every non-empty line adds a row, even if all of its fields were left
                            ' unset.
                            lDataTable(tableID).Rows.Add(lRow)
                        End If
                    End While
                End Using
            Else
                'no file found, so no data
            End If
            ' Also reached when the file is missing, so the caller can't tell an absent file from
            ' one with no rows.
            Return True
        Catch ex As Exception
            lErrorMessage = "ImportTextfile: " & strTable & ": " & ex.Message()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes every table in lDataSet back to its text file using that table's schema entry. Tables
    ''' without columns are not written.
    ''' </summary>
    Private Function ExportDatabase() As Boolean
        'Uses the schema information to write all datatables to a textfile
        Try
            Dim lSchemaInfo As clsSchemaEntry
            For Each dTable As DataTable In lDataSet.Tables
                lSchemaInfo = New clsSchemaEntry()
                ' Stops on the first schema entry whose name matches, ignoring case.
                For Each lSchemaInfo In cSchemaInfo
                    If lSchemaInfo.TableName.ToUpper = dTable.TableName.ToUpper Then
                        Exit For
                    End If
                Next

                'skip tables without columns
                If dTable.Columns.Count > 0 Then
                    ' The file is removed and written again in full from the DataSet, so rows
                    ' deleted by the statement are gone from disk too.
                    If File.Exists(lSchemaFolder & "\" & dTable.TableName & ".txt") Then
                        File.Delete(lSchemaFolder & "\" & dTable.TableName & ".txt")
                    End If
                    'Foreach record in the data table, write as required.
                    'each file can have it's own format:
                    'this allows backwards compatibility, even between products.
                    Using file As System.IO.StreamWriter = New StreamWriter(lSchemaFolder & "\" & dTable.TableName & ".txt", False, GetEncoding(lSchemaInfo.FileEncoding))
                        Dim lRowText As String
                        Dim lColumnInfo As clsColumn
                        Dim strVariable As String
                        Dim I As Integer
                        For Each dRow As DataRow In dTable.Rows
                            lRowText = ""
                            For Each lColumnInfo In lSchemaInfo.Columns
                                ' Format was stored in uppercase by GetSchemaInfo, so these exact
                                ' comparisons match it.
                                Select Case lSchemaInfo.Format
                                    Case "DELIMITED"
                                        ' Each value is written through ToString, so DBNull fields
                                        ' become empty text between separators.
                                        lRowText &= dRow(lColumnInfo.colName).ToString() & lSchemaInfo.Separator
                                    Case "TABDELIMITED"
                                        lRowText &= dRow(lColumnInfo.colName).ToString() & vbTab
                                    Case "FIXEDWIDTH"
                                        strVariable = dRow(lColumnInfo.colName).ToString()
                                        ' Values are padded with spaces or cut to the column
                                        ' width: with width 5, "AB" becomes "AB   " and "ABCDEFG"
                                        ' becomes "ABCDE".
                                        If strVariable.Length < lColumnInfo.colDataSize Then
                                            For I = 1 To lColumnInfo.colDataSize - strVariable.Length
                                                strVariable &= " "
                                            Next
                                        ElseIf strVariable.Length > lColumnInfo.colDataSize Then
                                            strVariable = strVariable.Substring(0, lColumnInfo.colDataSize)
                                        End If
                                        lRowText &= strVariable
                                    Case Else
                                        'not implemented at the moment
                                End Select
                            Next
                            Select Case lSchemaInfo.Format
                                Case "DELIMITED"
                                    ' Removes the separator added after the last field: with ";"
                                    ' the text "a;b;c;" becomes "a;b;c".
                                    lRowText = Left(lRowText, lRowText.Length - lSchemaInfo.Separator.Length)
                                Case "TABDELIMITED"
                                    lRowText = Left(lRowText, lRowText.Length - vbTab.Length)
                                Case Else
                                    'not implemented at the moment
                            End Select
                            ' WriteLine ends each row with a line break, so one row becomes one
                            ' line, which is how ImportTextfile reads it back.
                            file.WriteLine(lRowText)
                        Next
                    End Using
                End If
            Next
            ExportDatabase = True
        Catch ex As Exception
            lErrorMessage = "SqlPostText: " & ex.Message()
            ExportDatabase = False
        End Try
    End Function

    Public Sub Close()
        Try
            ' close resources
            If lDataTable IsNot Nothing Then
                ' Close drops the table array, empties and disposes the DataSet, schema and result
                ' tables, and releases the schema entries.
                lDataTable = Nothing
            End If
            If lDataSet IsNot Nothing Then
                lDataSet.Clear()
                lDataSet.Dispose()
            End If
            If lSchemaTable IsNot Nothing Then
                lSchemaTable.Clear()
                lSchemaTable.Dispose()
            End If
            If lResultTable IsNot Nothing Then
                lResultTable.Clear()
                lResultTable.Dispose()
            End If
            cSchemaInfo = Nothing
            ' Detaches the Print handler so that a later Open and Query on this instance don't log
            ' each statement twice.
            RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
        Catch ex As Exception
            LogMessage("SqlClose: " & ex.Message, LogMessageEnum.eSystemError, True)
        End Try
        ' Set outside the Try, so the object counts as closed even when releasing a resource
        ' threw.
        lOpen = False
    End Sub

    Public Function Query(ByVal sqlQuery As String) As Boolean

        'strongly adapted for text files only

        ' ******************************************************************
        ' Name: Query()
        ' Purpose: This function handles all SQL queries to the database.
        ' Inputs: sqlQuery (string containing the sql statement)
        ' ******************************************************************

        Try
            If lOpen Then
                'check if connection is open
                lLastTimeDuration = 0
                'start a timer to measure the queryTime
                Dim dtStart As Date
                dtStart = Now()
                'we need to check for the schema text and replace this text with the correct column or table name
                Dim lDataTableNames As Collection
                ' find the table by checking the schema information
                ' create collection
                lDataTableNames = New Collection
                ' A new DataSet on every call, so a DataSet taken from ReadDataset earlier no
                ' longer follows later queries.
                lDataSet = New DataSet
                'check for the db schema text in the from or join
                If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery & " ", "(?<fromorjoin>(?<TABname>\[)?(from|join)(?<!\])\s(?<tabname>\[.+\])(?!\])\s)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' we need to find the table by checking the schema information
                    'loop through all result sets
                    Dim MatchesFromJoin As MatchCollection = System.Text.RegularExpressions.Regex.Matches(sqlQuery & " ", "(from|join)\s\[(?<tabname>.+?)\]\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    For Each nMatch As System.Text.RegularExpressions.Match In MatchesFromJoin
                        'Add match string
                        lDataTableNames.Add(nMatch.Groups("tabname").Value)
                        LogMessage("added " & nMatch.Value & " to be replaced", LogMessageEnum.eNormal, True)
                    Next
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(sqlQuery & " ", "^\s*[;\s]*ALTER\s+TABLE\s+(?<tabname>\[.+\])(?<alter>.+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    Dim MatchesTable As MatchCollection = System.Text.RegularExpressions.Regex.Matches(sqlQuery & " ", "^\s*[;\s]*ALTER\s+TABLE\s+(?<tabname>\[.+\])(?<alter>.+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    For Each nMatch As System.Text.RegularExpressions.Match In MatchesTable
                        'Add match string Col(0)
                        lDataTableNames.Add(nMatch.Value)
                        LogMessage("added " & nMatch.Value & " to be replaced", LogMessageEnum.eNormal, True)
                    Next
                ElseIf System.Text.RegularExpressions.Regex.IsMatch(sqlQuery & " ", "[;\s]*\s*CREATE\s+TABLE\s+(?<tabname>\[.+\])(?<create>\s*\()(.+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    'We need to create a new datatable, by copying the schema information
                    lDataTableNames.Add(System.Text.RegularExpressions.Regex.Replace(sqlQuery & " ", "[;\s]*\s*CREATE\s+TABLE\s+(?<tabname>\[.+\]).(?<create>.+)", "${tabname}", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                    LogMessage("added " & "create: " & System.Text.RegularExpressions.Regex.Replace(sqlQuery & " ", "[;\s]*[;\s]*\s*CREATE\s+TABLE\s+(?<tabname>\[.+\]).(?<create>.+)", "${tabname}", System.Text.RegularExpressions.RegexOptions.IgnoreCase) & " to be replaced", LogMessageEnum.eNormal, True)
                Else
                    lErrorMessage = "CommandArguments.Database doesn't contain a Table option that matches the schema information: FROM '" & sqlQuery & "'"
                    Query = False
                    Exit Function
                End If
                'start importing data files
                If lDataTableNames.Count > 0 Then
                    'it is an select or other action that depends on a available datatable

                    ReDim lDataTable(lDataTableNames.Count)
                    'now import these datatables from the text files. That is, if they exist:
                    Dim intCount As Integer
                    For intCount = 1 To lDataTableNames.Count
                        ' A placeholder named after the table; if no schema entry has that name,
                        ' it is never added to the DataSet and the statement runs without that
                        ' table.
                        lDataTable(intCount - 1) = New DataTable(lDataTableNames(intCount))
                        'Get the schema information
                        For Each lCurrentSchema In cSchemaInfo
                            If lCurrentSchema.TableName.ToUpper = lDataTableNames(intCount).ToString.ToUpper Then
                                'Now add the schema information
                                If Not CreateDataTable(lDataTableNames(intCount), intCount - 1) Then
                                    'there is no table
                                    Return False
                                End If
                                'Now import the datatable data
                                If ImportTextfile(lDataTableNames(intCount), intCount - 1, GetEncoding(lCurrentSchema.FileEncoding)) Then
                                    ' A table named twice in one statement, as in a self-join, is
                                    ' loaded twice, and the second Tables.Add throws on the
                                    ' duplicate name, which the outer Catch turns into False.
                                    lDataSet.Tables.Add(lDataTable(intCount - 1))
                                    LogMessage("Added datatable " & lDataTableNames(intCount) & " to the dataset", LogMessageEnum.eNormal, gAutoLog)
                                Else
                                    Return False
                                End If
                            Else
                                Continue For
                            End If
                            Exit For
                        Next
                    Next

                    'Gather actual record data from tables.
                    RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
                    ' Removing before adding keeps exactly one subscription of this handler,
                    ' however many times Query runs.
                    AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline

                    ' This match ignores case and looks anywhere in the text. Only statements
                    ' containing "SELECT" in any case take the result-table path. Every other
                    ' statement runs as a non-query and triggers ExportDatabase.
                    If Not Regex.IsMatch(sqlQuery, "SELECT", RegexOptions.IgnoreCase) Then

                        lIsNonquery = True
                        ' As a result, "DELETE FROM [T] WHERE Name = 'Selection'" would take the
                        ' SELECT path, because "Selection" contains SELECT, and nothing would be
                        ' written back.
                        lAffectedRecords = QueryADataSet.DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                        If lAffectedRecords < 0 Then lAffectedRecords = 0

                        ' Every loaded table with columns is rewritten, whether or not the
                        ' statement changed it.
                        If Not ExportDatabase() Then
                            Query = False
                            Exit Function
                        End If
                    Else
                        'if it is a query, read into a datatable
                        lResultTable = QueryADataSet.DsCommand.ExecuteToTable(sqlQuery, lDataSet)

                        If lResultTable IsNot Nothing Then
                            lAffectedRecords = lResultTable.Rows.Count
                        Else
                            lAffectedRecords = 0
                        End If

                        lIsNonquery = False

                    End If
                    If lAffectedRecords < 0 Then lAffectedRecords = 0

                    'timer duration
                    Dim elapsedTime As TimeSpan = Now.Subtract(dtStart)
                    ' retrieve duration in milliseconds
                    lLastTimeDuration = CInt(elapsedTime.TotalMilliseconds)
                    Query = True
                Else
                    lErrorMessage = "CommandArguments.Database doesn't contain a (valid) Table option: FROM '" & sqlQuery & "'"
                    Query = False
                End If
            Else
                LogMessage("Could not execute the query because the Database is not open", LogMessageEnum.eSystemError, True)
                Query = False
            End If
        Catch ex As Exception
            ' Exceptions from DsCommand, from Tables.Add or from name lookups all end here with
            ' the "SqlQuery" prefix.
            lErrorMessage = "SqlQuery: " & ex.Message()
            Query = False
        End Try

    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Not supported by the text backend: like RunStoredProcedure, it sets ErrorMessage and
        ' returns False.
        lErrorMessage = "Method not implemented"
        Return False
    End Function

    Public Function Read() As DataTable
        ' Nothing until the first SELECT, and then that SELECT's table until another SELECT
        ' replaces it; Close empties it.
        Read = lResultTable
    End Function
    Public Function ReadDataset() As DataSet
        ' The DataSet of the last Query, including tables changed by a non-query after they were
        ' written back.
        ReadDataset = lDataSet
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Method not implemented"
        Return False
    End Function

    Private Class clsColumn
        ''' <summary>
        ''' Column name as written in the schema; the imported DataTable columns use it, so it must
        ''' be unique within a table.
        ''' </summary>
        Public colName As String
        ''' <summary>
        ''' Type token from the schema, compared in uppercase by CreateDataTable, ImportTextfile and
        ''' nowhere else.
        ''' </summary>
        Public colDataType As String
        ''' <summary>
        ''' Width in characters for FIXEDWIDTH reads and writes; 1 when the schema line has fewer
        ''' than three tokens.
        ''' </summary>
        Public colDataSize As Integer
    End Class

    Private Class clsSchemaEntry
        ''' <summary>
        ''' Name taken from the header and passed through CheckFixSchemaName; it is compared
        ''' case-insensitively with the names found in a statement.
        ''' </summary>
        Public TableName As String
        ''' <summary>
        ''' Encoding name as written in the schema, resolved by GetEncoding for both reading and
        ''' writing.
        ''' </summary>
        Public FileEncoding As String
        ''' <summary>
        ''' Set only for DELIMITED formats, from the text between the parentheses.
        ''' </summary>
        Public Separator As String
        ''' <summary>
        ''' Uppercase after parsing: "DELIMITED", "TABDELIMITED", "FIXEDWIDTH" or another value,
        ''' which import treats as delimited and export leaves unformatted.
        ''' </summary>
        Public Format As String
        ''' <summary>
        ''' clsColumn objects in schema order; that order sets the field positions in both
        ''' directions.
        ''' </summary>
        Public Columns As New Collection
    End Class

End Class
