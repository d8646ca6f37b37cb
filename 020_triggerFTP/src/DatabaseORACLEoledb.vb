' Wraps an OLE DB connection to a database so the rest of the program can open it, run SQL or
' stored procedures, and read back results, row counts, timings and error text through properties.
' Connection settings must be set before Open. Open builds the connection string and replaces
' dbCon. Query and RunStoredProcedure then run against that connection, enlisting in any
' transaction started by BeginTransaction. Each public operation reports failure by returning
' False or leaving ErrorMessage set rather than throwing; CommitTransaction is the one that
' rethrows. Results land in shared fields: the last DataSet, affected-row count, nonquery flag and
' elapsed milliseconds.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEoledb
	
	''' <summary>
	''' Declared WithEvents so that each new connection assigned in Open is automatically hooked to
	''' dbCon_InfoMessage.
	''' </summary>
	Private WithEvents dbCon As OleDbConnection
	''' <summary>
	''' Set by BeginTransaction and attached to every Query command; RunStoredProcedure attaches it
	''' only while lTransaction is True.
	''' </summary>
	Private dbTrans As OleDbTransaction
	Private dbAdapter As OleDbDataAdapter
	Private dbDataset As DataSet
	''' <summary>
	''' Written into the connection string by Open.
	''' </summary>
	Private dbConnectTimeout As Integer
	''' <summary>
	''' Copied to each command's CommandTimeout, in seconds; left at 0, ADO.NET waits without limit.
	''' </summary>
	Private dbQueryTimeout As Integer
	
	''' <summary>
	''' Becomes True only after a successful Open and False after a failed one.
	''' </summary>
	Private lOpen As Boolean
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	Private lErrorMessage As String
	''' <summary>
	''' For nonqueries, rows changed; for selects, rows in the first result table; negative counts
	''' are clamped to 0.
	''' </summary>
	Private lAffectedRecords As Integer
	Private lIsNonquery As Boolean
	Private lTrusted As Boolean
	''' <summary>
	''' Milliseconds taken by the last Open, Query or RunStoredProcedure, measured with Now.
	''' </summary>
	Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    'Set trusted connection
    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
    End Property

    'Get whether last SQL executed was NONQUERY
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    'Get number of affected records
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    'Get last error message
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    'Get schema table
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The four restrictions are catalog, schema, table name and table type, so only
            ' objects of type TABLE are listed.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property
    ''' <summary>
    ''' An empty tableName returns columns of every table; otherwise the third restriction filters
    ''' by table name.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            Else
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    ''' <summary>
    ''' Exposes whichever connection object the most recent Open created.
    ''' </summary>
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    'Set database source
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    'Set username for database connection
    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    'Set password for database connection
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    'Get whether connection is open
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    'Set connection timeout
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    'Set query timeout
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    'Begin transaction
    Public Sub BeginTransaction()

        'Begin transaction
        Try
            ' Throws if dbCon is Nothing or not open; the catch records the message and leaves
            ' lTransaction False.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try

    End Sub

    'Commit transaction
    Public Sub CommitTransaction()

        'Commit transaction
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            ' Unlike rollback, a commit failure is rethrown to the caller after being recorded,
            ' but lTransaction is still cleared by Finally.
            Throw
        Finally
            lTransaction = False
        End Try

    End Sub

    'Rollback transaction
    Public Sub RollbackTransaction()

        'Rollback transaction
        Try
            ' Rollback errors are only recorded, never rethrown, and lTransaction is cleared
            ' either way.
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False

    End Sub

    'Open connection
    Public Function Open() As Boolean

        Dim startTime As Date
        Dim timeSpan As TimeSpan
        Dim dbConnectionstring As String

        '===============================================================================

        'Open connection
        Try

            'Initialize connection time reading
            lLastTimeDuration = 0

            'Start time
            startTime = Now

            ' With trusted off, the string becomes "Provider=...;Connection Timeout=30; data
            ' source = X;User Id=u; Password=p; " for a 30-second timeout.
            dbConnectionstring = "Provider=OraOLEDB.Oracle;Connection Timeout=" & dbConnectTimeout.ToString & ";"
            dbConnectionstring = dbConnectionstring & " data source = " & lDataSource & ";"

            'If trusted connection, then dont add the userid and password
            If Not lTrusted Then
                dbConnectionstring = dbConnectionstring & "User Id=" & lUsername & "; " & "Password=" & lPassword & "; "
            Else
                ' Replaces User Id and Password with Windows integrated authentication.
                dbConnectionstring = dbConnectionstring & "Integrated Security=SSPI; "
            End If

            'Connect
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Any previous connection is closed first, so only one connection is held at a time.
            dbCon = New OleDbConnection(dbConnectionstring)
            ' If this throws, dbCon still holds the failed connection and lOpen turns False.
            dbCon.Open()

            'Log time for connection
            timeSpan = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(timeSpan.TotalMilliseconds)

        Catch ex As Exception
            ' Failures return False with the message prefixed; callers must read ErrorMessage for
            ' the cause.
            lErrorMessage = "Error opening database : " & ex.Message
            lOpen = False
            Return False
        End Try

        'Set flag
        lOpen = True

        'Show
        Return True

        '===============================================================================

    End Function

    'Execute SQL query/statement
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Dim startTime As Date
        Dim timeSpan As TimeSpan

        '===============================================================================

        'Query
        Try

            'Initialize connection time reading
            lLastTimeDuration = 0

            'Start time
            startTime = Now
            ' A new adapter each call, so no command from an earlier query carries over.
            dbAdapter = New OleDbDataAdapter

            'Execute query
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^\s*(update|insert|delete)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then

                'SQL is an update/delete/insert
                lIsNonquery = True

                'Execute query
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' When no transaction was begun, dbTrans is Nothing and the command runs outside a
                ' transaction.
                dbAdapter.UpdateCommand.Transaction = dbTrans

                'Query records
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery

            Else

                'SQL is a select statement
                lIsNonquery = False

                'Execute query
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                'Query records
                dbDataset = New DataSet
                ' Replaces the stored DataSet only on the select path, so ReadDataset keeps
                ' returning the last select's results after a nonquery.
                dbAdapter.Fill(dbDataset)

                'Determine if data is returned
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables.Item(0).Rows.Count
                End If

            End If

            'Ensure same outcome with both SQL server and ACCESS
            If lAffectedRecords < 0 Then
                ' ExecuteNonQuery can return -1 for statements that report no count; this turns it
                ' into 0.
                lAffectedRecords = 0
            End If

            'Log time for connection
            timeSpan = Now.Subtract(startTime)
            lLastTimeDuration = CInt(timeSpan.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Error running query : " & ex.Message
            Return False
        End Try

        '===============================================================================

        Return True

    End Function

    ''' <summary>
    ''' Returns False every time and leaves an explanation in ErrorMessage.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "XMLoutput not implemented..."
        Return False

    End Function

    ''' <summary>
    ''' Returns the DataSet filled by the last select-style Query, or Nothing if none has run.
    ''' </summary>
    Public Function ReadDataset() As DataSet

        Return dbDataset

    End Function
    ''' <summary>
    ''' The colName, colType, colSize, colValue, colDirection and colVariable arrays are parallel:
    ''' index i of each describes one parameter. colName's length drives the loop, and a shorter
    ''' companion array throws, which the catch turns into False.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Dim SQLcommand As OleDbCommand
        Dim colIndex As Integer
        Dim startTime As Date
        Dim timeSpan As TimeSpan
        Dim parameterType As OleDbType

        '===============================================================================

        'Execute Stored Procedure
        Try

            'Initialize connection time reading
            lLastTimeDuration = 0

            'Start time
            startTime = Now

            'Grab connection
            SQLcommand = New OleDbCommand(colSPname, dbCon)
            ' Stored procedures join the transaction only while one is marked active.
            If lTransaction Then SQLcommand.Transaction = dbTrans
            SQLcommand.CommandType = CommandType.StoredProcedure

            'Run through parameters
            For colIndex = 0 To colName.Length - 1

                'Add variables
                If colType(colIndex) = "Number" OrElse colType(colIndex) = "INT" Then
                    ' "Number" and "INT" map to Integer and "Text" to VarChar. Any other type name
                    ' is parsed as an OleDbType member ignoring case, so "DATE" gives
                    ' OleDbType.Date and "Double" gives OleDbType.Double; an unknown name throws
                    ' and the call returns False.
                    parameterType = OleDbType.Integer
                ElseIf colType(colIndex) = "Text" Then
                    parameterType = OleDbType.VarChar
                Else
                    parameterType = DirectCast([Enum].Parse(GetType(OleDbType), colType(colIndex), True), OleDbType)
                End If

                ' colSize must parse as an integer, for example "50" for a 50-character VarChar.
                SQLcommand.Parameters.Add(colName(colIndex), parameterType, Convert.ToInt32(colSize(colIndex)))

                ' The direction name is parsed case-sensitively, so it must be written exactly
                ' "Input", "Output", "InputOutput" or "ReturnValue".
                SQLcommand.Parameters(colName(colIndex)).Direction = DirectCast([Enum].Parse(GetType(ParameterDirection), colDirection(colIndex)), ParameterDirection)

                'Set input values
                If colDirection(colIndex) = "Input" OrElse colDirection(colIndex) = "InputOutput" Then
                    ' Input values are logged before conversion, so a value that then fails to
                    ' convert is still in the log.
                    LogMessage("Input parameter " & colName(colIndex) & " : " & colValue(colIndex), LogMessageEnum.eNormal, gAutoLog)

                    Select Case colType(colIndex)
                        Case "Text"
                            SQLcommand.Parameters(colName(colIndex)).Value = colValue(colIndex)

                        Case "DATE"
                            ' Convert.ToDateTime parses the text using the current culture's date
                            ' format.
                            SQLcommand.Parameters(colName(colIndex)).Value = Convert.ToDateTime(colValue(colIndex))

                        Case "Numeric"
                            ' CDec and CDbl also follow the current culture, so "1,5" and "1.5"
                            ' may be read differently on different machines.
                            SQLcommand.Parameters(colName(colIndex)).Value = CDec(colValue(colIndex))

                        Case "Double"
                            SQLcommand.Parameters(colName(colIndex)).Value = CDbl(colValue(colIndex))

                        Case "INT"
                            SQLcommand.Parameters(colName(colIndex)).Value = Convert.ToInt32(colValue(colIndex))

                        Case "Integer", "Number"
                            SQLcommand.Parameters(colName(colIndex)).Value = Convert.ToInt32(colValue(colIndex))

                        Case "VARCHAR"
                            SQLcommand.Parameters(colName(colIndex)).Value = colValue(colIndex)
                    End Select
                End If

            Next

            'Run script
            lIsNonquery = True

            'Query records
            lAffectedRecords = SQLcommand.ExecuteNonQuery

            'Log time for connection
            timeSpan = Now.Subtract(startTime)
            ' The elapsed time covers parameter setup and execution, but not the output copying
            ' that follows.
            lLastTimeDuration = CInt(timeSpan.TotalMilliseconds)

            'Log values
            For colIndex = 0 To colDirection.Length - 1
                ' Only "Output" and "InputOutput" parameters are copied, each into the user
                ' variable named at the same index of colVariable.
                If colDirection(colIndex) = "Output" OrElse colDirection(colIndex) = "InputOutput" Then
                    ' Output values are read only after ExecuteNonQuery, since the provider fills
                    ' them during execution.
                    LogMessage("Output parameter " & colName(colIndex) & " : " & SQLcommand.Parameters(colName(colIndex)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Convert.ToString turns a database null into an empty string before it is
                    ' stored in the user variable.
                    SetUserVar(colVariable(colIndex), Convert.ToString(SQLcommand.Parameters(colName(colIndex)).Value))
                End If
            Next

        Catch ex As Exception
            lErrorMessage = "Error running stored procedure : " & ex.Message
            Return False
        End Try

        '===============================================================================

        Return True

    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage

        ' Provider informational messages are logged only when the global gDatabaseShowInfoMessage
        ' flag is on.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If

    End Sub
End Class
