' Backs a database interface with plain text files: an .ini file in the schema folder defines each
' table's file encoding, format and typed columns, and each table's rows sit in a .txt file of the
' same name in that folder. Open parses the .ini into schema entries and a schema table. Query
' then works out which tables an INSERT, UPDATE or DELETE statement names. It loads each of them
' into a DataSet and runs the statement through QueryADataSet's DsCommand. After a non-query it
' writes every loaded table back to its .txt file. Read and ReadDataset return what the last Query
' produced, and Close releases it all.
Imports QueryADataSet
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The instance keeps state between calls, so SchemaFolder must be set before Open, and Open must
''' succeed before Query. Close clears the loaded tables and the schema.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
 Friend Class DatabaseTEXT

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lSchemaFolder As String
    Private lTable As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen As Boolean
    Private lSchemaTable As DataTable
    ''' <summary>
    ''' Holds one DataTable per table named in the current statement, filled in the order Query
    ''' finds them. It is re-dimensioned on every Query.
    ''' </summary>
    Private lDataTable() As DataTable

    ''' <summary>
    ''' Built anew by each Query from the imported tables, and handed to DsCommand to run the
    ''' statement against. ExportDatabase walks its tables, and ReadDataset returns it.
    ''' </summary>
    Private lDataSet As DataSet

    'Note: lResultTable: it should be allocated locally AND destroyed by the caller!!!
    Private lResultTable As DataTable
    ''' <summary>
    ''' Holds one clsSchemaEntry per header section of the .ini file, in file order. Query and
    ''' ExportDatabase search it by table name, ignoring case.
    ''' </summary>
    Private cSchemaInfo As Collection
    ''' <summary>
    ''' Query uses this field as its For Each variable while searching cSchemaInfo. CreateDataTable
    ''' and ImportTextfile read the matched entry from here instead of taking it as a parameter, so
    ''' it must be set before either is called.
    ''' </summary>
    Private lCurrentSchema As clsSchemaEntry

    ''' <summary>
    ''' One column from the .ini. colDataSize is the field width used for FIX-format import and
    ''' export; it is 1 when the setting gives no size.
    ''' </summary>
    Private Class clsColumn
        Public colName As String
        Public colDataType As String
        Public colDataSize As Integer
    End Class

    ''' <summary>
    ''' One table definition parsed from the .ini. Columns keeps the column order of the file, and
    ''' that order sets both the field positions in delimited lines and the offsets in fixed-width
    ''' lines.
    ''' </summary>
    Private Class clsSchemaEntry
        Public TableName As String
        Public FileEncoding As String
        Public Separator As String
        ''' <summary>
        ''' Holds the SEPARATOR setting upper-cased, or exactly "FIX" when that setting starts with
        ''' FIX. ImportTextfile and ExportDatabase switch on it.
        ''' </summary>
        Public Format As String
        ''' <summary>
        ''' Holds clsColumn objects. Collection is 1-based, but the code only enumerates it, so
        ''' positions come from the enumeration order.
        ''' </summary>
        Public Columns As New Collection
    End Class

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

    ''' <summary>
    ''' Filled row by row by AddSchemaTable during Open. It is Nothing until Open has run.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = lSchemaTable
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh DataTable each time it is read, with one row per schema row whose "Table"
    ''' item equals strTable. The column name is always "*". It needs Open to have run first,
    ''' because it enumerates lSchemaTable.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
        Get
            Dim lTab As DataTable

            lTab = New DataTable

            lTab.Columns.Add(eMSDASQL.eConstants.csCOLUMNNAME)
            lTab.Columns.Add(eMSDASQL.eConstants.csCOLUMNTABLE)
            lTab.Columns.Add(eMSDASQL.eConstants.csCOLUMNSIZE)

            Dim lRow As DataRow

            Dim lEnumerator As IEnumerator
            lEnumerator = lSchemaTable.Rows.GetEnumerator
            Do While lEnumerator.MoveNext
                lRow = lEnumerator.Current

                ' The comparison uses Visual Basic string equality, so it is case-sensitive unless
                ' Option Compare Text is in force. The default empty strTable matches only rows
                ' whose table item is empty.
                If lRow.Item("Table") = strTable Then
                    Dim lNewRow As DataRow
                    lNewRow = lTab.NewRow
                    lNewRow.Item(eMSDASQL.eConstants.csCOLUMNNAME) = "*"
                    lNewRow.Item(eMSDASQL.eConstants.csCOLUMNTABLE) = strTable
                    lNewRow.Item(eMSDASQL.eConstants.csCOLUMNSIZE) = lRow.Item("Size")

                    lTab.Rows.Add(lNewRow)
                End If
            Loop

            SchemaColumns = lTab
        End Get
    End Property

    ''' <summary>
    ''' Open, ImportTextfile and ExportDatabase all build paths from this folder. It should be set
    ''' before Open is called.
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
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' These three bodies are empty, so each successful non-query Query writes its tables to the
    ''' .txt files straight away, and nothing can be rolled back.
    ''' </summary>
    Public Sub BeginTransaction()
    End Sub

    Public Sub CommitTransaction()
    End Sub

    Public Sub RollbackTransaction()
    End Sub

    ''' <summary>
    ''' Open returns False when GetSchemaInfo failed and returned Nothing. In that case
    ''' lErrorMessage holds the reason, and the instance stays closed.
    ''' </summary>
    Public Function Open() As Boolean
        ' Each call to Open creates a new schema table and parses the .ini file again. The entries
        ' from any earlier Open are replaced, not merged.
        Try
            lSchemaTable = New DataTable
            'Add the columns to the table
            lSchemaTable.Columns.Add(eMSDASQL.eConstants.csSCHEMANAME)
            lSchemaTable.Columns.Add(eMSDASQL.eConstants.csSCHEMATABLE)
            lSchemaTable.Columns.Add(eMSDASQL.eConstants.csSCHEMASIZE)

            ' GetSchemaInfo returns Nothing on any parse or file error and has already set
            ' lErrorMessage, so returning False here leaves lOpen unchanged.
            cSchemaInfo = GetSchemaInfo()
            If cSchemaInfo Is Nothing Then Return False

            lOpen = True
            Return True
        Catch lex As Exception
            lErrorMessage = "Operation failed. " & lex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches exact, case-sensitive names from the ENCODING setting. Anything else, including a
    ''' missing setting, falls through to Encoding.Default, which both import and export then use.
    ''' </summary>
    Private Function GetEncoding(ByVal strEncoding As String) As System.Text.Encoding
        Select Case strEncoding
            Case "ASCII"
                Return System.Text.Encoding.ASCII
            Case "BigEndianUnicode"
                Return System.Text.Encoding.BigEndianUnicode
            Case "Unicode"
                Return System.Text.Encoding.Unicode
            Case "UTF32"
                Return System.Text.Encoding.UTF32
            Case "UTF7"
                Return System.Text.Encoding.UTF7
            Case "UTF8"
                Return System.Text.Encoding.UTF8
            Case Else
                Return System.Text.Encoding.Default
        End Select
    End Function

    ''' <summary>
    ''' Reads only the first *.ini file that Directory.GetFiles returns. If the folder has no such
    ''' file, the index (0) throws; the Catch then sets lErrorMessage and the function returns
    ''' Nothing, which makes Open fail.
    ''' </summary>
    Private Function GetSchemaInfo() As Collection
        Try
            Dim lCols As New Collection

            Dim lBuf As String
            Dim lPending As String = Nothing

            Dim lName As String
            Dim lValue As String
            Dim lCol As clsColumn

            Dim lSchema As clsSchemaEntry

            Using lReader As StreamReader = New StreamReader(Directory.GetFiles(lSchemaFolder, "*.ini")(0))
                ' lPending carries a header line that the inner loop read while ending the
                ' previous entry. The loop must therefore continue even at end of stream while
                ' lPending is set, or a header on the last line would be lost.
                Do While lPending IsNot Nothing OrElse Not lReader.EndOfStream
                    If lPending Is Nothing Then lBuf = lReader.ReadLine Else lBuf = lPending
                    lPending = Nothing
                    ' Only header lines start an entry at this level. Setting lines that come
                    ' after a blank or comment line, and before the next header, are read here and
                    ' skipped.
                    If Regex.IsMatch(lBuf, csFILEIGNOREPATTERN) Then
                        'New schema entry.
                        lSchema = New clsSchemaEntry()

                        ' The table name is the header text with either the file-end pattern or
                        ' the file-name pattern removed, depending on whether the header carries
                        ' an extension. CheckFixSchemaName then adjusts the result.
                        If Regex.IsMatch(lBuf, csFILEHASEXTENTSIONIGNOREPATTERN, RegexOptions.IgnoreCase) Then
                            lSchema.TableName = Regex.Replace(lBuf, csFILEENDPATTERN, "", RegexOptions.IgnoreCase)
                        Else
                            lSchema.TableName = Regex.Replace(lBuf, csFILENAMEPATTERN, csEMPTY)
                        End If
                        lSchema.TableName = CheckFixSchemaName(lSchema.TableName)

                        ' Settings run until a blank, comment or header line. A header that ends
                        ' an entry is kept in lPending and read by the outer loop as the next
                        ' entry.
                        Do While Not lReader.EndOfStream
                            lBuf = lReader.ReadLine
                            ' A blank or comment line closes the current entry, and the entry is
                            ' stored with whatever settings were read before it.
                            If (lBuf = "") Or Regex.IsMatch(lBuf, csCOMMENTIGNOREPATTERN) Then
                                Exit Do
                            End If
                            ' The header is kept in lPending instead of being handled here, so the
                            ' outer loop can start the next entry from it without reading another
                            ' line.
                            If Regex.IsMatch(lBuf, csFILEIGNOREPATTERN) Then
                                lPending = lBuf
                                Exit Do
                            End If

                            'Setting.
                            lName = Regex.Replace(lBuf, csVARIABLENAMEPATTERN, csEMPTY)

                            lValue = Regex.Replace(lBuf, csVARIABLEVALUEEXTRACT, csEMPTY)

                            ' Setting names are compared upper-cased, so "separator", "Encoding"
                            ' and "col1" are all recognised. Unknown names are ignored.
                            Select Case lName.ToUpper
                                Case "SEPARATOR"
                                    lSchema.Format = lValue.ToUpper
                                    ' For a value such as "FIX 12", Format becomes "FIX" and
                                    ' Separator gets the value with spaces and digits removed,
                                    ' which is also "FIX". Any other value is stored upper-cased
                                    ' in Format, and Separator is not assigned here.
                                    If Left(lSchema.Format, 3) = "FIX" Then
                                        lSchema.Separator = Regex.Replace(lValue, "[ \d]", "")
                                        lSchema.Format = "FIX"
                                    End If
                                Case "ENCODING"
                                    lSchema.FileEncoding = lValue
                                Case Else
                                    ' Any name that starts with COL, in any case, defines a
                                    ' column, and columns are added in the order their lines
                                    ' appear.
                                    If Left(lName, 3).ToUpper = "COL" Then
                                        lCol = New clsColumn
                                        ' The value is split on single spaces: part 0 is the
                                        ' column name and part 1 the data type. A value with no
                                        ' space makes part 1 throw, and the Catch then fails the
                                        ' whole schema read.
                                        lCol.colName = lValue.Split(" "c)(0)
                                        lCol.colDataType = lValue.Split(" "c)(1)

                                        ' The size comes from part 3 if there are four or more
                                        ' parts, otherwise from the last part. "Price Double Width
                                        ' 8" and "Price Double 8" both give 8, while "Flag
                                        ' Boolean" gives 1. A size that is not numeric throws when
                                        ' it is assigned to the Integer.
                                        If lValue.Split(" "c).Length >= 3 Then
                                            lCol.colDataSize = lValue.Split(" "c)(Math.Min(3, lValue.Split(" "c).Length - 1))
                                        Else
                                            'Single character data type.
                                            lCol.colDataSize = 1
                                        End If

                                        lSchema.Columns.Add(lCol)
                                    End If
                            End Select
                        Loop

                        'Close schema object
                        AddSchemaTable(lSchema.TableName, lSchema)
                        ' The entry is added even when AddSchemaTable reports a problem, because
                        ' its result is not checked. An entry without columns is therefore still
                        ' listed in cSchemaInfo.
                        lCols.Add(lSchema)
                    End If
                Loop
            End Using

            Return lCols
        Catch e As Exception
            ' Any exception during the read lands here, including a missing folder, a missing .ini
            ' file or a malformed COL value. The function then returns Nothing, and no partial
            ' collection comes back.
            lErrorMessage = cMESSAGECOLLECTSCHEMAFILE & vbNewLine & e.Message
            GetSchemaInfo = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Handles DsCommand.Print while Query runs a statement. Application.DoEvents lets pending
    ''' window messages run between printed statements.
    ''' </summary>
    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As PrintEventArgs)
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds one lSchemaTable row per column of the entry, with "*" as the name and the column name
    ''' as the label. An entry without columns adds no rows but still returns True, leaving a
    ''' warning in lErrorMessage.
    ''' </summary>
    Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean
        Try
            If lSchemaInfo.TableName = strTable Then
                If lSchemaInfo.Columns.Count > 0 Then
                    Dim lEnumerator As IEnumerator
                    lEnumerator = lSchemaInfo.Columns.GetEnumerator
                    Do While lEnumerator.MoveNext
                        Dim lCol As clsColumn
                        lCol = lEnumerator.Current

                        Dim lRow As DataRow

                        lRow = lSchemaTable.NewRow

                        lRow.Item(eMSDASQL.eConstants.csSCHEMANAME) = "*"
                        lRow.Item(eMSDASQL.eConstants.csSCHEMATABLE) = strTable
                        lRow.Item(eMSDASQL.eConstants.csSCHEMALABEL) = lCol.colName

                        lSchemaTable.Rows.Add(lRow)
                    Loop
                Else
                    'No columns defined. Warning...
                    lErrorMessage = "No columns defined for entries in table '" & strTable & "'. Operation failed."
                    AddSchemaTable = True
                End If
            Else
                lErrorMessage = "Table '" & strTable & "' not defined in the schema. Skipped."
                Return False
            End If

            Return True
        Catch lEx As Exception
            lErrorMessage = "Table '" & strTable & "' Operation Failed. " & lEx.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds lDataTable(tableID) with one typed DataColumn for each schema column. lCurrentSchema
    ''' must already be the entry for strTable.
    ''' </summary>
    Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean
        Try
            ' The match ignores case, consistent with the lookup in Query that chose
            ' lCurrentSchema.
            If lCurrentSchema.TableName.ToUpper = strTable.ToUpper Then
                If lCurrentSchema.Columns.Count > 0 Then
                    ' With no columns, this line is never reached, yet the function still returns
                    ' True below. The caller then goes on to import into the table Query created
                    ' earlier for that slot.
                    lDataTable(tableID) = New DataTable(strTable)

                    Dim lEnumerator As IEnumerator
                    lEnumerator = lCurrentSchema.Columns.GetEnumerator
                    Do While lEnumerator.MoveNext
                        Dim lCol As clsColumn
                        lCol = lEnumerator.Current

                        ' A data type that is not in this list adds no column. The import later
                        ' skips such a column as well, because its Select Case has no matching
                        ' branch either.
                        Select Case lCol.colDataType.ToUpper
                            Case "BYTE"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Int16"))
                            Case "SHORT"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Int16"))
                            Case "LONG"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Int64"))
                            Case "INTEGER"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Int16"))
                            Case "FLOAT"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Single"))
                            Case "DOUBLE"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Double"))
                            Case "DATE"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.DateTime"))
                            Case "BOOLEAN"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.Boolean"))
                            Case "MEMO"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.String"))
                            Case "STRING"
                                lDataTable(tableID).Columns.Add(lCol.colName, System.Type.GetType("System.String"))
                        End Select
                    Loop

                Else
                    lErrorMessage = vbNewLine & "No Columns defined for table '" & strTable & "'. Operation failed" & vbNewLine
                    Return True
                End If
            Else
                lErrorMessage = vbNewLine & "Table '" & strTable & "' is not a defined in schema. Operation failed" & vbNewLine
                Return False
            End If
            Return True
        Catch lEx As Exception
            lErrorMessage = vbNewLine & "Table '" & strTable & "' Operation Failed. " & lEx.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Parses &lt;SchemaFolder&gt;\&lt;table&gt;.txt into rows of lDataTable(tableID). It reads the
    ''' file with the given encoding and splits each line according to the format in lCurrentSchema.
    ''' </summary>
    Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As System.Text.Encoding) As Boolean
        Try
            ' A table without a data file imports as an empty table and counts as success.
            If Not File.Exists(lSchemaFolder & "\" & strTable & ".txt") Then
                'No data file..
                Return True
            End If

            Using ls As StreamReader = New StreamReader(lSchemaFolder & "\" & strTable & ".txt", fileEncoding)

                Dim lBuf As String
                Dim lSplit() As String
                Dim lColID As Integer
                Dim lRowCount As Integer
                Dim lSeparator As String
                Dim lCol As clsColumn
                Dim lObj As Object
                Dim lValue As Integer

                lColID = 0
                'Set the separator value
                lSeparator = lCurrentSchema.Separator
                If lCurrentSchema.Format.ToUpper = "FIX" Then
                    lSeparator = ""
                End If

                lRowCount = 0

                Do While Not ls.EndOfStream
                    lBuf = ls.ReadLine
                    lRowCount = lRowCount + 1

                    ' Blank lines produce no row, so they do not count against the column layout.
                    If Not lBuf = "" Then
                        Select Case lCurrentSchema.Format.ToUpper
                            Case "FIX"
                                lColID = 0
                                lValue = 0
                                ' ReDim gives Count + 1 slots, so every column index 0 to Count -
                                ' 1 has a slot, including for columns that lie wholly past the end
                                ' of the line.
                                ReDim lSplit(lCurrentSchema.Columns.Count)

                                For Each lCol In lCurrentSchema.Columns
                                    ' lValue is the running start offset. With column sizes 3 and
                                    ' 5 and the line "abcdefg", column 1 takes "abc" here. Column
                                    ' 2 then starts at 3, needs 8 characters but only 7 exist, and
                                    ' falls to the next branch, which gives "defg".
                                    If lBuf.Length >= lValue And lBuf.Length >= lValue + lCol.colDataSize Then
                                        '1) Copy blocklength from the begin.
                                        lSplit(lColID) = lBuf.Substring(lValue, lCol.colDataSize)

                                    ElseIf lBuf.Length > lValue And lValue + lCol.colDataSize > lBuf.Length Then
                                        '2) Blocklength exeeds. copy from current position to nul byte position
                                        If lValue = 0 Then
                                            'First column
                                            lSplit(lColID) = lBuf
                                        Else
                                            lSplit(lColID) = lBuf.Substring(lValue)
                                        End If

                                    ElseIf lValue + lCol.colDataSize > lBuf.Length Then
                                        '3) End of buffer reached.
                                        If lValue = 0 Then
                                            If lBuf.Length > 0 Then
                                                lSplit(lColID) = lBuf
                                            End If
                                        Else
                                            ' A column that starts at or past the end of a line
                                            ' gets an empty string. An empty first column is
                                            ' already excluded because blank lines are skipped
                                            ' earlier.
                                            lSplit(lColID) = ""
                                        End If
                                    Else
                                        'Undefined operation
                                    End If
                                    ' The offset advances by the declared size even when the line
                                    ' was shorter. Each column's start therefore depends only on
                                    ' the sizes before it, not on the line length.
                                    lValue = lValue + lCol.colDataSize
                                    lColID = lColID + 1
                                Next

                            Case Else
                                ' vbTextCompare makes the separator match without regard to case.
                                ' A separator of "x" would therefore also split on "X".
                                lSplit = Split(lBuf, lSeparator, , vbTextCompare)
                                ' ReDim Preserve fixes the array at Count + 1 slots. For a short
                                ' line the missing fields become Nothing; for a long line the
                                ' extra fields are dropped, so a field's position always lines up
                                ' with the column order.
                                ReDim Preserve lSplit(lCurrentSchema.Columns.Count)
                        End Select
                        'Split the strings into fields

                        lColID = 0
                        Dim lRow As DataRow
                        ' The row is built against the table CreateDataTable made for this slot,
                        ' so every column name used below must exist in that table.
                        lRow = lDataTable(tableID).NewRow

                        For Each lCol In lCurrentSchema.Columns
                            ' TryParse only decides which of the two conversions runs below. The
                            ' value it parses into lObj is never read.
                            lObj = Nothing

                            Select Case lCol.colDataType.ToUpper
                                Case "MEMO"
                                    lRow.Item(lCol.colName) = lSplit(lColID)
                                Case "LONG"
                                    ' Numeric fields that fail IsNumeric are left unset, so the
                                    ' row keeps DBNull there instead of failing the import.
                                    If IsNumeric(lSplit(lColID)) Then
                                        If Int32.TryParse(Trim(lSplit(lColID)), lObj) Then
                                            lRow.Item(lCol.colName) = Convert.ToInt32(Trim(lSplit(lColID)))
                                        Else
                                            lRow.Item(lCol.colName) = CInt(Trim(lSplit(lColID)))
                                        End If
                                    End If
                                Case "DOUBLE"
                                    If IsNumeric(lSplit(lColID)) Then
                                        If Double.TryParse(Trim(lSplit(lColID)), lObj) Then
                                            lRow.Item(lCol.colName) = Convert.ToDouble(Trim(lSplit(lColID)))
                                        Else
                                            lRow.Item(lCol.colName) = CDbl(Trim(lSplit(lColID)))
                                        End If
                                    End If
                                Case "DATE"
                                    ' Dates that fail IsDate are left as DBNull, the same as
                                    ' unparseable numbers.
                                    If IsDate(lSplit(lColID)) Then
                                        lRow.Item(lCol.colName) = Convert.ToDateTime(Trim(lSplit(lColID)))
                                    End If
                                Case "BOOLEAN"
                                    ' BOOLEAN and BYTE fields are converted without a prior check.
                                    ' Text such as "yes", or a missing field, throws, and the
                                    ' Catch turns that into a failed import for the whole table.
                                    lRow.Item(lCol.colName) = Convert.ToBoolean(Trim(lSplit(lColID)))
                                Case "BYTE"
                                    lRow.Item(lCol.colName) = Convert.ToByte(Trim(lSplit(lColID)))
                                Case "INTEGER"
                                    If IsNumeric(lSplit(lColID)) Then
                                        If Single.TryParse(Trim(lSplit(lColID)), lObj) Then
                                            lRow.Item(lCol.colName) = Convert.ToSingle(Trim(lSplit(lColID)))
                                        Else
                                            lRow.Item(lCol.colName) = CSng(Trim(lSplit(lColID)))
                                        End If
                                    End If
                                Case "STRING"
                                    ' STRING and MEMO values are stored exactly as split, without
                                    ' Trim, so fixed-width values keep any trailing padding.
                                    lRow.Item(lCol.colName) = lSplit(lColID)
                                Case "SHORT"
                                    If IsNumeric(lSplit(lColID)) Then
                                        If Int16.TryParse(Trim(lSplit(lColID)), lObj) Then
                                            lRow.Item(lCol.colName) = Convert.ToInt16(Trim(lSplit(lColID)))
                                        Else
                                            lRow.Item(lCol.colName) = CShort(Trim(lSplit(lColID)))
                                        End If
                                    End If
                                Case "FLOAT"
                                    If IsNumeric(lSplit(lColID)) Then
                                        If Single.TryParse(Trim(lSplit(lColID)), lObj) Then
                                            lRow.Item(lCol.colName) = Convert.ToSingle(Trim(lSplit(lColID)))
                                        Else
                                            lRow.Item(lCol.colName) = CSng(Trim(lSplit(lColID)))
                                        End If
                                    End If
                            End Select
                            ' lColID follows the schema column order, which is the same order used
                            ' to fill lSplit above.
                            lColID = lColID + 1
                        Next

                        'Add to data table..
                        lDataTable(tableID).Rows.Add(lRow)
                    End If
                Loop
            End Using

            Return True
        Catch lEX As Exception
            lErrorMessage = "Import table '" & strTable & "' Operation Failed. " & lEX.Message
            Return False
        End Try
    End Function

    'Write database to file(s)
    Private Function ExportDatabase() As Boolean
        ' Rewrites one .txt file per table in lDataSet, in the format, separator, encoding and
        ' column order of its schema entry. Every table that Query imports is added to lDataSet
        ' only after it matched a schema entry, so the lookup below finds one.
        Try
            Dim lTable As DataTable
            Dim lEnumerator As IEnumerator
            Dim lSchema As clsSchemaEntry

            lEnumerator = lDataSet.Tables.GetEnumerator
            Do While lEnumerator.MoveNext
                lTable = lEnumerator.Current

                lSchema = New clsSchemaEntry

                Dim lRecEnum As IEnumerator
                Dim lRec As DataRow
                Dim lCol As clsColumn

                ' Like the import lookup in Query, this upper-cases both sides, so the spelling
                ' used in the statement may differ in case from the schema entry.
                For Each lSchema In cSchemaInfo
                    ' The search stops at the first entry whose name matches when case is ignored.
                    ' When two entries differ only in case, the earlier one in the .ini wins.
                    If lSchema.TableName.ToUpper = lTable.TableName.ToUpper Then
                        Exit For
                    End If
                Next

                ' Tables without columns are skipped; a table left with no rows is written empty.
                If lTable.Columns.Count > 0 Then
                    ' The old file is removed before it is rewritten. Tables Query loaded but the
                    ' statement did not change are rewritten as well.
                    If File.Exists(lSchemaFolder & "\" & lTable.TableName & ".txt") Then
                        File.Delete(lSchemaFolder & "\" & lTable.TableName & ".txt")
                    End If

                    ' The encoding comes from the schema entry, so a file keeps the encoding it
                    ' was imported with. A missing or unknown name gives Encoding.Default.
                    Using ls As StreamWriter = New StreamWriter(lSchemaFolder & "\" & lTable.TableName & ".txt", False, GetEncoding(lSchema.FileEncoding))

                        lRecEnum = lTable.Rows.GetEnumerator

                        Do While lRecEnum.MoveNext
                            lRec = lRecEnum.Current
                            'Write a record, based on the schema.
                            Dim lOutputString As String
                            lOutputString = ""

                            Dim lColumnEnum As IEnumerator
                            lColumnEnum = lSchema.Columns.GetEnumerator
                            Do While lColumnEnum.MoveNext
                                lCol = lColumnEnum.Current

                                ' Values are written in schema column order, not DataTable column
                                ' order. Formats other than CSV, LVS and FIX add nothing, so each
                                ' of their records is written as an empty line.
                                Select Case lSchema.Format
                                    Case "CSV"
                                        ' Each CSV value is followed by the separator, and the
                                        ' trailing one is trimmed after the loop. Values "A" and
                                        ' "B" with ";" become "A;B;" and then "A;B".
                                        lOutputString = lOutputString & lRec.Item(lCol.colName).ToString & lSchema.Separator
                                    Case "LVS"
                                        ' LVS writes each field on its own line. The last line
                                        ' break is trimmed below, and WriteLine then ends the
                                        ' record.
                                        lOutputString = lOutputString & lRec.Item(lCol.colName).ToString & vbNewLine
                                    Case "FIX"
                                        Dim lData As String
                                        Dim lChar As Integer

                                        lData = lRec.Item(lCol.colName).ToString

                                        ' Short values are padded with Chr(0) up to the column
                                        ' size: "abc" in a size-5 column becomes "abc" followed by
                                        ' two Chr(0). Longer values are written in full, which
                                        ' shifts the offsets of the columns after them.
                                        If lData.Length < lCol.colDataSize Then
                                            For lChar = 1 To lCol.colDataSize - lData.Length
                                                lData = lData & Chr(0)
                                            Next
                                        End If

                                        lOutputString = lOutputString & lData

                                End Select
                            Loop

                            'Cleanup linedata, remove delimiter.
                            Select Case lSchema.Format
                                Case "CSV"
                                    ' This trims exactly the last separator added in the loop. If
                                    ' an entry has no columns, the string is empty and Left is
                                    ' asked for a negative length.
                                    lOutputString = Left(lOutputString, lOutputString.Length - lSchema.Separator.Length)
                                Case "LVS"
                                    lOutputString = Left(lOutputString, lOutputString.Length - vbNewLine.Length)
                            End Select

                            ' Each DataRow becomes one WriteLine. For LVS that yields one line per
                            ' column per row.
                            ls.WriteLine(lOutputString)
                        Loop

                    End Using
                End If
            Loop

            Return True
        Catch lEx As Exception
            lErrorMessage = "Export database failed: " & lEx.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Releases the loaded tables, the dataset, the schema table and the last result, then detaches
    ''' the Print handler. lOpen is cleared after the Try, so the instance counts as closed even
    ''' when releasing fails.
    ''' </summary>
    Public Sub Close()
        Try
            If Not lDataTable Is Nothing Then
                lDataTable = Nothing
            End If

            If Not lDataSet Is Nothing Then
                lDataSet.Clear()

                lDataSet.Dispose()
            End If
            If Not lSchemaTable Is Nothing Then
                lSchemaTable.Clear()
                lSchemaTable.Dispose()
            End If

            If Not lResultTable Is Nothing Then
                lResultTable.Clear()
                lResultTable.Dispose()
            End If

            cSchemaInfo = Nothing

            ' Query attaches this handler to the shared DsCommand.Print event. Removing it here
            ' stops a closed instance from logging another connection's statements.
            RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
        Catch ex As Exception
            LogMessage("Database closing error: " & ex.Message, LogMessageEnum.eSystemError, True)
        End Try

        lOpen = False
    End Sub

    'Execute an SQL query on the database
    Public Function Query(ByVal sqlQuery As String) As Boolean
        'Import data from the .txt database into a .txt table

        Try
            Dim lMatch As Match
            Dim lTempStartTime As Date
            ' Query works only after a successful Open. Otherwise it logs an error and returns
            ' False without touching lErrorMessage.
            If lOpen Then
                lLastTimeDuration = 0
                lTempStartTime = Now

                'Extract  table names
                'short sql select query, as that one from dsCommand cannot handle relations in other DBEs...
                'SELECT ... FROM <tableName> LEFT JOIN .... may result in parsing errors.

                'Order:
                'Select: check for presence of insert or update or delete:
                'No join support, yet.
                Dim lTables As New Collection
                ' A new DataSet is built on each call, so ReadDataset shows only the tables of the
                ' latest statement.
                lDataSet = New DataSet
                Dim i As Integer

                ' The statement is tested and searched with a trailing vbCrLf appended, and that
                ' same extended text is used for both the test and the table-name extraction. The
                ' INSERT, UPDATE and DELETE checks run in that order, and the first match decides
                ' the kind.
                If Regex.IsMatch(sqlQuery & vbCrLf, csINSERTTABLEQUERY, RegexOptions.IgnoreCase) Then
                    'Insert query
                    For Each lMatch In Regex.Matches(sqlQuery & vbCrLf, csINSERTTABLENAMEQUERY, RegexOptions.IgnoreCase)
                        lTables.Add(lMatch.Value)
                        LogMessage("Table reference InsertTable: " & lMatch.Value & " added", LogMessageEnum.eNormal, True)
                    Next
                ElseIf Regex.IsMatch(sqlQuery & vbCrLf, csUPDATETABLEQUERY, RegexOptions.IgnoreCase) Then
                    'Update query
                    For Each lMatch In Regex.Matches(sqlQuery & vbCrLf, csUPDATETABLENAMEQUERY, RegexOptions.IgnoreCase)
                        lTables.Add(lMatch.Value)
                        LogMessage("Table reference UpdateTable: " & lMatch.Value & " added", LogMessageEnum.eNormal, True)
                    Next
                ElseIf Regex.IsMatch(sqlQuery & vbCrLf, csDELETETABLEQUERY, RegexOptions.IgnoreCase) Then
                    ' For DELETE, the table name is whatever remains of the statement after
                    ' csDELETETABLENAMEQUERY matches are replaced with cFROM. For the name to
                    ' equal a schema table name, that pattern must consume everything but the
                    ' name.
                    lTables.Add(Regex.Replace(sqlQuery & vbCrLf, csDELETETABLENAMEQUERY, cFROM, RegexOptions.IgnoreCase))
                    LogMessage("Table reference DeleteTable: " & Regex.Replace(sqlQuery & vbCrLf, csDELETETABLENAMEQUERY, cFROM, RegexOptions.IgnoreCase) & " added", LogMessageEnum.eNormal, True)
                Else
                    lErrorMessage = "Query method restricted to no action query statements. (Result sets should only be enumerated by calling Read..)"
                    Return False
                End If

                If lTables.Count > 0 Then
                    ' Count + 1 slots are allocated and slots 0 to Count - 1 are used, because the
                    ' Collection lTables is 1-based. Two table names give slots 0 and 1, with slot
                    ' 2 left empty.
                    ReDim lDataTable(lTables.Count)

                    For i = 1 To lTables.Count
                        ' A table named in the statement but missing from the schema keeps this
                        ' empty DataTable, which is never added to lDataSet. The statement then
                        ' runs without it.
                        lDataTable(i - 1) = New DataTable(lTables(i))

                        'Import the table from the source database
                        'Lookup schema for table lTables(i):
                        For Each lCurrentSchema In cSchemaInfo
                            ' If the same table is named twice, it is imported into two slots, and
                            ' the second Tables.Add throws on the duplicate name. The Catch turns
                            ' that into a failed Query.
                            If lCurrentSchema.TableName.ToUpper = lTables(i).ToString.ToUpper Then
                                'lCurrentSchema is set. Now:import 
                                '1) Create a datatable from schema
                                If Not CreateDataTable(lTables(i), i - 1) Then
                                    Return False
                                End If

                                '2) Import a textfile.
                                If Not ImportTextfile(lTables(i), i - 1, GetEncoding(lCurrentSchema.FileEncoding)) Then
                                    Return False
                                End If

                                '3) Add table to collection.
                                lDataSet.Tables.Add(lDataTable(i - 1))

                                LogMessage("Imported table " & lTables(i) & " successfully.", LogMessageEnum.eNormal, gAutoLog)
                                Exit For
                            End If
                        Next
                    Next

                    'Perform a query on the database

                    'Add a printout handler so we can see the output of the query
                    RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
                    ' Removing the handler before adding it keeps exactly one subscription,
                    ' however many times Query runs.
                    AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline

                    ' When the statement does not match csINSERTQUERY, it runs as a non-query and
                    ' the files are rewritten. When it does match, it runs through ExecuteToTable
                    ' and nothing is written back.
                    If Not Regex.IsMatch(sqlQuery, csINSERTQUERY) Then

                        lIsNonquery = True
                        ' dbQueryTimeout currently ignored
                        lAffectedRecords = DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                        ' A negative count from DsCommand is reported as 0, so AffectedRecords is
                        ' never negative.
                        If lAffectedRecords < 0 Then lAffectedRecords = 0

                        'Write result back to textfile(s)
                        If Not ExportDatabase() Then
                            Return False
                        End If

                    Else
                        'Only screen dumps
                        ' lResultTable - Allocate locally, destroy local.
                        ' dbQueryTimeout currently ignored
                        lResultTable = DsCommand.ExecuteToTable(sqlQuery, lDataSet)
                        ' Each ExecuteToTable call replaces lResultTable. On the other branch it
                        ' is left as it was, so Read can still return a result from an earlier
                        ' Query.
                        If Not lResultTable Is Nothing Then
                            lAffectedRecords = lResultTable.Rows.Count
                        Else
                            lAffectedRecords = 0
                        End If
                        lIsNonquery = False

                    End If
                    ' lLastTimeDuration is only set on this successful path. A failed Query leaves
                    ' the 0 it set at the start.
                    If lAffectedRecords < 0 Then lAffectedRecords = 0

                    Dim lTempElapsedTime As TimeSpan
                    lTempElapsedTime = Now.Subtract(lTempStartTime)
                    ' Elapsed time in whole milliseconds, hours included; 2 min 3.004 s gives 123004.
                    lLastTimeDuration = CInt(lTempElapsedTime.TotalMilliseconds)

                    Return True
                Else
                    ' This is reached when the statement was recognised but no table name was
                    ' extracted from it.
                    lErrorMessage = "DML statement expected. Select is not allowed."
                    Return False
                End If
            Else
                ' When the instance is not open, this logs a system error. lErrorMessage keeps
                ' whatever an earlier call left there.
                LogMessage("Mày không kết nối được với database.", LogMessageEnum.eSystemError, True)
                Query = False
            End If
        Catch lEx As Exception
            lErrorMessage = "Query failed: " & lEx.Message
            Query = False
        End Try

    End Function

    ''' <summary>
    ''' Always fails and sets lErrorMessage, whatever the argument.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Not yet supported for textfile."
        Return False
    End Function


    ''' <summary>
    ''' Returns the result of the last ExecuteToTable call, or Nothing if there has been none. The
    ''' caller holds the same instance as this field, and Close disposes it.
    ''' </summary>
    Public Function Read() As DataTable
        Read = lResultTable
    End Function

    ''' <summary>
    ''' Returns the dataset of the last Query, or Nothing before any Query has run.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = lDataSet
    End Function

    ''' <summary>
    ''' Always fails and sets lErrorMessage; none of the arguments are read.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        'No SQL Stored procedure support, INI files are not ment for this anyway..
        lErrorMessage = "No Stored Procedure support for textfile tables. Use ODBC."
        RunStoredProcedure = False
    End Function


End Class
