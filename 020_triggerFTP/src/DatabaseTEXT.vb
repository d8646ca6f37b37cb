' Exposes the text files in a schema folder as tables that SQL-style statements can run against.
' Open reads a schema file into one clsSchemaEntry per table, giving its name, line format,
' separator, encoding and ordered columns, and lists every column in lSchemaTable. Query finds the
' table names in the statement, builds a typed DataTable for each through CreateDataTable, and
' fills it from that table's data file through ImportTextfile. The statement then runs over
' lDataSet through QueryADataSet.DsCommand, either into a result table or as a non-query, after
' which ExportDatabase writes every loaded table back to its file. Open must come before Query,
' and failures are reported as False with the text left in lErrorMessage.
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseTEXT

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Set True by Open and False by Close; SchemaColumns returns Nothing and Query fails while it
    ''' is False.
    ''' </summary>
    Private lOpen As Boolean
    Private lSchemaFolder As String
    Private lTable As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen As Boolean
    ''' <summary>
    ''' Built by Open with three columns and filled by AddSchemaTable with one row per schema
    ''' column, in schema file order.
    ''' </summary>
    Private lSchemaTable As DataTable
    ''' <summary>
    ''' Query sizes this with ReDim lDataTable(tVariable.Count), which gives Count + 1 slots; only
    ''' indexes 0 to Count - 1 are used, and each is the tableID passed to CreateDataTable and
    ''' ImportTextfile.
    ''' </summary>
    Private lDataTable() As DataTable
    ''' <summary>
    ''' Recreated by every open Query; holds the imported tables that the command reads or changes
    ''' and that ExportDatabase writes back.
    ''' </summary>
    Private lDataSet As DataSet
    ''' <summary>
    ''' Holds the result of the last statement run through ExecuteToTable; Read returns it.
    ''' </summary>
    Private lResultTable As DataTable
    ''' <summary>
    ''' Schema entries in the order they appear in the schema file; it is Nothing if GetSchemaInfo
    ''' failed.
    ''' </summary>
    Private cSchemaInfo As Collection
    ''' <summary>
    ''' Shared state: Query's loop sets this to the matching schema entry before calling
    ''' CreateDataTable and ImportTextfile, which read it instead of taking it as a parameter, so
    ''' those two must only be called right after it is set.
    ''' </summary>
    Private lCurrentSchema As clsSchemaEntry

    ''' <summary>
    ''' One column line of the schema. colDataSize is the field width for fixed-width lines on both
    ''' import and export, and defaults to 1 when the line gives no size.
    ''' </summary>
    Private Class clsColumn
        Public colName As String
        Public colDataType As String
        Public colDataSize As Integer
    End Class

    ''' <summary>
    ''' One table of the schema. Columns is kept in schema order, and that order is also the field
    ''' order on every data line. Separator is only filled for the delimited format recognised in
    ''' GetSchemaInfo.
    ''' </summary>
    Private Class clsSchemaEntry
        Public TableName As String
        Public FileEncoding As String
        Public Separator As String
        Public Format As String
        Public Columns As New Collection
    End Class

    ''' <summary>
    ''' Milliseconds taken by the last successful Query; each open Query resets it to 0 at its
    ''' start.
    ''' </summary>
    ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    ''' <summary>
    ''' True after the last statement ran through ExecuteNonQuery, False after it ran through
    ''' ExecuteToTable.
    ''' </summary>
    ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    ''' <summary>
    ''' Rows in the result table for a select, or the count returned by ExecuteNonQuery; both are
    ''' clamped so they are never negative.
    ''' </summary>
    ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = lSchemaTable
        End Get
    End Property

    ''' <summary>
    ''' Builds a new three-column table from those lSchemaTable rows whose table field equals
    ''' strTable. Each matching row copies the column name and gets the same fixed first value. When
    ''' the object is not open, the Get reaches its end without a Return, so the result is Nothing.
    ''' </summary>
    ReadOnly Property SchemaColumns(Optional ByVal strTable As String = "") As DataTable
        Get
            Dim lColumns As DataTable
            Dim rowInfo As DataRow
            Dim rowSchema As DataRow
            Dim xRowColl As IEnumerator

            If lOpen Then
                lColumns = New DataTable()
                With lColumns
                    .Columns.Add(eacsfnmlb(1020))
                    .Columns.Add(eacsfnmlb(1044))
                    .Columns.Add(eacsfnmlb(1068))
                End With

                With lSchemaTable
                    Try
                        ' The enumerator is walked by hand, and the Finally disposes it only if it
                        ' implements IDisposable, which is how a For Each loop behaves.
                        xRowColl = .Rows.GetEnumerator()
                        Do While xRowColl.MoveNext()
                            rowInfo = CType(xRowColl.Current, DataRow)
                            If (rowInfo(eacsfnmlb(1094)) = strTable) Then
                                rowSchema = lColumns.NewRow()
                                rowSchema(eacsfnmlb(1118)) = eacsfnmlb(1142)
                                rowSchema(eacsfnmlb(1156)) = strTable
                                rowSchema(eacsfnmlb(1180)) = rowInfo(eacsfnmlb(1206))
                                lColumns.Rows.Add(rowSchema)
                            End If
                        Loop
                    Finally
                        If TypeOf xRowColl Is IDisposable Then
                            TryCast(xRowColl, IDisposable).Dispose()
                        End If
                    End Try
                End With

                Return lColumns
            End If
        End Get
    End Property

    ''' <summary>
    ''' Joined directly with fixed strings to form the schema and data file paths. No path-joining
    ''' call is made, so whatever separator the path needs must already be part of this value or of
    ''' those strings.
    ''' </summary>
    WriteOnly Property SchemaFolder() As String
        Set(ByVal Folder As String)
            lSchemaFolder = Folder
        End Set
    End Property

    WriteOnly Property Table() As String
        Set(ByVal Value As String)
            lTable = Value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

