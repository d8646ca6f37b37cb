''' <summary>
''' Wraps one OLE DB connection so callers can open it from a stored connection string, run SQL text
''' or stored procedures, and then read the results and status through properties instead of
''' catching exceptions. Open must succeed before Query, RunStoredProcedure, BeginTransaction or the
''' schema properties are used, because they all act on the connection it creates. Each operation
''' records its elapsed milliseconds and a record count, and on failure it stores a message and
''' returns False. The transaction held in dbTrans is attached to every command that Query and
''' RunStoredProcedure build.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseOLEDB
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage receives InfoMessage events from whichever
    ''' connection Open assigned most recently.
    ''' </summary>
    Private WithEvents dbCon As OleDb.OleDbConnection
    ''' <summary>
    ''' Stays Nothing until BeginTransaction succeeds, so commands run without a transaction until
    ''' then.
    ''' </summary>
    Private dbTrans As OleDb.OleDbTransaction
    Private dbAdapter As OleDb.OleDbDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Seconds copied into CommandTimeout on each command that Query creates, and 0 if never set.
    ''' </summary>
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    ''' <summary>
    ''' Written only on failure, so after later successful calls it still holds the most recent
    ''' failure's text.
    ''' </summary>
    Private lErrorMessage As String
    ''' <summary>
    ''' Holds the row count of the first filled table for dataset queries and the ExecuteNonQuery
    ''' result otherwise.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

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
            ' The restriction array holds catalog, schema, table name and table type; "TABLE"
            ' limits the result to user tables, leaving out views and system tables.
            SchemaTables = dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Tables, New String(3) {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table; otherwise the third restriction
            ' limits the result to that table.
            If StrComp(tableName, "") = 0 Then
                SchemaColumns = Connection.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                SchemaColumns = dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns, New String(3) {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            ' Backslashes are stored as pipes, so "C:\data\x.mdb" is kept as "C:|data|x.mdb".
            lDataSource = Replace(value, "\", "|")
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Sub BeginTransaction()
        Try
            ' This throws when the connection is not open or not yet created; the failure clears
            ' lTransaction and stores the message without gDatabasePrefix.
            dbTrans = Connection.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Cleared even when Commit throws.
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim start As Date
        Dim diff As TimeSpan
        Try
            lLastTimeDuration = 0
            start = Now
            ' Closes the previous connection before replacing it, so repeated Open calls do not
            ' leave it open.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon = New OleDb.OleDbConnection(lDataSource)
            Connection.Open()
            diff = Now.Subtract(start)
            ' Elapsed time in whole milliseconds, hours included; 1 h 2 min 3.5 s gives 3723500.
            lLastTimeDuration = CInt(diff.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = gDatabasePrefix & ex.Message
            ' A failed open leaves LastDuration at 0 and isOpen False.
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim start, finish As Date
        Dim diff As TimeSpan

        Try
            lLastTimeDuration = 0
            start = Now
            ' A fresh adapter is created on each call, so commands from an earlier query are not
            ' reused.
            dbAdapter = New OleDb.OleDbDataAdapter
            ' A statement that does not match __QUERYREG runs through ExecuteNonQuery.
            ' Only matching statements are filled into a dataset.
            If Not Text.RegularExpressions.Regex.IsMatch(sqlQuery, __QUERYREG) Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery returns -1 for statements that report no row count; the check
                ' below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill creates one table per result set, but only the rows of the first table are
                ' counted; three rows returned gives AffectedRecords = 3.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            finish = Now
            diff = finish.Subtract(start)
            ' Set only on success; a failed query leaves LastDuration at 0.
            lLastTimeDuration = CInt(diff.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = gDatabasePrefix & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails for this provider and records the reason.
        lErrorMessage = gDatabasePrefix & "The XML method is not supported by this provider"
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        ' Returns the dataset from the most recent Query that filled one; non-query calls do not
        ' replace it, and it is Nothing before the first such Query.
        Return dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and indexed together; colName sets the length of the parameter loop
    ''' and colDirection sets the length of the output loop.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim spCommand As OleDb.OleDbCommand
        Dim start As Date
        Try
            lLastTimeDuration = 0
            Dim i As Integer
            Dim enumType As OleDb.OleDbType
            start = Now
            spCommand = New OleDb.OleDbCommand(colSPname, dbCon)
            spCommand.CommandType = CommandType.StoredProcedure
            spCommand.Transaction = dbTrans
            For i = 0 To colName.Length - 1
                ' Any type text other than "INTEGER" goes through Enum.Parse, which matches
                ' OleDbType member names case-sensitively and throws on an unknown name, so the
                ' call returns False.
                Select Case colType(i)
                    Case "INTEGER"
                        enumType = OleDb.OleDbType.Integer
                    Case Else
                        enumType = [Enum].Parse(GetType(OleDb.OleDbType), colType(i))
                End Select
                ' The size text is converted with Convert.ToInt32; text that is not numeric
                ' throws.
                spCommand.Parameters.Add(colName(i), enumType, Convert.ToInt32(colSize(i)))
                ' The direction text must spell a ParameterDirection member name, with matching
                ' case.
                spCommand.Parameters(colName(i)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(i))
                ' A value is assigned only when the direction text is exactly "IN" under a binary
                ' compare.
                If StrComp(colDirection(i), "IN") = 0 Then
                    LogMessage("Setting parameter name " & colName(i) & " to value " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    ' The text value is converted according to the type text; a type not listed
                    ' here leaves the parameter's Value unset.
                    Select Case colType(i)
                        Case "CHAR"
                            spCommand.Parameters(colName(i)).Value = colValue(i)
                        Case "DATE"
                            spCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "DECIMAL"
                            spCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "FLOAT"
                            spCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "INTEGER"
                            spCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "INT"
                            spCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VARCHAR"
                            spCommand.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next
            lIsNonquery = True
            ' Unlike Query, this count is not clamped, so -1 can be stored.
            lAffectedRecords = spCommand.ExecuteNonQuery
            Dim diff As TimeSpan = Now.Subtract(start)
            lLastTimeDuration = CInt(diff.TotalMilliseconds)
            ' Output values are available only after execution; each "OUT" entry is copied as a
            ' string into the user variable named at the same index of colVariable.
            For i = 0 To colDirection.Length - 1
                If StrComp(colDirection(i), "OUT") = 0 Then
                    LogMessage("Reading out parameter name " & colName(i) & " of value " & spCommand.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), Convert.ToString(spCommand.Parameters(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = gDatabasePrefix & ex.Message
            Return False
        End Try
        Return True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server informational messages are logged only when the global flag is set.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
