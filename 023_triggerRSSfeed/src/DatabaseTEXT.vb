' Loads tables kept as text files in one folder into an in-memory DataSet, runs SQL on them
' through QueryADataSet.DsCommand, and rewrites the text files after a statement that does not
' start with SELECT. Open must run first: it reads schema.ini from the folder set through
' SchemaFolder and fills cSchemaInfo and lSchemaTable. Query then takes the table names from the
' FROM clause, builds one typed DataTable per name with CreateDataTable and fills it with
' ImportTextfile. Both of those read the shared field lCurrentSchema, which Query's loop points at
' the matching schema entry. Select results are kept for Read, while other statements end in
' ExportDatabase; Close releases the tables and clears the open flag.
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Most methods report failure by setting lErrorMessage and returning False rather than throwing,
''' so callers read ErrorMessage after a False result.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseTEXT
    '  class DatabaseTEXT
    ' ----------------------------------------------------------------------------
    ' Purpose   : This class implements all database functions for a textfile
    '             using a schema file.
    '-----------------------------------------------------------------------------

    Private Class clsColumn
        ''' <summary>
        ''' Column name as written in the schema line; it is also the DataTable column name and the
        ''' key used when rows are filled and written.
        ''' </summary>
        Public colName As String
        ''' <summary>
        ''' Type keyword, matched after ToUpper in CreateDataTable and ImportTextfile; a keyword
        ''' outside their lists gets no DataTable column and is skipped when rows are filled.
        ''' </summary>
        Public colDataType As String
        ''' <summary>
        ''' Width in characters, used to slice FIXED lines on import and to pad FIXED values on
        ''' export; it is 1 when the schema line gives fewer than three words.
        ''' </summary>
        Public colDataSize As Integer
    End Class

    ''' <summary>
    ''' One bracketed section of schema.ini, describing one table and its text file.
    ''' </summary>
    Private Class clsSchemaEntry
        Public TableName As String
        ''' <summary>
        ''' Encoding name kept as written and resolved by GetEncoding, both when reading and when
        ''' writing, so a file is written back in the encoding it was read with.
        ''' </summary>
        Public FileEncoding As String
        ''' <summary>
        ''' Set only when Format is DELIMITED; CSV uses a fixed "|" and FIXED uses column widths
        ''' instead.
        ''' </summary>
        Public Separator As String
        ''' <summary>
        ''' Upper-cased value of the Separator key, for example FIXED or CSV, or exactly DELIMITED;
        ''' it stays Nothing when the section has no Separator line.
        ''' </summary>
        Public Format As String
        ''' <summary>
        ''' clsColumn objects in the order their lines appear; that order fixes each field's
        ''' position in a delimited line and its offset in a fixed line.
        ''' </summary>
        Public Columns As New Collection
    End Class

    Private dbConnectTimeout As Integer     ' Timeout value [s] for connecting to database
    Private dbQueryTimeout As Integer       ' Timeout value [s] for running database query's
    ''' <summary>
    ''' Query checks this flag before doing any work; Close clears it.
    ''' </summary>
    Private lOpen As Boolean                ' Database connection successful and open
    Private lSchemaFolder As String         ' Folder of the database schema file and the text files
    Private lTable As String                ' Table on which all actions are done
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    ''' <summary>
    ''' Set by Query: True when the statement did not start with SELECT and ran through
    ''' ExecuteNonQuery.
    ''' </summary>
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last successful Query; Query resets it to 0 first, so a failed
    ''' query reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen As Boolean

    ''' <summary>
    ''' One row per column of every schema table, with fields TableName, Reference (always "1:M")
    ''' and Field, filled by AddSchemaTable while Open runs.
    ''' </summary>
    Private lSchemaTable As DataTable
    ''' <summary>
    ''' Per-query array; slot i-1 holds the table for the i-th name taken from the FROM clause.
    ''' </summary>
    Private lDataTable() As DataTable
    ''' <summary>
    ''' Rebuilt by every Query, so each query reloads the text files from disk; ExportDatabase
    ''' writes its tables back.
    ''' </summary>
    Private lDataSet As DataSet
    ''' <summary>
    ''' Result of the last select. The non-select path does not touch it, so Read can still return
    ''' an earlier select's result.
    ''' </summary>
    Private lResultTable As DataTable

    ''' <summary>
    ''' clsSchemaEntry objects from schema.ini; Nothing when reading the schema failed or after
    ''' Close.
    ''' </summary>
    Private cSchemaInfo As Collection
    ''' <summary>
    ''' Set as the loop variable in Query and read by CreateDataTable and ImportTextfile, which take
    ''' their columns, format, separator and widths from it.
    ''' </summary>
    Private lCurrentSchema As clsSchemaEntry

    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = lSchemaTable
        End Get
    End Property

    ''' <summary>
    ''' Builds a new table with columns Table, Label and Values. It holds one row per schema field
    ''' of strTable, with Table always "Fields", Label the table name and Values the field name.
    ''' lSchemaTable is created by Open, so Open must have run first.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
        Get
            Dim dtbTable As DataTable
            Dim dtrRow As DataRow

            dtbTable = New DataTable
            dtbTable.Columns.Add("Table")
            dtbTable.Columns.Add("Label")
            dtbTable.Columns.Add("Values")
            For Each dtrRow In lSchemaTable.Rows
                If dtrRow("TableName") = strTable Then
                    Dim dtrField As DataRow
                    dtrField = dtbTable.NewRow
                    dtrField("Table") = "Fields"
                    dtrField("Label") = strTable
                    dtrField("Values") = dtrRow("Field")
                    dtbTable.Rows.Add(dtrField)
                End If
            Next dtrRow
            SchemaColumns = dtbTable
        End Get
    End Property

    ''' <summary>
    ''' Folder holding schema.ini and one &lt;table&gt;.txt per table; paths are built by appending
    ''' "\" and the file name, so the value is given without a trailing backslash.
    ''' </summary>
    Public WriteOnly Property SchemaFolder() As String
        Set(ByVal Value As String)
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
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal ConnectTimeout As Integer)
            dbConnectTimeout = ConnectTimeout
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal QueryTimeout As Integer)
            dbQueryTimeout = QueryTimeout
        End Set
    End Property

    Public Sub BeginTransaction()

    End Sub

    Public Sub CommitTransaction()

    End Sub

    Public Sub RollbackTransaction()

    End Sub

    Public Function Open() As Boolean
        '------------------------------------------------------------------------
        ' Purpose   : This function reads the schema file
        '-----------------------------------------------------------------------
        Try
            ' A new schema table on each Open, so reopening does not add to rows from an earlier
            ' Open.
            lSchemaTable = New DataTable

            lSchemaTable.Columns.Add("TableName")
            lSchemaTable.Columns.Add("Reference")
            lSchemaTable.Columns.Add("Field")

            ' Read errors are caught inside GetSchemaInfo. It returns Nothing and sets
            ' lErrorMessage instead of reaching the Catch below; Open then fails.
            cSchemaInfo = GetSchemaInfo()
            If cSchemaInfo Is Nothing Then lOpen = False : Return False

            lOpen = True
            Return True
        Catch Excp As Exception
            lErrorMessage = "Database.Open() error: " & Excp.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps the FileEncoding text of the schema to an Encoding. A name not listed, including a
    ''' missing one, gives Encoding.Default, the system's ANSI code page.
    ''' </summary>
    Private Function GetEncoding(ByVal strEncoding As String) As System.Text.Encoding
        Select Case strEncoding
            Case "ASCII" : Return System.Text.ASCIIEncoding.ASCII
            Case "unicodeFFFE" : Return System.Text.UnicodeEncoding.BigEndianUnicode
            Case "utf-16" : Return System.Text.UnicodeEncoding.Unicode
            Case "utf-32" : Return System.Text.UTF32Encoding.UTF32
            Case "utf-7" : Return System.Text.UTF7Encoding.UTF7
            Case "utf-8" : Return System.Text.UTF8Encoding.UTF8
            Case Else : Return System.Text.ASCIIEncoding.Default
        End Select
    End Function

    ''' <summary>
    ''' schema.ini is read line by line. A line containing a bracket starts a section, and the lines
    ''' after it are key=value entries until a blank line, a line starting with ';' or the end of
    ''' the file.
    ''' </summary>
    Private Function GetSchemaInfo() As Collection
        '--------------------------------------------------------------------------
        ' Purpose    : This function retrieves all schema info from the
        '              texbased database schema file
        '--------------------------------------------------------------------------
        Dim strLine As String
        Dim lSchemaInfo As clsSchemaEntry
        Dim strColumn As String
        Dim lColumnInfo As clsColumn
        Dim strFormat As String

        Try
            ' Entries are added as sections are parsed; any exception discards them all and
            ' returns Nothing.
            GetSchemaInfo = New Collection
            ' A missing schema.ini throws here, which the Catch turns into Nothing and an error
            ' message, so Open fails.
            Using srReader As New StreamReader(lSchemaFolder & "\" & "schema.ini")
                While Not srReader.EndOfStream
                    strLine = srReader.ReadLine
                    ' Lines before the first bracketed line are skipped, because only a header
                    ' line starts a section.
                    If System.Text.RegularExpressions.Regex.IsMatch(strLine, "[\[\]]") Then
                        lSchemaInfo = New clsSchemaEntry
                        ' A header in the "[TABLE = name]" form is rewritten with a fixed
                        ' lowercase "table=" keyword and keeps its brackets; any other header
                        ' loses its brackets, so [News] gives News. Both are then passed to
                        ' CheckFixSchemaName.
                        If Regex.IsMatch(strLine, "\[TABLE *=", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                            lSchemaInfo.TableName = Regex.Replace(strLine, "\[TABLE *=", "\[table=", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        Else
                            lSchemaInfo.TableName = Regex.Replace(strLine, "[\[\]]", "")
                        End If
                        lSchemaInfo.TableName = CheckFixSchemaName(lSchemaInfo.TableName)

                        ' This inner loop consumes lines until a blank or ';' line, so sections
                        ' must be separated by one. Without it, the next header is read as an
                        ' entry of this section and its own section is lost.
                        While Not srReader.EndOfStream
                            strLine = srReader.ReadLine
                            If strLine = "" Or (Regex.IsMatch(strLine, "^;")) Then Exit While
                            ' Key: brackets and spaces are removed and everything from the first
                            ' '=' is dropped, so "Col 1 = x" gives "Col1".
                            strFormat = Regex.Replace(strLine, "[\[\] ]|=.*", "")
                            ' Value: everything after the first '=', with spaces kept, so "Col1=
                            ' Title Char" leaves a leading space and an empty first word.
                            strColumn = Regex.Replace(strLine, "^[^=]*=", "")
                            ' Keys are compared after ToUpper, so "separator" and "Separator" are
                            ' the same.
                            Select Case strFormat.ToUpper
                                Case "SEPARATOR"
                                    lSchemaInfo.Format = strColumn.ToUpper
                                    ' Format is stored in upper case. A value starting with
                                    ' DELIMITED sets Format to exactly "DELIMITED" and derives
                                    ' Separator from what follows the keyword: "Delimited;" and
                                    ' "Delimited(;)" both give ";".
                                    If Left(lSchemaInfo.Format, 9) = "DELIMITED" Then
                                        lSchemaInfo.Separator = Regex.Replace(strColumn, "^delimited\((.+)\)$|^delimited", "$1", RegexOptions.IgnoreCase)
                                        lSchemaInfo.Format = "DELIMITED"
                                    End If
                                Case "FILEENCODING"
                                    ' Stored unchanged; GetEncoding resolves it when the file is
                                    ' read or written.
                                    lSchemaInfo.FileEncoding = strColumn
                                Case Else
                                    ' Any key starting with COL defines the next column, for
                                    ' example Col1, col7 or Column. The number in the key is not
                                    ' read; line order alone sets the column order.
                                    If Left(strFormat, 3).ToUpper = "COL" Then
                                        lColumnInfo = New clsColumn
                                        ' The value is split on single spaces: word 0 is the name
                                        ' and word 1 the type. A one-word value makes index 1
                                        ' fail, and that exception ends the whole schema read
                                        ' through the Catch.
                                        lColumnInfo.colName = strColumn.Split(" "c)(0)
                                        lColumnInfo.colDataType = strColumn.Split(" "c)(1)
                                        ' Size is word 3 when the value has four or more words,
                                        ' otherwise the last word. "Title Char Width 80" splits
                                        ' into 4 words and Min(3,3) gives "80". "Name Char 20" has
                                        ' 3 words and Min(3,2) gives "20". "Id Long" has 2 words
                                        ' and gets size 1.
                                        If strColumn.Split(" "c).Length >= 3 Then
                                            lColumnInfo.colDataSize = CInt(strColumn.Split(" "c)(Math.Min(3, strColumn.Split(" "c).Length - 1)))
                                        Else
                                            lColumnInfo.colDataSize = 1
                                        End If
                                        lSchemaInfo.Columns.Add(lColumnInfo)
                                    End If
                            End Select
                        End While

                        ' Called with the entry's own name, so the name test inside AddSchemaTable
                        ' always passes; its result is not checked.
                        AddSchemaTable(lSchemaInfo.TableName, lSchemaInfo)
                        ' The entry is kept even when it has no columns.
                        GetSchemaInfo.Add(lSchemaInfo)
                    End If

                End While

            End Using

        Catch Excp As Exception
            lErrorMessage = "Database.Open() error while reading database schema: " & Excp.Message
            GetSchemaInfo = Nothing
            Exit Function
        End Try
        Return GetSchemaInfo
    End Function

    ''' <summary>
    ''' Handler for DsCommand.Print, attached by Query. It logs each statement when
    ''' gDatabaseShowInfoMessage is set, and DoEvents lets pending window messages run while a query
    ''' is executing.
    ''' </summary>
    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
        If gDatabaseShowInfoMessage = True Then
            LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds one lSchemaTable row per column of the entry. With no columns it sets lErrorMessage and
    ''' still returns True; only a name mismatch or an exception returns False.
    ''' </summary>
    Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean
        Try
            If lSchemaInfo.TableName = strTable Then
                If lSchemaInfo.Columns.Count > 0 Then
                    For Each strField As clsColumn In lSchemaInfo.Columns

                        Dim lSchemaRow As DataRow
                        lSchemaRow = lSchemaTable.NewRow
                        lSchemaRow("Reference") = "1:M"
                        lSchemaRow("TableName") = strTable
                        lSchemaRow("Field") = strField.colName
                        lSchemaTable.Rows.Add(lSchemaRow)
                    Next
                Else
                    lErrorMessage = "Table '" & strTable & "' must at least have one field's definition in the schema file"
                    Return True
                End If
            Else
                lErrorMessage = "Table '" & strTable & "' not found in schema file"
                Return False
            End If
            Return True
        Catch Excp As Exception
            lErrorMessage = "Can not add table '" & strTable & "' to the schema: " & Excp.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the typed DataTable for slot tableID from lCurrentSchema, so Query must have set that
    ''' entry and sized lDataTable. Names are compared case-insensitively. COUNTER maps to Int32,
    ''' CHAR and MEMO to String, LONG to Int64, and so on; unlisted types add no column.
    ''' </summary>
    Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean
        Try
            If lCurrentSchema.TableName.ToUpper = strTable.ToUpper Then
                If lCurrentSchema.Columns.Count > 0 Then
                    ' Replaces the placeholder table Query put in this slot, keeping the name as
                    ' written in the query.
                    lDataTable(tableID) = New DataTable(strTable)
                    For Each strField As clsColumn In lCurrentSchema.Columns
                        Select Case strField.colDataType.ToUpper
                            Case "COUNTER" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Int32"))
                            Case "CHAR" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.String"))
                            Case "DATE" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.DateTime"))
                            Case "BOOL" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Boolean"))
                            Case "BYTE" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Byte"))
                            Case "SHORT" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Int16"))
                            Case "LONG" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Int64"))
                            Case "SINGLE" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Single"))
                            Case "DOUBLE" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.Double"))
                            Case "MEMO" : lDataTable(tableID).Columns.Add(strField.colName, Type.GetType("System.String"))
                        End Select

                    Next
                Else
                    lErrorMessage = "Table '" & strTable & "' must at least have one field's definition in the schema file"
                    Return True
                End If
            Else
                lErrorMessage = "Table '" & strTable & "' not found in schema file"
                Return False
            End If
            Return True
        Catch Excp As Exception
            lErrorMessage = "Can not create new table '" & strTable & "' in DataSet: " & Excp.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads &lt;folder&gt;\&lt;table&gt;.txt with the given encoding, and each non-blank line
    ''' becomes one row of lDataTable(tableID). A missing file returns True and leaves the table
    ''' empty, so a table with no file behaves as a table without rows.
    ''' </summary>
    Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As System.Text.Encoding) As Boolean
        Try
            If File.Exists(lSchemaFolder & "\" & strTable & ".txt") Then
                Using reader As New StreamReader(lSchemaFolder & "\" & strTable & ".txt", fileEncoding)

                    Dim j As Integer = 0
                    Dim strSeparator As String = lCurrentSchema.Separator
                    If lCurrentSchema.Format.ToUpper = "DELIMITED" Then
                        ' The separator only counts where an even number of double quotes follows
                        ' it to the end of the line, that is, outside quoted text. 'a;"b;c";d'
                        ' with ';' splits into a, "b;c" and d, and the quotes stay in the field.
                        strSeparator = Regex.Escape(lCurrentSchema.Separator) & "(?=([^""]*""[^""]*"")*(?![^""]*""[^""]*$))"
                    ElseIf lCurrentSchema.Format.ToUpper = "CSV" Then
                        ' CSV lines are split on a literal "|", the same character ExportDatabase
                        ' writes between CSV fields.
                        strSeparator = "|"
                    End If
                    Dim lLineNumber As Integer = 0
                    While Not reader.EndOfStream
                        Dim strLine As String
                        strLine = reader.ReadLine
                        lLineNumber += 1
                        ' Blank lines are skipped and produce no row.
                        If strLine <> "" Then
                            Dim StringFields() As String
                            Select Case lCurrentSchema.Format.ToUpper
                                Case "FIXED"
                                    j = 0
                                    Dim i As Integer = 0
                                    ' One slot per column plus a spare, so StringFields(j) stays
                                    ' in range for every column.
                                    ReDim StringFields(lCurrentSchema.Columns.Count)
                                    For Each strField As clsColumn In lCurrentSchema.Columns
                                        ' Fields are cut at running offsets. With widths 5 and 3,
                                        ' "HelloAB" gives "Hello" and then "AB", the short tail.
                                        ' "Hi" gives "Hi" for the first field and "" for the
                                        ' second, because it starts past the end of the line.
                                        If strLine.Length >= i And strLine.Length >= (i + strField.colDataSize) Then
                                            StringFields(j) = strLine.Substring(i, strField.colDataSize)
                                        ElseIf strLine.Length > i And (i + strField.colDataSize) > strLine.Length Then
                                            If i = 0 Then
                                                StringFields(j) = strLine
                                            Else
                                                StringFields(j) = strLine.Substring(i)
                                            End If
                                        ElseIf (i + strField.colDataSize) > strLine.Length Then
                                            If i = 0 Then
                                                If strLine.Length > 0 Then StringFields(j) = strLine
                                            Else
                                                StringFields(j) = ""
                                            End If
                                        End If
                                        ' Offsets add up the widths in schema order, so the widths
                                        ' must match the file's layout; a column with the default
                                        ' width 1 takes one character.
                                        i += strField.colDataSize
                                        j += 1
                                    Next
                                Case Else
                                    ' DELIMITED splits on its separator outside double quotes;
                                    ' otherwise Split treats strSeparator as literal text, compared
                                    ' case-insensitively. ReDim Preserve pads missing trailing
                                    ' fields with Nothing and drops extra ones, so StringFields(j)
                                    ' stays in range for every column.
                                    If lCurrentSchema.Format.ToUpper = "DELIMITED" Then
                                        ' ExplicitCapture keeps the lookahead's group from
                                        ' capturing; otherwise Regex.Split would insert the
                                        ' captured text into the array as extra fields and shift
                                        ' every later column.
                                        StringFields = Regex.Split(strLine, strSeparator, RegexOptions.ExplicitCapture)
                                    Else
                                        StringFields = Split(strLine, strSeparator, -1, CompareMethod.Text)
                                    End If
                                    ReDim Preserve StringFields(lCurrentSchema.Columns.Count)
                            End Select

                            ' Reset so that field j pairs with the j-th schema column.
                            j = 0

                            ' Columns that are not assigned below stay DBNull in the new row.
                            Dim lNewRecord As DataRow = lDataTable(tableID).NewRow
                            For Each strField As clsColumn In lCurrentSchema.Columns
                                ' Only receives the TryParse output; the stored value comes from a
                                ' fresh conversion of the trimmed text.
                                Dim iColumn As Object = Nothing
                                Select Case strField.colDataType.ToUpper
                                    ' CHAR and MEMO store the raw text untrimmed, so fixed-width
                                    ' fields keep their padding spaces.
                                    Case "CHAR" : lNewRecord(strField.colName) = StringFields(j)
                                    Case "COUNTER"
                                        ' A numeric field that fails IsNumeric, such as empty text
                                        ' or words, stays DBNull. When IsNumeric passes but
                                        ' TryParse rejects the text, the VB conversion runs
                                        ' instead and accepts more forms: "&H1F" becomes 31.
                                        ' DOUBLE, SINGLE, SHORT and LONG follow the same steps.
                                        If IsNumeric(StringFields(j)) Then
                                            If Integer.TryParse(Trim(StringFields(j)), iColumn) Then
                                                lNewRecord(strField.colName) = CInt(Convert.ToInt32(Trim(StringFields(j))))
                                            Else
                                                lNewRecord(strField.colName) = CType(Trim(StringFields(j)), Integer)
                                            End If
                                        End If
                                    Case "DOUBLE"
                                        If IsNumeric(StringFields(j)) Then
                                            If Double.TryParse(Trim(StringFields(j)), iColumn) Then
                                                lNewRecord(strField.colName) = Convert.ToDouble(Trim(StringFields(j)))
                                            Else
                                                lNewRecord(strField.colName) = CType(Trim(StringFields(j)), Double)
                                            End If
                                        End If
                                    Case "DATE"
                                        ' Text that IsDate rejects leaves the column DBNull
                                        ' instead of failing the load.
                                        If IsDate(StringFields(j)) Then
                                            lNewRecord(strField.colName) = Convert.ToDateTime(Trim(StringFields(j)))
                                        End If
                                    ' BOOL and BYTE convert without a test. Only "True" or "False"
                                    ' in any case convert to Boolean, so any other text throws and
                                    ' the Catch fails the whole load.
                                    Case "BOOL" : lNewRecord(strField.colName) = Convert.ToBoolean(Trim(StringFields(j)))
                                    Case "BYTE" : lNewRecord(strField.colName) = Convert.ToByte(Trim(StringFields(j)))
                                    Case "SINGLE"
                                        If IsNumeric(StringFields(j)) Then
                                            If Single.TryParse(Trim(StringFields(j)), iColumn) Then
                                                lNewRecord(strField.colName) = Convert.ToSingle(Trim(StringFields(j)))
                                            Else
                                                lNewRecord(strField.colName) = CType(Trim(StringFields(j)), Single)
                                            End If
                                        End If
                                    Case "MEMO" : lNewRecord(strField.colName) = StringFields(j)
                                    Case "SHORT"
                                        If IsNumeric(StringFields(j)) Then
                                            If Short.TryParse(Trim(StringFields(j)), iColumn) Then
                                                lNewRecord(strField.colName) = Convert.ToInt16(Trim(StringFields(j)))
                                            Else
                                                lNewRecord(strField.colName) = CType(Trim(StringFields(j)), Short)
                                            End If
                                        End If
                                    Case "LONG"
                                        If IsNumeric(StringFields(j)) Then
                                            If Long.TryParse(Trim(StringFields(j)), iColumn) Then
                                                lNewRecord(strField.colName) = CLng(Trim(StringFields(j)))
                                            Else
                                                lNewRecord(strField.colName) = CType(Trim(StringFields(j)), Long)
                                            End If
                                        End If
                                End Select
                                j += 1
                            Next strField
                            ' A row is added only after all its columns are set; an exception on
                            ' any column ends the load, and Query then returns False without
                            ' adding this table to lDataSet.
                            lDataTable(tableID).Rows.Add(lNewRecord)
                        End If

                    End While   ' Still lines left in file
                End Using       ' StreamReader
                Return True
            Else
                ' File does not exist
                Return True
            End If
        Catch Excp As Exception
            lErrorMessage = "Error loading text file '" & strTable & "' in table: " & Excp.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' For each table in lDataSet, finds its schema entry by case-insensitive name, deletes
    ''' &lt;folder&gt;\&lt;TableName&gt;.txt and writes every row again in that entry's format and
    ''' encoding. Values are written with ToString, so DBNull becomes empty text.
    ''' </summary>
    Private Function ExportDatabase() As Boolean
        Try
            For Each tblTable As DataTable In lDataSet.Tables
                Dim lSchemaEntry As New clsSchemaEntry
                ' The loop stops at the first entry whose name matches; lSchemaEntry then supplies
                ' the encoding, format, separator and column order used below.
                For Each tmpSchemaEntry As clsSchemaEntry In cSchemaInfo
                    lSchemaEntry = tmpSchemaEntry

                    If lSchemaEntry.TableName.ToUpper = tblTable.TableName.ToUpper Then
                        Exit For
                    End If
                Next
                ' A table without columns is not written; a table left with no rows is written empty.
                If tblTable.Columns.Count > 0 Then
                    If File.Exists(lSchemaFolder & "\" & tblTable.TableName & ".txt") Then
                        File.Delete(lSchemaFolder & "\" & tblTable.TableName & ".txt")
                    End If
                    ' Append is False, so the file is replaced even though it was just deleted.
                    Using txtTextfile As New StreamWriter(lSchemaFolder & "\" & tblTable.TableName & ".txt", False, GetEncoding(lSchemaEntry.FileEncoding))
                        Dim dtrRecord As DataRow
                        For Each dtrRecord In tblTable.Rows
                            Dim strFileLine As String = ""
                            Dim lColumnInfo As clsColumn
                            For Each lColumnInfo In lSchemaEntry.Columns
                                Dim strValue As String
                                ' GetSchemaInfo stored Format upper-cased, so these exact matches
                                ' cover the same formats that ImportTextfile tests with ToUpper.
                                Select Case lSchemaEntry.Format
                                    Case "DELIMITED"
                                        strFileLine += dtrRecord.Item(lColumnInfo.colName).ToString & lSchemaEntry.Separator
                                    Case "CSV"
                                        strFileLine += (dtrRecord(lColumnInfo.colName).ToString & "|")
                                    Case "FIXED"
                                        ' Values are padded with spaces to the column width:
                                        ' widths 5 and 3 with "ab" and "xyz" give "ab   xyz".
                                        ' Values longer than the width are written whole.
                                        strValue = dtrRecord(lColumnInfo.colName).ToString
                                        If strValue.Length < lColumnInfo.colDataSize Then
                                            For k As Integer = 1 To lColumnInfo.colDataSize - strValue.Length : strValue += " " : Next
                                        End If

                                        strFileLine += strValue
                                End Select
                            Next lColumnInfo
                            Select Case lSchemaEntry.Format
                                ' Each DELIMITED or CSV field was followed by its separator, so
                                ' the last one is cut: "1;abc;" becomes "1;abc".
                                Case "DELIMITED" : strFileLine = Left(strFileLine, strFileLine.Length - lSchemaEntry.Separator.Length)
                                Case "CSV" : strFileLine = Left(strFileLine, strFileLine.Length - "|".Length)
                            End Select
                            txtTextfile.WriteLine(strFileLine)
                        Next dtrRecord
                    End Using
                End If
            Next tblTable
            Return True
        Catch Excp As Exception
            lErrorMessage = "Error exporting database '" & ": " & Excp.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the loaded tables and schema and detaches the Print handler. lOpen is cleared after
    ''' the Try, so it is False even when cleanup throws; such errors are logged, not returned.
    ''' </summary>
    Public Sub Close()
        Try
            If Not lDataTable Is Nothing Then lDataTable = Nothing
            If Not lDataSet Is Nothing Then lDataSet.Clear() : lDataSet.Dispose()
            ' Open builds a new schema table, so Close followed by Open works; until then Query
            ' refuses because lOpen is False.
            If Not lSchemaTable Is Nothing Then lSchemaTable.Clear() : lSchemaTable.Dispose()
            If Not lResultTable Is Nothing Then lResultTable.Clear() : lResultTable.Dispose()
            cSchemaInfo = Nothing
            RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
        Catch Excp As Exception
            LogMessage("Database.Close(): " & Excp.Message, LogMessageEnum.eSystemError, True)
        End Try
        lOpen = False
    End Sub

    Public Function Query(ByVal sqlQuery As String) As Boolean
        '-------------------------------------------------------------------------------------
        ' Purpose    : This function receives a SQL query in TSQL format
        '              The query is parsed and executed
        '-------------------------------------------------------------------------------------
        ' Change history
        ' Date        Change
        ' 09-08-2007  Initial implementation
        '-------------------------------------------------------------------------------------

        Try
            If lOpen Then
                Dim dtStartTime As Date

                ' Reset before any check, so every failed query leaves LastDuration at 0.
                lLastTimeDuration = 0
                dtStartTime = Now
                Dim tblStoreSources As New Collection
                ' A fresh DataSet per query; tables are reloaded from the text files, and changes
                ' persist only through ExportDatabase.
                lDataSet = New DataSet
                ' The query gets a trailing space so that patterns ending in a space can match at
                ' the end of the string. For example, "... FROM News;" plus " " satisfies "[,;]+ "
                ' below. Each branch stores the table name found in the matched text as a table source.
                If Regex.IsMatch(sqlQuery & " ", "selecti*.*from.*where", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' First form: the text between FROM and the last WHERE. "SELECT * FROM News
                    ' WHERE id=1" gives "News".
                    For Each mLoop As Match In Regex.Matches(sqlQuery & " ", "FROM *.* *WHERE", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        tblStoreSources.Add(Trim(Regex.Replace(mLoop.Value, "^FROM|WHERE$", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)))
                        LogMessage("Database: LOAD=" & mLoop.Value & ".", LogMessageEnum.eNormal, True)
                    Next mLoop
                ElseIf Regex.IsMatch(sqlQuery & " ", "selecti*.*from.*[,;]", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' Second form, for a FROM list ended by ',' or ';' followed by a space.
                    ' "SELECT * FROM News;" plus the trailing space gives "News". This pattern
                    ' needs a space after FROM, so it can find nothing and leave no source.
                    For Each mLoop As Match In Regex.Matches(sqlQuery & " ", "FROM +.*[,;]+ ", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        tblStoreSources.Add(Trim(Regex.Replace(mLoop.Value, "^FROM|[,;]+ $", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)))
                        LogMessage("Database: LOAD=" & mLoop.Value & ".", LogMessageEnum.eNormal, True)

                    Next mLoop
                ElseIf Regex.IsMatch(sqlQuery & " ", "selecti*.*from.*", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' Third form: everything up to and including " FROM " is removed. "SELECT
                    ' Title FROM News" gives "News " and, after Trim, "News".
                    tblStoreSources.Add(Trim(Regex.Replace(sqlQuery & " ", ".*? +FROM +", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)))
                    LogMessage("Database: LOAD=" & Regex.Replace(sqlQuery & " ", ".*? +FROM +", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase) & ".", LogMessageEnum.eNormal, True)
                Else
                    ' Statements without a SELECT ... FROM sequence stop here, so a non-select
                    ' statement is accepted only when it contains one.
                    lErrorMessage = "table not defined by query"
                    Return False
                End If
                ' Zero sources, which only the second form can leave, is reported as an empty
                ' query.
                If tblStoreSources.Count > 0 Then
                    ' Collection is 1-based while the array is 0-based: source i goes to slot i-1,
                    ' and the array has one extra slot.
                    ReDim lDataTable(tblStoreSources.Count)
                    For tableCount As Integer = 1 To tblStoreSources.Count
                        ' A source with no matching schema entry keeps this empty placeholder but
                        ' is never added to lDataSet.
                        lDataTable(tableCount - 1) = New DataTable(CStr(tblStoreSources.Item(tableCount)))

                        ' Retrieving schema info
                        For Each lCurrentSchema In cSchemaInfo
                            If lCurrentSchema.TableName.ToUpper = tblStoreSources.Item(tableCount).ToString.ToUpper Then
                                If CreateDataTable(CStr(tblStoreSources.Item(tableCount)), tableCount - 1) = False Then
                                    Return False
                                Else
                                    ' The encoding comes from the matched entry's FileEncoding,
                                    ' resolved by GetEncoding.
                                    If ImportTextfile(CStr(tblStoreSources.Item(tableCount)), tableCount - 1, GetEncoding(lCurrentSchema.FileEncoding)) = False Then
                                        Return False
                                    Else
                                        lDataSet.Tables.Add(lDataTable(tableCount - 1))
                                        LogMessage("Database: Contents of text file '" & tblStoreSources.Item(tableCount) & "' loaded in table", LogMessageEnum.eNormal, gAutoLog)
                                    End If
                                    Exit For
                                End If
                            End If
                        Next
                    Next tableCount
                    ' Removing before adding keeps a single subscription, so repeated queries do
                    ' not log each statement more than once.
                    RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
                    AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline

                    ' Like the patterns above, this test ignores case. Only a query starting with
                    ' SELECT is run as a select. Anything else goes through ExecuteNonQuery and
                    ' ExportDatabase, which rewrites the text files.
                    If (Not Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase)) Then
                        lIsNonquery = True
                        lAffectedRecords = QueryADataSet.DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                        ' A negative count from ExecuteNonQuery is reported as 0.
                        If lAffectedRecords < 0 Then lAffectedRecords = 0
                        ' Every table in lDataSet is written back after the statement, including
                        ' tables the statement did not change.
                        If ExportDatabase() = False Then
                            Return False
                        End If
                    Else
                        ' A Nothing result counts as 0 affected records.
                        lResultTable = QueryADataSet.DsCommand.ExecuteToTable(sqlQuery, lDataSet)
                        If (lResultTable Is Nothing) Then
                            lAffectedRecords = 0
                        Else
                            lAffectedRecords = lResultTable.Rows.Count
                        End If
                        lIsNonquery = False
                    End If
                    If lAffectedRecords < 0 Then lAffectedRecords = 0
                    Dim tsTime As TimeSpan
                    ' Measured with Now, so the duration follows the wall clock.
                    tsTime = Now.Subtract(dtStartTime)
                    ' Hours are counted: 1 h 2 min 3.004 s gives 3723004.
                    lLastTimeDuration = CInt(tsTime.TotalMilliseconds)
                    Return True
                Else
                    lErrorMessage = "Database: Sqlquery is empty"
                    Return False
                End If
            Else
                ' Only logged; lErrorMessage is not updated, so ErrorMessage still holds any
                ' earlier text.
                LogMessage("Database not open", LogMessageEnum.eSystemError, True)
                Return False
            End If
        Catch Excp As System.Exception
            ' Errors raised inside DsCommand or while adding tables end here with the exception
            ' text in ErrorMessage.
            lErrorMessage = "Database.Query(): " & Excp.Message : Return False
        End Try
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Database XMLfile not implemented (yet)"
        Return False
    End Function

    ''' <summary>
    ''' Result of the last select, or Nothing before any select has run.
    ''' </summary>
    Public Function Read() As DataTable
        Return lResultTable
    End Function

    ''' <summary>
    ''' The DataSet built by the last Query, holding the tables loaded from the text files; Close
    ''' disposes it.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return lDataSet
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                       ByVal colName() As String, _
                                       ByVal colType() As String, _
                                       ByVal colSize() As String, _
                                       ByVal colValue() As String, _
                                       ByVal colDirection() As String, _
                                       ByVal colVariable() As String) As Boolean
        '------------------------------------------------------------------------------------
        ' Purpose    : This function runs a stored procedure on the database
        '              Dependend on the implementation of the class in the derived classes
        ' Revision history
        ' Date        Change
        ' 05-12-2008  Initial implementation
        '------------------------------------------------------------------------------------
        lErrorMessage = "Stored procedures not implemented for TEXTfile support (yet)"

        Return False
    End Function

End Class
