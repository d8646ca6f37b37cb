' Wraps an Oracle connection made through the OLE DB provider. Callers set the data source,
' credentials and timeouts through write-only properties, call Open to build the connection string
' and connect, then run statements with Query or RunStoredProcedure. Results are read back through
' ReadDataset, AffectedRecords, isNonQuery and LastDuration. Open, Query and RunStoredProcedure
' report failure by returning False and leaving the text in ErrorMessage rather than throwing.
' BeginTransaction stores a transaction that later commands attach to, and CommitTransaction or
' RollbackTransaction ends it.
Imports System.Data.OleDb

''' <summary>
''' Keeps this class out of COM type export.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEoledb
    '+ Must support the following:
    '+Any Server Name WITH
    '+ Username
    '+ Password
    '+ UID/PWD = t/f
    '+ ConnectionTimeout
    '+ QueryTimeout
    '+ Transactions t/f
    '+ Stored procedures t/f
    '+ XML query result input t/f
    '+ XML query result output t/f

    Private WithEvents dbCon As OleDbConnection

    ''' <summary>
    ''' Set by BeginTransaction and not cleared by commit or rollback; Query hands whatever it holds
    ''' to every command it builds.
    ''' </summary>
    Private dbTrans As OleDbTransaction
    Private dbAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Replaced only by a row-returning Query, so nonquery and stored procedure calls leave the
    ''' previous result in place for ReadDataset.
    ''' </summary>
    Private dbDataset As System.Data.DataSet

    'Connection string vars
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Changed only by Open: True after a successful connect, False after a failed one.
    ''' </summary>
    Private lOpen As Boolean      'Open flag
    Private lDataSource As String  'Connection string keys
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String  'Error handling Var
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Chooses in Open between the Trusted_Connection key and the User Id and Password pair.
    ''' </summary>
    Private lTrusted As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, Query or RunStoredProcedure; each resets it to 0 first,
    ''' so a failed call reads 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True only between a successful BeginTransaction and a commit or rollback; RunStoredProcedure
    ''' attaches dbTrans only while this is True.
    ''' </summary>
    Private lTransaction As Boolean

    Public ReadOnly Property LastDuration As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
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
            ' Restrictions follow the OLE DB order catalog, schema, table name, table type, so
            ' only rows of type TABLE come back. Needs the connection created by Open.
            SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table; otherwise the name is passed as
            ' the third restriction, the table name, exactly as given.
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            Else
                SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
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
    ''' Needs an open connection from Open; a failure is kept in ErrorMessage and not thrown,
    ''' leaving lTransaction False.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            'NOTE: This sub should NOT be called if the database score file
            ' has transactions enabled.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            ' Unlike a rollback, a failed commit is rethrown after its message is recorded; the
            ' Finally clears lTransaction either way.
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
            Throw
        Finally
            lTransaction = False
        End Try
    End Sub

    Public Sub RollbackTransaction()
        Try
            ' A rollback failure is swallowed, so only ErrorMessage shows it.
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        'HARDWIRING the connection string in this base class
        Dim ConStr As String
        Dim tDateStart As Date
        Dim dur As System.TimeSpan

        Try

            lLastTimeDuration = 0

            tDateStart = Now

            'Load the connection string with provider, timeout, and source
            ConStr = "Provider=OraOLEDB.Oracle;OLE DB Services=-2; Connection Timeout=" & Me.dbConnectTimeout.ToString & ";"
            ConStr = ConStr & " Data Source=" & lDataSource & ";"

            'Append UID & PWD or Trusted Connection key
            If lTrusted = True Then
                ConStr = ConStr & "Trusted_Connection=Yes"
            Else
                ' Credentials are appended exactly as set through Username and Password.
                ConStr = ConStr & "User Id=" & lUsername & ";Password=" & lPassword & ";"
            End If

            'Create the db object with the connection string
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Any previous connection is closed first. Assigning the WithEvents field moves the
            ' InfoMessage handler onto the new connection.
            dbCon = New OleDbConnection(ConStr)
            dbCon.Open()

            'Stop timer
            dur = Now.Subtract(tDateStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(dur.TotalMilliseconds)

        Catch e As Exception
            ' A failed Open clears the isOpen flag.
            lErrorMessage = "Error in connection open: " & e.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        'Set the open flag
        lOpen = True
        Open = True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        'Run the given query on the db
        Dim tDateStart As Date
        Dim dur As System.TimeSpan

        Try
            lLastTimeDuration = 0

            tDateStart = Now
            '+Adapter exec
            dbAdapter = New System.Data.OleDb.OleDbDataAdapter

            'Execute the query
            If Not Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(?i)^[\s]*insert|^[\s]*update|^[\s]*create|^[\s]*delete|^[\s]*drop|^[\s]*alter") Then
                ' The (?i) option covers every alternative and ^ anchors to the start of the text.
                ' So "  Update t set x=1" takes the nonquery path, while a SELECT, a MERGE or text
                ' that starts with a comment goes through Fill.
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill opens and closes its own reader over the command and adds one table per
                ' result set.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    ' Three fetched rows give 3. If Fill adds no table, the count from the
                    ' previous call stays.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                '+Nonquery
                lIsNonquery = True

                ' The adapter's UpdateCommand only holds the command here; it is run directly with
                ' ExecuteNonQuery and the adapter's Update is never called.
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If

            ' ExecuteNonQuery returns -1 when no row count applies, as for create or drop, and
            ' that becomes 0.
            If (lAffectedRecords < 0) Then lAffectedRecords = 0

            'Stop timer
            dur = Now.Subtract(tDateStart)
            lLastTimeDuration = CInt(dur.TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "Error in running query: " & e.Message
            Query = False
            Exit Function
        End Try

        Query = True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails for this provider and writes nothing.
        lErrorMessage = "Format not valid with this data type."
        XMLoutput = False
    End Function

    Public Function ReadDataset() As DataSet
        ' Gives the DataSet from the latest row-returning Query, or Nothing before any.
        ReadDataset = Me.dbDataset
    End Function

    ''' <summary>
    ''' The column arrays are parallel, with one entry per parameter at the same index. colName sets
    ''' the count, so the other arrays need at least as many entries.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim cProc As OleDbCommand
        Dim tDateStart As Date
        Dim dur As TimeSpan

        Try
            Dim dataType As OleDbType
            Dim j As Integer
            Dim i As Integer

            lLastTimeDuration = 0

            tDateStart = Now
            cProc = New OleDbCommand(colSPname, dbCon)

            'Set the command to a sproc
            cProc.CommandType = CommandType.StoredProcedure
            ' A transaction is attached only while one is active, unlike Query, which always
            ' passes dbTrans.
            If lTransaction Then cProc.Transaction = dbTrans

            'add parameters
            For i = 0 To colName.Length - 1

                Select Case colType(i)
                    Case "Int32"
                        dataType = OleDbType.Integer
                    Case "String"
                        dataType = OleDbType.VarChar
                    Case "Float"
                        dataType = OleDbType.Decimal
                    Case "Date/Time"
                        dataType = OleDbType.DBTimeStamp
                    Case "Standard"
                        dataType = OleDbType.Char
                    Case Else
                        ' Names not listed above must match an OleDbType member exactly. An
                        ' unknown name throws, and the call returns False.
                        dataType = CType([Enum].Parse(GetType(OleDbType), colType(i)), OleDbType)
                End Select

                ' The size text is parsed as an integer, so "50" with "String" gives a VarChar of
                ' length 50; text that is not numeric throws and the call returns False.
                cProc.Parameters.Add(colName(i), dataType, Convert.ToInt32(colSize(i)))
                ' Only the exact names "Input" and "InputOutput" get a value below, and only
                ' "Output" and "InputOutput" are read back afterwards.
                cProc.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Input parameter: " & colName(i) & " = " & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' Only these seven type names assign a value. For any other name, such as one
                    ' parsed in the first Select, the input parameter is left without a value.
                    ' "Double" and "Integer" get their OleDbType through the Enum.Parse branch
                    ' above.
                    Select Case colType(i)
                        Case "Standard"
                            cProc.Parameters(colName(i)).Value = colValue(i)

                        Case "Date/Time"
                            cProc.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))

                        Case "Float"
                            ' "12.5" becomes Decimal 12.5 to match the Decimal parameter type
                            ' chosen above; parsing follows the current culture.
                            cProc.Parameters(colName(i)).Value = CDec(colValue(i))

                        Case "Double"
                            cProc.Parameters(colName(i)).Value = CDbl(colValue(i))

                        Case "Integer"
                            cProc.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case "Int32"
                            cProc.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case "String"
                            cProc.Parameters(colName(i)).Value = colValue(i)

                    End Select
                End If

            Next i

            'run the sproc
            lIsNonquery = True
            ' The provider's count is kept as returned; unlike in Query, it is not clamped at 0.
            lAffectedRecords = cProc.ExecuteNonQuery()

            'Stop timer
            dur = Now.Subtract(tDateStart)
            lLastTimeDuration = CInt(dur.TotalMilliseconds)

            'Get output parameter values
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
                    LogMessage("Output parameter: " & colName(j) & " = " & cProc.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Each output value is converted to a string and stored in the user variable
                    ' named at the same index in colVariable. The loop runs over colDirection's
                    ' length.
                    modQuery.SetUserVar(colVariable(j), Convert.ToString(cProc.Parameters(colName(j)).Value))
                End If
            Next j

        Catch e As Exception
            lErrorMessage = "Error in running stored procedure: " & e.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        RunStoredProcedure = True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider info messages from the connection are logged only while this global flag is
        ' True.
        If gDatabaseShowInfoMessage = True Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