#Region "Local Functions"

    ''' <summary>
    ''' Maps the encoding name from a schema entry to a .NET encoding. A name that matches none of
    ''' the cases falls through to Encoding.Default. ImportTextfile and ExportDatabase both use
    ''' this, so a table is read and written with the same encoding.
    ''' </summary>
    Private Function GetEncoding(ByVal strEncoding As String) As System.Text.Encoding
        Select Case strEncoding
            Case eacsfnmlb(1324)
                Return System.Text.Encoding.ASCII
            Case eacsfnmlb(1338)
                Return System.Text.Encoding.BigEndianUnicode
            Case eacsfnmlb(1374)
                Return System.Text.Encoding.Unicode
            Case eacsfnmlb(1392)
                Return System.Text.Encoding.UTF32
            Case eacsfnmlb(1406)
                Return System.Text.Encoding.UTF7
            Case eacsfnmlb(1418)
                Return System.Text.Encoding.UTF8
            Case Else
                Return System.Text.Encoding.Default
        End Select
    End Function

    ''' <summary>
    ''' Reads the schema file one line at a time. A line matching the header pattern starts a new
    ''' entry, and the key/value lines after it fill that entry until an empty line or a line
    ''' matching the stop pattern, which is consumed. On any exception the whole result is Nothing
    ''' and lErrorMessage is set. No entries are kept from a partial read.
    ''' </summary>
    Private Function GetSchemaInfo() As Collection
        Dim strResult As String
        Dim tResult As clsSchemaEntry
        Dim objSchema As Collection
        Dim tFormat As String
        Dim tColumns As String
        Dim tColumn As clsColumn

        Try
            objSchema = New Collection
            ' The schema file path is lSchemaFolder followed by a fixed file name. A missing file
            ' throws here and is caught below.
            Using strStream As New System.IO.StreamReader(String.Concat(lSchemaFolder, eacsfnmlb(1430)))
                Do While strStream.EndOfStream = False
                    strResult = strStream.ReadLine()
                    If Regex.IsMatch(strResult, eacsfnmlb(1456)) Then
                        tResult = New clsSchemaEntry

                        ' The header may take either of two forms. Each form has its own
                        ' replacement that strips the line down to the table name.
                        If Regex.IsMatch(strResult, eacsfnmlb(1474), RegexOptions.IgnoreCase) Then
                            tResult.TableName = Regex.Replace(strResult, eacsfnmlb(1488), eacsfnmlb(1520), RegexOptions.IgnoreCase)
                        Else
                            tResult.TableName = Regex.Replace(strResult, eacsfnmlb(1528), eacsfnmlb(1550))
                        End If
                        ' The stored name is whatever CheckFixSchemaName returns. Query and
                        ' ExportDatabase compare against this value, ignoring case.
                        tResult.TableName = CheckFixSchemaName(tResult.TableName)
                        Do While strStream.EndOfStream = False
                            strResult = strStream.ReadLine()
                            If strResult = "" Or Regex.IsMatch(strResult, eacsfnmlb(1558)) Then
                                Exit Do
                            Else
                                ' Two replacements split each line into a key (tColumns) and a
                                ' value (tFormat). The key picks the kind of line, and the value
                                ' carries its content.
                                tColumns = Regex.Replace(strResult, eacsfnmlb(1568), eacsfnmlb(1590))
                                tFormat = Regex.Replace(strResult, eacsfnmlb(1598), eacsfnmlb(1620))
                                Select Case tColumns.ToUpper()
                                    Case eacsfnmlb(1628)
                                        tResult.Format = tFormat.ToUpper()
                                        ' Format is kept in upper case. If its first nine
                                        ' characters match the delimited marker, the separator is
                                        ' taken from the value in its original case, and Format is
                                        ' replaced by a fixed name. ExportDatabase and
                                        ' ImportTextfile test Format against that name.
                                        If (Left(tResult.Format, 9) = eacsfnmlb(1644)) Then
                                            tResult.Separator = Regex.Replace(tFormat, eacsfnmlb(1666), eacsfnmlb(1690))
                                            tResult.Format = eacsfnmlb(1698)
                                        End If
                                    Case eacsfnmlb(1720)
                                        tResult.FileEncoding = tFormat
                                    Case Else
                                        ' Any other key whose first three characters match the
                                        ' column prefix, in any case, becomes a column; other keys
                                        ' are ignored.
                                        If Left(tColumns, 3).ToUpper = eacsfnmlb(1740) Then
                                            tColumn = New clsColumn
                                            ' The value is split on single spaces: word 0 is the
                                            ' name and word 1 is the type. A value with fewer than
                                            ' two words throws IndexOutOfRangeException, and the
                                            ' Catch then discards the whole schema.
                                            tColumn.colName = tFormat.Split(" ")(0)
                                            tColumn.colDataType = tFormat.Split(" ")(1)

                                            If tFormat.Split(" ").Length >= 3 Then
                                                ' The size is word 3 when there are four or more
                                                ' words, otherwise the last word. For example, "Code
                                                ' Text Len 8" gives index 3, which is 8, and "Code
                                                ' Text 8" gives index Min(3, 2) = 2, which is also
                                                ' 8. A non-numeric word throws when it is converted
                                                ' to Integer.
                                                tColumn.colDataSize = tFormat.Split(" ")(Math.Min(3, tFormat.Split(" ").Length - 1))
                                            Else
                                                tColumn.colDataSize = 1
                                            End If

                                            tResult.Columns.Add(tColumn)
                                        End If
                                End Select
                            End If
                        Loop
                        ' Open creates lSchemaTable before calling this function, and
                        ' AddSchemaTable writes rows into it. The name passed here is the entry's
                        ' own, so the name check inside always succeeds. The Boolean result is
                        ' ignored.
                        AddSchemaTable(tResult.TableName, tResult)
                        ' Entries are added without a key, so two tables with the same name are
                        ' both kept; Query and ExportDatabase each stop at the first one that
                        ' matches.
                        objSchema.Add(tResult)
                    End If
                Loop
            End Using
        Catch e As Exception
            lErrorMessage = eacsfnmlb(1750) & e.Message
            objSchema = Nothing
        End Try
        Return objSchema
    End Function

    ''' <summary>
    ''' Handles DsCommand's Print event. It logs each statement when gDatabaseShowInfoMessage is
    ''' set. DoEvents then processes pending Windows Forms messages, so the UI stays responsive
    ''' while the command runs.
    ''' </summary>
    Private Sub dsCommandWriteline(ByVal sender As Object, ByVal e As QueryADataSet.PrintEventArgs)
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Statement, LogMessageEnum.eNormal, gAutoLog)
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Adds one row per column of lSchemaInfo to lSchemaTable. It returns False only when the names
    ''' differ or an exception occurs. An entry with no columns sets lErrorMessage but still returns
    ''' True and adds no rows.
    ''' </summary>
    Private Function AddSchemaTable(ByVal strTable As String, ByRef lSchemaInfo As clsSchemaEntry) As Boolean
        Dim tColumn As clsColumn
        Dim tRow As DataRow
        Dim tColEnum As IEnumerator

        Try
            If (lSchemaInfo.TableName = strTable) Then
                If (lSchemaInfo.Columns.Count > 0) Then
                    Try
                        tColEnum = lSchemaInfo.Columns.GetEnumerator
                        Do While tColEnum.MoveNext
                            tColumn = CType(tColEnum.Current, clsColumn)
                            tRow = lSchemaTable.NewRow
                            tRow(eacsfnmlb(1786)) = eacsfnmlb(1810)
                            tRow(eacsfnmlb(1824)) = strTable
                            tRow(eacsfnmlb(1848)) = tColumn.colName
                            lSchemaTable.Rows.Add(tRow)
                        Loop
                    Finally
                        If TypeOf tColEnum Is IDisposable Then
                            TryCast(tColEnum, IDisposable).Dispose()
                        End If
                    End Try
                Else
                    lErrorMessage = eacsfnmlb(1874) + strTable + eacsfnmlb(1912)
                    Return True
                End If
            Else
                lErrorMessage = String.Concat(eacsfnmlb(1982), strTable, eacsfnmlb(2020))
                Return False
            End If
            Return True
        Catch e As Exception
            lErrorMessage = eacsfnmlb(2070) + strTable + eacsfnmlb(2108) & e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the DataTable for slot tableID from lCurrentSchema. This replaces the placeholder
    ''' that Query put in that slot. A column whose type name matches none of the cases is left out.
    ''' </summary>
    Private Function CreateDataTable(ByVal strTable As String, ByVal tableID As Integer) As Boolean
        Dim tColumn As clsColumn
        Dim tColEnum As IEnumerator

        Try
            If (lCurrentSchema.TableName.ToUpper = strTable.ToUpper) Then
                ' A schema with no columns sets lErrorMessage but still returns True. Query then
                ' imports into a table that has no columns.
                If lCurrentSchema.Columns.Count > 0 Then
                    lDataTable(tableID) = New DataTable(strTable)
                    Try
                        tColEnum = lCurrentSchema.Columns.GetEnumerator
                        Do While tColEnum.MoveNext
                            tColumn = CType(tColEnum.Current, clsColumn)
                            Select Case tColumn.colDataType.ToUpper
                                Case eacsfnmlb(2116)
                                    ' Each case passes a type name to Type.GetType. ImportTextfile
                                    ' later converts field text according to the same type names.
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2128)))
                                Case eacsfnmlb(2158)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2176)))
                                Case eacsfnmlb(2204)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2218)))
                                Case eacsfnmlb(2248)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2260)))
                                Case eacsfnmlb(2294)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2304)))
                                Case eacsfnmlb(2336)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2348)))
                                Case eacsfnmlb(2374)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2394)))
                                Case eacsfnmlb(2424)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2444)))
                                Case eacsfnmlb(2474)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2488)))
                                Case eacsfnmlb(2516)
                                    lDataTable(tableID).Columns.Add(tColumn.colName, System.Type.GetType(eacsfnmlb(2532)))
                                Case Else
                            End Select
                        Loop
                    Finally
                        If TypeOf tColEnum Is IDisposable Then
                            TryCast(tColEnum, IDisposable).Dispose()
                        End If
                    End Try
                Else
                    lErrorMessage = eacsfnmlb(2562) + strTable + eacsfnmlb(2602)
                    Return True
                End If
            Else
                lErrorMessage = eacsfnmlb(2672) + strTable + eacsfnmlb(2712)
                Return False
            End If
            Return True
        Catch e As Exception
            lErrorMessage = eacsfnmlb(2778) + strTable + eacsfnmlb(2818) & e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the data file for strTable into lDataTable(tableID), reading one row per non-empty
    ''' line with fileEncoding. The path is lSchemaFolder, a fixed prefix, the table name and a
    ''' fixed suffix. ExportDatabase writes to the same path. If the file does not exist, the
    ''' function returns True and the table stays empty, so a select sees no rows, and a later
    ''' non-query creates the file.
    ''' </summary>
    Private Function ImportTextfile(ByVal strTable As String, ByVal tableID As Integer, ByVal fileEncoding As System.Text.Encoding) As Boolean
        Dim cResultLine As Integer
        Dim cColumn As Integer
        Dim tColumn As clsColumn
        Dim cColEnum As IEnumerator
        Dim ImportResult(-1) As String
        Dim tSeparator As String
        Dim tpResult As String
        Dim tpRow As System.Data.DataRow
        Dim tPos As Integer
        Dim tData As Object

        Try
            If System.IO.File.Exists(String.Concat(lSchemaFolder, eacsfnmlb(2826), strTable, eacsfnmlb(2832))) Then
                Using strStream As New System.IO.StreamReader(String.Concat(lSchemaFolder, eacsfnmlb(2844), strTable, eacsfnmlb(2850)), fileEncoding)
                    cResultLine = 0
                    tSeparator = lCurrentSchema.Separator
                    ' One format name replaces the schema separator with a fixed one, so that
                    ' format needs no separator in the schema.
                    If lCurrentSchema.Format.ToUpper = eacsfnmlb(2862) Then tSeparator = eacsfnmlb(2890)

                    cColumn = 0
                    Do While Not strStream.EndOfStream
                        tpResult = strStream.ReadLine
                        cColumn = cColumn + 1
                        ' Empty lines are skipped and produce no row.
                        If (tpResult <> "") Then
                            Select Case lCurrentSchema.Format.ToUpper
                                ' Fixed-width lines are cut at running offsets of colDataSize. For
                                ' widths 3 and 5 and the line ABCDEFG (length 7), the first field
                                ' is ABC. At offset 3, 3 + 5 exceeds 7, so the second field is the
                                ' rest, DEFG. A third field would start at offset 8, past the end,
                                ' and be "".
                                Case eacsfnmlb(2896)
                                    cResultLine = 0
                                    tPos = 0
                                    ' The array gets Count + 1 slots, one more than the columns.
                                    ' The extra slot is never read.
                                    ReDim ImportResult(lCurrentSchema.Columns.Count)
                                    Try
                                        cColEnum = lCurrentSchema.Columns.GetEnumerator
                                        Do While cColEnum.MoveNext
                                            tColumn = CType(cColEnum.Current, clsColumn)
                                            If tpResult.Length >= tPos And tpResult.Length >= tPos + tColumn.colDataSize Then
                                                ImportResult(cResultLine) = tpResult.Substring(tPos, tColumn.colDataSize)
                                            ElseIf tpResult.Length > tPos And tPos + tColumn.colDataSize > tpResult.Length Then
                                                If tPos = 0 Then
                                                    ImportResult(cResultLine) = tpResult
                                                Else
                                                    ImportResult(cResultLine) = tpResult.Substring(tPos)
                                                End If
                                            ElseIf tPos + tColumn.colDataSize > tpResult.Length Then
                                                If (tPos = 0) Then
                                                    If tpResult.Length > 0 Then ImportResult(cResultLine) = tpResult
                                                Else
                                                    ImportResult(cResultLine) = ""
                                                End If
                                            End If
                                            tPos = tPos + tColumn.colDataSize
                                            cResultLine = cResultLine + 1
                                        Loop
                                    Finally
                                        If TypeOf cColEnum Is IDisposable Then
                                            TryCast(cColEnum, IDisposable).Dispose()
                                        End If
                                    End Try
                                Case Else
                                    ' Other formats split on the separator, ignoring case. ReDim
                                    ' Preserve then forces the array to the column count plus one.
                                    ' Extra fields are dropped, and missing ones become Nothing;
                                    ' for example, three columns and a line holding two fields
                                    ' leave Nothing for the third.
                                    ImportResult = Split(tpResult, tSeparator, , CompareMethod.Text)
                                    ReDim Preserve ImportResult(lCurrentSchema.Columns.Count)
                            End Select

                            'Foreach Column
                            cResultLine = 0
                            ' Fields are matched to columns by position, using the schema order of
                            ' lCurrentSchema.Columns.
                            tpRow = lDataTable(tableID).NewRow
                            Try
                                cColEnum = lCurrentSchema.Columns.GetEnumerator
                                Do While cColEnum.MoveNext
                                    tColumn = CType(cColEnum.Current, clsColumn)
                                    tData = Nothing
                                    Select Case tColumn.colDataType.ToUpper
                                        Case eacsfnmlb(2922)
                                            tpRow(tColumn.colName) = ImportResult(cResultLine)
                                        Case eacsfnmlb(2934)
                                            ' A field that fails IsNumeric, including Nothing from
                                            ' a short line, jumps to nextColumn and leaves the
                                            ' column DBNull.
                                            If Not IsNumeric(ImportResult(cResultLine)) Then GoTo nextColumn
                                            ' TryParse gives the strict parse. CInt is the
                                            ' fallback for text that IsNumeric accepts but
                                            ' Integer.TryParse rejects, and it rounds; for
                                            ' example, "12.7" becomes 13.
                                            If Integer.TryParse(Trim(ImportResult(cResultLine)), tData) Then
                                                tpRow(tColumn.colName) = Convert.ToInt32(Trim(ImportResult(cResultLine)))
                                            Else
                                                tpRow(tColumn.colName) = CInt(Trim(ImportResult(cResultLine)))
                                            End If
                                        Case eacsfnmlb(2952)
                                            If Not IsNumeric(ImportResult(cResultLine)) Then GoTo nextColumn
                                            If Double.TryParse(Trim(ImportResult(cResultLine)), tData) Then
                                                tpRow(tColumn.colName) = Convert.ToDouble(Trim(ImportResult(cResultLine)))
                                            Else
                                                tpRow(tColumn.colName) = CDbl(Trim(ImportResult(cResultLine)))
                                            End If
                                        Case eacsfnmlb(2966)
                                            ' A value that IsDate rejects leaves the column DBNull
                                            ' instead of throwing.
                                            If Not IsDate(ImportResult(cResultLine)) Then GoTo nextColumn
                                            tpRow(tColumn.colName) = Convert.ToDateTime(Trim(ImportResult(cResultLine)))
                                        Case eacsfnmlb(2978)
                                            ' Boolean and Byte fields are converted without a
                                            ' check first. A bad value throws, the Catch below
                                            ' returns False, and Query then fails.
                                            tpRow(tColumn.colName) = Convert.ToBoolean(Trim(ImportResult(cResultLine)))
                                        Case eacsfnmlb(2988)
                                            tpRow(tColumn.colName) = Convert.ToByte(Trim(ImportResult(cResultLine)))
                                        Case eacsfnmlb(3000)
                                            If Not IsNumeric(ImportResult(cResultLine)) Then GoTo nextColumn
                                            If Single.TryParse(Trim(ImportResult(cResultLine)), tData) Then
                                                tpRow(tColumn.colName) = Convert.ToSingle(Trim(ImportResult(cResultLine)))
                                            Else
                                                tpRow(tColumn.colName) = CSng(Trim(ImportResult(cResultLine)))
                                            End If
                                        Case eacsfnmlb(3020)
                                            tpRow(tColumn.colName) = ImportResult(cResultLine)
                                        Case eacsfnmlb(3040)
                                            If Not IsNumeric(ImportResult(cResultLine)) Then GoTo nextColumn
                                            If Int16.TryParse(Trim(ImportResult(cResultLine)), tData) Then
                                                tpRow(tColumn.colName) = Convert.ToInt16(Trim(ImportResult(cResultLine)))
                                            Else
                                                ' CShort rounds halves to even, so "12.5" gives 12.
                                                tpRow(tColumn.colName) = CShort(Trim(ImportResult(cResultLine)))
                                            End If
                                        Case eacsfnmlb(3054)
                                            If Not IsNumeric(ImportResult(cResultLine)) Then GoTo nextColumn
                                            If Single.TryParse(Trim(ImportResult(cResultLine)), tData) Then
                                                tpRow(tColumn.colName) = Convert.ToSingle(Trim(ImportResult(cResultLine)))
                                            Else
                                                tpRow(tColumn.colName) = CSng(Trim(ImportResult(cResultLine)))
                                            End If
                                        Case Else
                                    End Select
