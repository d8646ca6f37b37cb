Imports System.text.RegularExpressions

''' <summary>
'''   The database class with support for Oracle database through OLE DB
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEoledb

    'SQL-statements
    Private WithEvents dbCon As System.Data.OleDb.OleDbConnection
    Private dbTrans As System.Data.OleDb.OleDbTransaction
    Private dbAdapter As System.Data.OleDb.OleDbDataAdapter
    Private dbDataset As System.Data.DataSet

    'Connection variables
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    'Local variables
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String

    Private lErrorMessage As String
    Private lAffectedRecords As Integer

    Private lIsNonquery As Boolean
    Private lTrusted As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

    ''' <summary>
    '''   Gets the duration time of the last executed SQL query
    ''' </summary>
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    ''' <summary>
    '''   Determines if the current database connection uses Windows account verification (trusted connection)
    ''' </summary>
    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
    End Property

    ''' <summary>
    '''   Determines if the current SQL statement is a nonquery update statement
    ''' </summary>
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ''' <summary>
    '''   Gets the number of affected records from a database operation
    ''' </summary>
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ''' <summary>
    '''   Gets the message error of last database operation
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    '''   Gets the name of the tables inside the current database
    ''' </summary>
    Public ReadOnly Property SchemaTables() As System.Data.DataTable
        Get
            ' The restrictions are catalog, schema, table name and table type. Only objects of
            ' type TABLE are returned.
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    ''' <summary>
    '''   Gets the name of the columns inside the current table
    ''' </summary>
    ''' <param name="tableName">Name of table to query the columns</param>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As System.Data.DataTable
        Get
            If tableName = "" Then
                ' An empty name returns the columns of every table visible to the connection.
                Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                ' The table name goes in the third restriction, and the catalog, schema and column
                ' restrictions are left open.
                Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ''' <summary>
    '''   Gets the connection object from the database class
    ''' </summary>
    Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    ''' <summary>
    '''   Sets the database data source of the current database
    ''' </summary>
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    ''' <summary>
    '''   Sets the database username of the current database
    ''' </summary>
    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    ''' <summary>
    '''   Sets the database password of the current database
    ''' </summary>
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    ''' <summary>
    '''   Determines if the current database connection is still running
    ''' </summary>
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    ''' <summary>
    '''   Sets the connection timeout time for the connection
    ''' </summary>
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    ''' <summary>
    '''   Sets the query timeout time for all queries execute by this database class
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property


    ''' <summary>
    '''   Begins a new database transaction
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            ' This fails if the connection is not open. On failure the message is kept and
            ' lTransaction stays False.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    '''   Commits a transaction if any
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            ' If no transaction was begun, dbTrans is Nothing and the resulting exception ends up
            ' in lErrorMessage and is rethrown. The flag is cleared either way.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    '''   Rolls back a transaction if any
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            ' As with commit, a missing transaction only records an error, and lTransaction is
            ' still cleared.
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try

        lTransaction = False
    End Sub

    ''' <summary>
    '''   Opens a new instance of the database connection
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim preMs As Date
            Dim difTime As TimeSpan

            'Reset the last duration
            lLastTimeDuration = 0

            'Open the connection
            preMs = Now
            ' The Connection Timeout value is in seconds.
            Dim strConnection As String = "Provider=OraOLEDB.Oracle.1;Connection Timeout=" + dbConnectTimeout.ToString()
            strConnection = strConnection + ";Persist Security Info=False;Data Source=" & lDataSource
            If lTrusted Then
                ' With SSPI the Windows identity is used, and the username and password are not
                ' sent.
                strConnection = strConnection + ";Integrated Security=SSPI"
            Else
                strConnection = strConnection & ";User ID=" & lUsername & ";Password=" & lPassword & ";Persist Security Info=False"
            End If

            ' Assigning the WithEvents field moves the InfoMessage handler to the new connection,
            ' so server messages from the new connection are logged.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New System.Data.OleDb.OleDbConnection(strConnection)
            dbCon.Open()

            'Calculate the time difference
            difTime = Now.Subtract(preMs)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(difTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Connection couldn't be opened: " & ex.Message
            lOpen = False
            Return False
        End Try

        ' lOpen is set only after the connection opens successfully. A failed Open returns before
        ' reaching this line.
        lOpen = True

        Return True
    End Function

    ''' <summary>
    '''   Queries the database using SQL statements
    ''' </summary>
    ''' <param name="sqlQuery">A valid SQL statement to be queried</param>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim preMS As Date
            Dim difTime As TimeSpan

            'Reset the duration value
            lLastTimeDuration = 0

            'Configuration of the connection
            preMS = Now

            'Query the database
            dbAdapter = New System.Data.OleDb.OleDbDataAdapter

            'Determine if the query is a non query (update/insert)
            If Regex.IsMatch(sqlQuery, "^(?:\s)*(SELECT|DESCRIBE)", RegexOptions.IgnoreCase) = False Then
                'Update/insert query
                lIsNonquery = True

                'Update command definition
                dbAdapter.UpdateCommand = New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' While a transaction is pending, OLE DB requires every command on this connection
                ' to carry it. dbTrans is Nothing before BeginTransaction, so the command then
                ' runs outside any transaction.
                dbAdapter.UpdateCommand.Transaction = dbTrans

                'Execute query
                lAffectedRecords = CType(dbAdapter.UpdateCommand, System.Data.OleDb.OleDbCommand).ExecuteNonQuery()
            Else
                'Select query
                lIsNonquery = False

                'Query the database
                dbAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                'Temporary dataset
                dbDataset = New System.Data.DataSet

                'Fill the dataset
                dbAdapter.Fill(dbDataset)

                'Get the affected rows
                If dbDataset.Tables.Count > 0 Then
                    ' With no result table, lAffectedRecords keeps whatever value it held before.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count()
                End If
            End If

            'Correct values
            If lAffectedRecords < 0 Then
                ' ExecuteNonQuery returns -1 for statements that affect no rows, such as DDL, so
                ' negative counts are reported as 0.
                lAffectedRecords = 0
            End If

            'Calculate the time difference
            difTime = Now.Subtract(preMS)
            lLastTimeDuration = CInt(difTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Error while querying data: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    '''   Non implemented
    ''' </summary>
    ''' <param name="XMLfile">The full path name of the XML output file</param>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Non implemented"

        Return False
    End Function

    ''' <summary>
    '''   Gets the DataSet created by a SELECT SQL statement
    ''' </summary>
    Public Function ReadDataset() As System.Data.DataSet
        ' Returns the result of the last SELECT. It is Nothing before any SELECT has run, and
        ' nonqueries do not replace it.
        Return dbDataset
    End Function

    ''' <summary>
    '''   Executes a stored procedure
    ''' </summary>
    ''' <param name="colSPname">Name of the stored procedure</param>
    ''' <param name="colName">Names of the parameters</param>
    ''' <param name="colType">Data-types of the parameters</param>
    ''' <param name="colSize">Size of the of the parameters</param>
    ''' <param name="colValue">Value of the parameters</param>
    ''' <param name="colDirection">Direction of the parameters</param>
    ''' <param name="colVariable">Variables to be asign when the funcion return</param>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                       ByVal colName() As String, _
                                       ByVal colType() As String, _
                                       ByVal colSize() As String, _
                                       ByVal colValue() As String, _
                                       ByVal colDirection() As String, _
                                       ByVal colVariable() As String) As Boolean
        Try
            Dim sqlCmd As System.Data.OleDb.OleDbCommand
            Dim preMS As Date
            Dim difTime As TimeSpan
            Dim paramType As System.Data.OleDb.OleDbType
            Dim currentType As String
            Dim j As Integer
            Dim i As Integer

            'Reset the lastduration variable
            lLastTimeDuration = 0

            'Configuration of the command
            preMS = Now
            sqlCmd = New System.Data.OleDb.OleDbCommand(colSPname, dbCon)
            sqlCmd.CommandType = CommandType.StoredProcedure
            If lTransaction Then sqlCmd.Transaction = dbTrans

            'Parameters
            For i = 0 To colName.Length - 1
                'Add parameters
                Select Case colType(i)
                    Case "String"
                        paramType = System.Data.OleDb.OleDbType.VarChar
                    Case "DateTime"
                        paramType = System.Data.OleDb.OleDbType.Date
                    Case Else
                        ' Enum.Parse is case-sensitive and needs an exact OleDbType member name.
                        ' An unknown name throws, and the procedure returns False with the message
                        ' stored.
                        paramType = CType([System].Enum.Parse(GetType(System.Data.OleDb.OleDbType), colType(i)),  _
                             System.Data.OleDb.OleDbType)
                End Select

                ' colSize must parse as an Int32, or the whole call fails.
                sqlCmd.Parameters.Add(colName(i), paramType, Convert.ToInt32(colSize(i)))
                ' The text must name a ParameterDirection member, such as Input or Output.
                sqlCmd.Parameters(colName(i)).Direction = _
                   CType([System].Enum.Parse(GetType(System.Data.ParameterDirection), colDirection(i)),  _
                        System.Data.ParameterDirection)

                'Add value if input
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    modMain.LogMessage("SQL Log: Database parameter - Name: " & colName(i) & " vs Value: " & colValue(i), modMain.LogMessageEnum.eNormal, gAutoLog)

                    currentType = colType(i)
                    ' Types not listed here, such as BigInt, leave Value unset. SmallInt values
                    ' are converted through Int32.
                    Select Case currentType
                        Case "Char"
                            sqlCmd.Parameters(colName(i)).Value = colValue(i)
                        Case "DateTime"
                            ' Parsing uses the current culture's date format.
                            sqlCmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal"
                            sqlCmd.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "Double"
                            sqlCmd.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "Integer"
                            sqlCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "SmallInt"
                            sqlCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VarChar", "String"
                            sqlCmd.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next

            ' A stored procedure call always counts as a nonquery, whatever it returns.
            lIsNonquery = True

            'Execute non-query
            lAffectedRecords = sqlCmd.ExecuteNonQuery

            'Get time {discarding the time spent by the function to execute each of the parameters}
            difTime = Now.Subtract(preMS)
            ' preMS is taken before the parameters are built, so this figure also includes the
            ' parameter setup.
            lLastTimeDuration = CInt(difTime.TotalMilliseconds)

            'Populate variables
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
                    ' This logs the value of each output parameter after the procedure has run.
                    modMain.LogMessage("SQL Log: Database parameter - Name: " & colName(j) & " vs Value: " & sqlCmd.Parameters(colName(j)).Value.ToString, modMain.LogMessageEnum.eNormal, gAutoLog)
                    'Add value into the user variable name
                    modMain.SetUserVar(colVariable(j),  _
                       Convert.ToString(sqlCmd.Parameters(colName(j)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "Error at running the store procedure: " & ex.Message

            Return False
        End Try

        Return True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server informational messages are logged only when the global flag is on.
        If gDatabaseShowInfoMessage Then
            modMain.LogMessage(e.Message, modMain.LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub
End Class
