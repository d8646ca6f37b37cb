' Wraps an OLE DB connection to an Oracle data source through the MSDAORA provider, built from
' write-only settings that must be assigned before Open is called. Open assembles the connection
' string and opens the connection. Query and RunStoredProcedure then run commands on that
' connection and record the elapsed milliseconds, the affected or returned row count and, on
' failure, an error message, returning False instead of throwing. A transaction started by
' BeginTransaction is held in shared state and attached to later commands until CommitTransaction
' or RollbackTransaction clears the flag. Select results stay in a DataSet that ReadDataset
' returns until the next select replaces it.
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEmicrosoft

    ''' <summary>
    ''' WithEvents ties dbCon_InfoMessage to whichever connection is currently assigned, so the new
    ''' connection that Open creates is handled without any extra wiring.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Query attaches this to every command, while RunStoredProcedure attaches it only while
    ''' lTransaction is True.
    ''' </summary>
    Private dbTrans As OleDbTransaction
    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet

    ''' <summary>
    ''' Timeouts are in seconds and default to 0 when never set; a CommandTimeout of 0 lets a
    ''' command wait without limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Only Open sets this, so it reports the outcome of the last Open call rather than the live
    ''' connection state.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Holds rows changed by a non-query or rows in the first result table of a select.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Each timed call resets this to 0 first, so it stays 0 after a failure.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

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

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The restriction order is catalog, schema, table name, table type, and "TABLE" in the
            ' fourth slot leaves views and system tables out.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' An empty name returns the columns of every visible table.
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            Else
                ' The table name goes in the third restriction slot; the restriction order is
                ' catalog, schema, table, column.
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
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
            Return lOpen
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


    Public Sub BeginTransaction()
        Try
            ' Fails if the connection is not open, in which case the error is recorded and no
            ' exception reaches the caller.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            ' Unlike rollback, a commit failure is rethrown after being recorded, and Finally
            ' clears the flag in both cases.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            lTransaction = False
        End Try
    End Sub

    Public Sub RollbackTransaction()
        Try
            ' Rollback errors are only recorded, and the flag is cleared whether or not the
            ' rollback succeeded.
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim startTime As Date
        Dim timerSpan As TimeSpan
        Dim sqlConnect As String

        Try
            lLastTimeDuration = 0
            startTime = Now
            ' With a timeout of 30 this begins "Provider=MSDAORA;Connect Timeout=30", followed by
            ' the data source and credentials, each ended by a semicolon.
            sqlConnect = "Provider=MSDAORA;Connect Timeout=" & dbConnectTimeout.ToString
            sqlConnect = sqlConnect & ";Data Source=" & lDataSource & ";User ID=" & lUsername & ";Password=" & lPassword & ";"
            ' Closing any earlier connection first lets Open be called again to reconnect with
            ' changed settings.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(sqlConnect)
            dbCon.Open()
            timerSpan = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(timerSpan.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Failed to open database connection: " & ex.Message
            ' The error text is prefixed so callers can tell a connect failure from a query
            ' failure.
            lOpen = False
            Return False
        End Try


        lOpen = True
        Return True
   End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim startTime As Date
        Dim stopTime As Date
        Dim timerSpan As TimeSpan

        Try
            lLastTimeDuration = 0
            startTime = Now

            ' A fresh adapter for each call means no command from an earlier query is carried
            ' over.
            dbAdapter = New OleDbDataAdapter
            ' The match ignores case and is anchored at the start, so only text that begins with
            ' "select" after optional whitespace is filled into a DataSet. Everything
            ' else runs through ExecuteNonQuery.
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^\s*select\s+.*", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ' An update, delete of insert query
                lIsNonquery = True
                ' UpdateCommand only holds the command, which is run directly with ExecuteNonQuery
                ' and not through the adapter's Update.
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery returns -1 for statements that report no row count, such as DDL,
                ' and the clamp below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                ' A select query
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                ' A new DataSet for each select means ReadDataset returns only the latest results,
                ' while a non-query leaves the previous DataSet in place.
                dbDataset = New DataSet
                ' Fill adds one table per result set, and only the first is counted.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            stopTime = Now
            timerSpan = stopTime.Subtract(startTime)
            ' CInt rounds the fractional milliseconds, so 1234.6 ms is stored as 1235.
            lLastTimeDuration = CInt(timerSpan.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Failed to open database connection: " & ex.Message
            ' Failure returns False without throwing.
            Return False
        End Try

        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Not implemented yet"
        Return False
    End Function

    ''' <summary>
    ''' Returns Nothing until a select has succeeded.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' All arrays are parallel and indexed by the position in colName, so each must be at least as
    ''' long as colName. colVariable is read only for entries whose direction is "Output" or
    ''' "InputOutput".
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim cmdSP As OleDbCommand
        Dim timeStart As Date
        Dim timeEnd As Date
        Dim timeSpanTotalTimeUsed As TimeSpan
        Dim loopNr As Integer
        Dim loopTypes As OleDbType
        Dim loopOutputNr As Integer
        Dim loopMaxOutput As Integer

        Try
            lLastTimeDuration = 0
            ' Get the start time
            timeStart = Now

            ' Define the command and setup the parameters
            cmdSP = New OleDbCommand(colSPname, dbCon)
            cmdSP.CommandType = CommandType.StoredProcedure
            ' Procedures join the transaction only while the flag is set.
            If lTransaction Then cmdSP.Transaction = dbTrans
            ' Append all attributes to the SP command
            For loopNr = 0 To colName.Length - 1
                ' Define the type
                Select Case colType(loopNr)
                    Case "adVarChar"
                        loopTypes = OleDbType.VarChar
                    Case "adChar"
                        loopTypes = OleDbType.Char
                    Case "adDateTime"
                        loopTypes = OleDbType.Date
                    Case "adNumeric"
                        loopTypes = OleDbType.Numeric
                    Case "adDouble", "adFloat"
                        loopTypes = OleDbType.Double
                    Case "adVarWChar"
                        loopTypes = OleDbType.VarWChar
                    Case Else
                        ' Any other string must be an exact OleDbType member name, such as
                        ' "Integer" for OleDbType.Integer; an unknown name throws and is caught
                        ' below.
                        loopTypes = DirectCast([Enum].Parse(GetType(System.Data.OleDb.OleDbType), colType(loopNr)), OleDbType)
                End Select
                ' Add the parameter to the command
                cmdSP.Parameters.Add(colName(loopNr), loopTypes, Convert.ToInt32(colSize(loopNr)))
                ' Direction strings must be ParameterDirection member names such as "Input",
                ' "Output", "InputOutput" or "ReturnValue".
                cmdSP.Parameters(colName(loopNr)).Direction = DirectCast([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(loopNr)), ParameterDirection)
                ' A value is assigned only for "Input" and "InputOutput". Type strings not listed
                ' below leave the parameter without a value.
                If colDirection(loopNr) = "Input" OrElse colDirection(loopNr) = "InputOutput" Then
                    LogMessage("LogMode not Debug; " & "output SP: " & colName(loopNr) & " with value: " & colValue(loopNr), LogMessageEnum.eNormal, gAutoLog)
                    ' Set the value
                    Select Case colType(loopNr)
                        Case "adChar"
                            cmdSP.Parameters(colName(loopNr)).Value = colValue(loopNr)
                        Case "adDateTime"
                            cmdSP.Parameters(colName(loopNr)).Value = Convert.ToDateTime(colValue(loopNr))
                        Case "adNumeric"
                            cmdSP.Parameters(colName(loopNr)).Value = CDec(colValue(loopNr))
                        Case "adDouble"
                            cmdSP.Parameters(colName(loopNr)).Value = CDbl(colValue(loopNr))
                        Case "adFloat"
                            cmdSP.Parameters(colName(loopNr)).Value = CDbl(colValue(loopNr))
                        Case "adVarChar"
                            cmdSP.Parameters(colName(loopNr)).Value = colValue(loopNr)
                        Case "adVarWChar"
                            cmdSP.Parameters(colName(loopNr)).Value = colValue(loopNr)
                    End Select
                End If
            Next
            lIsNonquery = True
            ' The count is stored as ExecuteNonQuery returns it, without the clamp to 0 that Query
            ' applies.
            lAffectedRecords = cmdSP.ExecuteNonQuery()
            ' Get the end time
            timeEnd = Now
            ' Compute the time used
            timeSpanTotalTimeUsed = timeEnd.Subtract(timeStart)
            lLastTimeDuration = CInt(timeSpanTotalTimeUsed.TotalMilliseconds)
            ' The loop bound comes from colDirection, so any entry past the end of colName fails
            ' its name lookup and ends in the Catch.
            loopMaxOutput = colDirection.Length - 1
            For loopOutputNr = 0 To loopMaxOutput
                ' Output values can only be read after ExecuteNonQuery has returned.
                If colDirection(loopOutputNr) = "Output" OrElse colDirection(loopOutputNr) = "InputOutput" Then
                    LogMessage("LogMode not Debug; " & "output SP: " & colName(loopOutputNr) & " with value: " & cmdSP.Parameters(colName(loopOutputNr)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Convert.ToString turns a DBNull output into an empty string before the value
                    ' is handed over with the target variable name.
                    SetUserVar(colVariable(loopOutputNr), Convert.ToString(cmdSP.Parameters(colName(loopOutputNr)).Value))
                End If
            Next
        Catch ex As Exception
            ' This also catches failures in parameter setup and output handling, and outputs
            ' already passed to SetUserVar before the failure stay set.
            lErrorMessage = "Error RunStoredProcedure: " & ex.Message
            Return False
        End Try

        ' The update was successfull
        Return True
    End Function

    ''' <summary>
    ''' Forwards provider informational messages to the log only when gDatabaseShowInfoMessage is
    ''' set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' See if the has to be send to the console or logfile
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub
End Class