nextColumn:
                                    cResultLine = cResultLine + 1
                                Loop
                            Finally
                                If TypeOf cColEnum Is IDisposable Then
                                    TryCast(cColEnum, IDisposable).Dispose()
                                End If
                            End Try
                            ' The row is added even if every column was skipped and left DBNull.
                            lDataTable(tableID).Rows.Add(tpRow)
                        End If
                    Loop
                End Using
            Else
                Return True
            End If

            Return True
        Catch e As Exception
            ' Rows added before the failure stay in lDataTable(tableID), but Query returns False
            ' and does not add the table to lDataSet.
            lErrorMessage = eacsfnmlb(3070) + strTable + eacsfnmlb(3108) & e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes every table in lDataSet back to its data file, using the format, separator, encoding
    ''' and column order of the matching schema entry. Query calls it only after a non-query, so
    ''' tables the statement only read are rewritten too. Any exception stops the export, sets
    ''' lErrorMessage and returns False. Files already written stay written.
    ''' </summary>
    Private Function ExportDatabase() As Boolean
        Dim tColumn As clsColumn
        Dim tColumnInfo As clsSchemaEntry
        Dim tString As String
        Dim tTable As DataTable
        Dim tTableEnum As IEnumerator
        Dim tRowEnum As IEnumerator
        Dim tColumnEnum As IEnumerator
        Dim tRow As DataRow
        Dim tLine As String
        Dim tPosition As Integer

        Try
            Try
                tTableEnum = lDataSet.Tables.GetEnumerator
                Do While tTableEnum.MoveNext
                    tTable = CType(tTableEnum.Current, DataTable)
                    tColumnInfo = New clsSchemaEntry
                    Try
                        tColumnEnum = cSchemaInfo.GetEnumerator
                        Do While tColumnEnum.MoveNext
                            tColumnInfo = CType(tColumnEnum.Current, clsSchemaEntry)
                            ' The match ignores case, like the lookup in Query.
                            If (tColumnInfo.TableName.ToUpper = tTable.TableName.ToUpper) Then
                                Exit Do
                            End If
                        Loop
                    Finally
                        If TypeOf tColumnEnum Is IDisposable Then
                            TryCast(tColumnEnum, IDisposable).Dispose()
                        End If
                    End Try

                    ' A table without columns is skipped; a table left with no rows is written empty.
                    If tTable.Columns.Count > 0 Then
                        ' The data file is deleted and recreated in full from the table's current
                        ' rows. No partial update is made.
                        If System.IO.File.Exists(lSchemaFolder & eacsfnmlb(3116) & tTable.TableName & eacsfnmlb(3122)) Then
                            System.IO.File.Delete(lSchemaFolder & eacsfnmlb(3134) & tTable.TableName & eacsfnmlb(3140))
                        End If

                        ' The path is built the same way as in ImportTextfile. The encoding comes
                        ' from the schema entry, so a later import reads the file back with the
                        ' same encoding.
                        Using Stream As New System.IO.StreamWriter(lSchemaFolder & eacsfnmlb(3152) & tTable.TableName & eacsfnmlb(3158), False, GetEncoding(tColumnInfo.FileEncoding))
                            Try
                                tRowEnum = tTable.Rows.GetEnumerator
                                Do While tRowEnum.MoveNext
                                    tRow = CType(tRowEnum.Current, DataRow)
                                    tLine = ""
                                    Try
                                        tColumnEnum = tColumnInfo.Columns.GetEnumerator
                                        Do While tColumnEnum.MoveNext
                                            tColumn = CType(tColumnEnum.Current, clsColumn)
                                            ' Format was upper-cased in GetSchemaInfo, so this
                                            ' case-sensitive Select matches the names
                                            ' ImportTextfile compares after ToUpper.
                                            Select Case tColumnInfo.Format
                                                Case eacsfnmlb(3170)
                                                    ' In the delimited format every value is followed by
                                                    ' the separator, and the extra trailing one is cut
                                                    ' at the end of the row. For example, values A and B
                                                    ' with a one-character separator S give ASBS, which
                                                    ' the cut turns into ASB.
                                                    tLine = tLine & tRow(tColumn.colName).ToString & tColumnInfo.Separator
                                                Case eacsfnmlb(3192)
                                                    tLine = tLine & tRow(tColumn.colName).ToString & eacsfnmlb(3220)
                                                Case eacsfnmlb(3226)
                                                    tString = tRow(tColumn.colName).ToString
                                                    ' In the fixed-width format a shorter value is
                                                    ' padded on the right with a fixed string until it
                                                    ' reaches colDataSize. A value at or over the width
                                                    ' is written unchanged.
                                                    If tString.Length < tColumn.colDataSize Then
                                                        For tPosition = 1 To (tColumn.colDataSize - tString.Length)
                                                            tString = tString & eacsfnmlb(3252)
                                                        Next
                                                    End If
                                                    tLine = tLine + tString
                                                Case Else

                                            End Select
                                        Loop
                                    Finally
                                        If TypeOf tColumnEnum Is IDisposable Then
                                            TryCast(tColumnEnum, IDisposable).Dispose()
                                        End If
                                    End Try
                                    Select Case tColumnInfo.Format
                                        Case eacsfnmlb(3258)
                                            ' Removes exactly one trailing separator or fixed
                                            ' delimiter, as appended by the column loop above.
                                            tLine = Left(tLine, tLine.Length - tColumnInfo.Separator.Length)
                                        Case eacsfnmlb(3280)
                                            tLine = Left(tLine, tLine.Length - eacsfnmlb(3308).Length)
                                    End Select
                                    Stream.WriteLine(tLine)
                                Loop
                            Finally
                                If TypeOf tRowEnum Is IDisposable Then
                                    TryCast(tRowEnum, IDisposable).Dispose()
                                End If
                            End Try
                        End Using
                    End If
                Loop
            Finally
                If TypeOf tTableEnum Is IDisposable Then
                    TryCast(tTableEnum, IDisposable).Dispose()
                End If
            End Try
            Return True
        Catch e As Exception
            lErrorMessage = eacsfnmlb(3314) & e.Message
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Clears and disposes the loaded dataset, the schema table and the result table, and detaches
    ''' the Print handler. Exceptions are logged instead of being stored in lErrorMessage. lOpen is
    ''' set to False after the Try, so it becomes False even when cleanup fails.
    ''' </summary>
    Sub Close()
        Try
            If lDataTable IsNot Nothing Then
                If lDataSet IsNot Nothing Then
                    lDataSet.Clear()
                    lDataSet.Dispose()
                End If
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
            RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
            lDataTable = Nothing
        Catch e As Exception
            LogMessage(eacsfnmlb(3352) & e.Message, LogMessageEnum.eSystemError, True)
        End Try
        lOpen = False
    End Sub

    ''' <summary>
    ''' These three calls do nothing. A non-query's changes are written to the files inside Query
    ''' itself.
    ''' </summary>
    Sub BeginTransaction()
    End Sub

    Sub CommitTransaction()
    End Sub

    Sub RollbackTransaction()
    End Sub

    ''' <summary>
    ''' Creates lSchemaTable before reading the schema, because GetSchemaInfo adds rows to it
    ''' through AddSchemaTable. AddSchemaTable and SchemaColumns address its columns by name.
    ''' </summary>
    Function Open() As Boolean
        Try
            lSchemaTable = New DataTable
            With lSchemaTable
                .Columns.Add(eacsfnmlb(1232))
                .Columns.Add(eacsfnmlb(1256))
                .Columns.Add(eacsfnmlb(1280))
            End With
            ' GetSchemaInfo catches its own errors and returns Nothing, so Open still sets lOpen
            ' and returns True in that case, with the reason in lErrorMessage.
            cSchemaInfo = GetSchemaInfo()
            lOpen = True
            Return True
        Catch e As Exception
            lErrorMessage = eacsfnmlb(1306) & e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs one statement over tables loaded fresh from their text files. It takes table names from
    ''' the statement, loads each one that has a schema entry, then runs the statement and times it.
    ''' The outcome is stored for AffectedRecords, isNonQuery, LastDuration, Read and ReadDataset.
    ''' Each failure path returns False, and most of them set lErrorMessage.
    ''' </summary>
    Function Query(ByVal sqlQuery As String) As Boolean
        Dim xTableColl As IEnumerator
        Dim cResult As Integer
        Dim xManager As Match
        Dim tVariable As Collection
        Dim tDuration As TimeSpan
        Dim tStarttime As Date
        Try
            If lOpen Then
                lLastTimeDuration = 0
                tStarttime = Now
                tVariable = New Collection

                ' A new DataSet per call means each query sees the files as they are on disk now,
                ' not tables left in memory by an earlier call.
                lDataSet = New DataSet

                ' The statement is tested against three patterns, in order, with a fixed string
                ' appended to it. The first two collect every match as a table name. The third
                ' cuts the statement down to a single name. Anything else fails.
                If Regex.IsMatch(sqlQuery + eacsfnmlb(3404), eacsfnmlb(3410), RegexOptions.IgnoreCase) Then
                    'SQL queries
                    Try
                        xTableColl = Regex.Matches(sqlQuery + eacsfnmlb(3504), eacsfnmlb(3510), RegexOptions.IgnoreCase).GetEnumerator
                        Do While xTableColl.MoveNext
                            xManager = CType(xTableColl.Current, Match)
                            ' tVariable has no keys, so a table named twice is collected twice.
                            ' Adding the second DataTable with the same name to lDataSet throws,
                            ' and Query returns False through the outer Catch.
                            tVariable.Add(xManager.Value, Nothing)
                            LogMessage(eacsfnmlb(3604) & xManager.Value + eacsfnmlb(3642), LogMessageEnum.eNormal, True)
                        Loop
                    Finally
                        If TypeOf xTableColl Is IDisposable Then
                            TryCast(xTableColl, IDisposable).Dispose()
                        End If
                    End Try
                ElseIf Regex.IsMatch(sqlQuery + eacsfnmlb(3648), eacsfnmlb(3654), RegexOptions.IgnoreCase) Then
                    Try
                        'select Table_name from schema
                        xTableColl = Regex.Matches(sqlQuery + eacsfnmlb(3726), eacsfnmlb(3732), RegexOptions.IgnoreCase).GetEnumerator
                        Do While xTableColl.MoveNext
                            xManager = CType(xTableColl.Current, Match)
                            tVariable.Add(xManager.Value, Nothing)
                            LogMessage(eacsfnmlb(3804) + xManager.Value + eacsfnmlb(3842), LogMessageEnum.eNormal, True)
                        Loop
                    Finally
                        If TypeOf xTableColl Is IDisposable Then
                            TryCast(xTableColl, IDisposable).Dispose()
                        End If
                    End Try
                ElseIf Regex.IsMatch(sqlQuery + eacsfnmlb(3848), eacsfnmlb(3854), RegexOptions.IgnoreCase) Then
                    tVariable.Add(Regex.Replace(sqlQuery + eacsfnmlb(3894), eacsfnmlb(3900), eacsfnmlb(3940), RegexOptions.IgnoreCase), Nothing)
                    LogMessage(eacsfnmlb(3948) + Regex.Replace(sqlQuery + eacsfnmlb(3986), eacsfnmlb(3992), eacsfnmlb(4032), RegexOptions.IgnoreCase) + eacsfnmlb(4040), LogMessageEnum.eNormal, True)
                Else
                    lErrorMessage = eacsfnmlb(4046)
                    Return False
                End If

                ' If the patterns matched but found no names, nothing is loaded and Query fails
                ' with lErrorMessage set.
                If tVariable.Count > 0 Then
                    ReDim lDataTable(tVariable.Count)

                    'create dataTables for each schema
                    For cResult = 1 To tVariable.Count
                        ' Each slot starts as a plain DataTable with no columns. If no schema
                        ' entry matches the name, it stays that way and is never added to
                        ' lDataSet, so the statement runs without that table.
                        lDataTable(cResult - 1) = New DataTable(CStr(tVariable.Item(cResult)))

                        Try
                            xTableColl = cSchemaInfo.GetEnumerator
                            Do While xTableColl.MoveNext

                                lCurrentSchema = CType(xTableColl.Current, clsSchemaEntry)
                                If (lCurrentSchema.TableName.ToUpper = tVariable.Item(cResult).ToString.ToUpper) Then
                                    ' lCurrentSchema was just set to the matching entry, which is
                                    ' what CreateDataTable and ImportTextfile read. If either call
                                    ' fails, Query returns False at once, leaving lDataSet partly
                                    ' filled.
                                    If Not CreateDataTable(CStr(tVariable.Item(cResult)), cResult - 1) Then Return False
                                    If ImportTextfile(CStr(tVariable.Item(cResult)), cResult - 1, GetEncoding(lCurrentSchema.FileEncoding)) Then
                                        lDataSet.Tables.Add(lDataTable(cResult - 1))
                                        LogMessage(eacsfnmlb(4146) & tVariable.Item(cResult) & eacsfnmlb(4206), LogMessageEnum.eNormal, gAutoLog)
                                    Else
                                        Return False
                                    End If
                                    Exit Do
                                End If
                            Loop
                        Finally
                            If TypeOf xTableColl Is IDisposable Then
                                TryCast(xTableColl, IDisposable).Dispose()
                            End If
                        End Try
                    Next

                    ' Removing the handler before adding it keeps exactly one subscription across
                    ' repeated Query calls. RemoveHandler does nothing when the handler is not
                    ' attached.
                    RemoveHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline
                    AddHandler QueryADataSet.DsCommand.Print, AddressOf dsCommandWriteline

                    ' This test uses the raw statement, with no suffix appended and without
                    ' IgnoreCase, so it is case-sensitive. A match runs the statement as a query,
                    ' and anything else runs as a non-query.
                    If Regex.IsMatch(sqlQuery, eacsfnmlb(4212)) Then
                        lResultTable = QueryADataSet.DsCommand.ExecuteToTable(sqlQuery, lDataSet)
                        If lResultTable IsNot Nothing Then
                            lAffectedRecords = lResultTable.Rows.Count
                        Else
                            lAffectedRecords = 0
                        End If
                        lIsNonquery = False
                    Else
                        lIsNonquery = True
                        ' After a non-query, ExportDatabase writes the changed dataset back to
                        ' disk. If the export fails, Query returns False, even though the command
                        ' already ran.
                        lAffectedRecords = QueryADataSet.DsCommand.ExecuteNonQuery(sqlQuery, lDataSet)
                        If lAffectedRecords < 0 Then lAffectedRecords = 0
                        If ExportDatabase() = False Then Return False
                    End If

                    If lAffectedRecords < 0 Then lAffectedRecords = 0

                    tDuration = Now.Subtract(tStarttime)
                    ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
                    lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
                    Return True
                Else
                    lErrorMessage = eacsfnmlb(4252)
                    Return False
                End If
            Else
                ' Calling Query before Open is logged as a system error and returns False, and
                ' lErrorMessage keeps its earlier value.
                LogMessage(eacsfnmlb(4352), LogMessageEnum.eSystemError, True)
                Return False
            End If
        Catch e As Exception
            lErrorMessage = eacsfnmlb(4414) & e.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets lErrorMessage and returns False. The file name is not used.
    ''' </summary>
    Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = eacsfnmlb(4434)
        Return False
    End Function

    ''' <summary>
    ''' lResultTable is only assigned by a select, so after a non-query this still returns the
    ''' previous select's result.
    ''' </summary>
    Public Function Read() As DataTable
        Read = lResultTable
    End Function

    ''' <summary>
    ''' Returns the tables loaded by the last Query. After a non-query, these include the command's
    ''' changes, which were also written back to the files.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = lDataSet
    End Function

    ''' <summary>
    ''' Sets lErrorMessage and returns False. None of the arguments is used.
    ''' </summary>
    Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), _
                                ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
        lErrorMessage = eacsfnmlb(4524)
        Return False
    End Function

End Class
