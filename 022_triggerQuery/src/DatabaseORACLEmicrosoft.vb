' Wraps one OLE DB connection to Oracle: callers set the data source, credentials and timeouts
' through write-only properties, call Open, then run statements with Query or RunStoredProcedure
' and read results back through ReadDataset, AffectedRecords and LastDuration. Query sends text
' starting with "select" through a data adapter into a DataSet and runs anything else as a
' non-query. RunStoredProcedure builds parameters from parallel string arrays and copies output
' values into user variables through modQuery.SetUserVar. All of these share dbCon and dbTrans, so
' Open must succeed first, and a transaction opened by BeginTransaction applies to later
' statements until it is committed or rolled back. Failures are mostly reported by returning False
' and storing text in ErrorMessage; CommitTransaction instead rethrows.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEmicrosoft
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage stays attached when Open assigns a new connection
    ''' object.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    Private dbTrans As OleDbTransaction
    Private dbAdapter As oledbDataAdapter
    ''' <summary>
    ''' Holds the result of the last select only; non-queries and stored procedures leave it as it
    ''' was.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Row count of the first table of a select, or the rows changed by a non-query; negative
    ''' provider results are stored as 0.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' Set between a successful BeginTransaction and the next commit or rollback; only
    ''' RunStoredProcedure checks it, while Query attaches dbTrans directly.
    ''' </summary>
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
            ' The restriction slots are catalog, schema, table name and table type, so only base
            ' tables are listed; dbCon must already exist, so call Open first.
            Return Me.dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns columns of every table; otherwise the third restriction slot filters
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

    ''' <summary>
    ''' A failure is recorded in ErrorMessage without throwing, and the flag stays False.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' The flag is cleared in Finally whether the commit succeeds or throws.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' Errors are recorded but swallowed, and the flag is cleared in every case.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim strConnection As String
        Dim toOpen As DateTime
        Dim dbDuration As TimeSpan

        Try

            lLastTimeDuration = 0

            ' run time
            toOpen = Now()

            ' An unset ConnectionTimeout leaves the default of 0, so the string starts
            ' "Provider=OraOLEDB.Oracle;Connection Timeout=0;".
            strConnection = "Provider=OraOLEDB.Oracle;Connection Timeout=" & Me.dbConnectTimeout.ToString() & ";"

            strConnection = strConnection & "Data Source=" & lDataSource & ";User ID=" & lUsername & ";Password=" & lPassword & ";"

            ' Any previous connection is closed before being replaced, so reopening does not leave
            ' the old session open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(strConnection)

            ' open connection
            dbCon.Open()


            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            dbDuration = (Now().Subtract(toOpen))


            ' calculate time duration in milliseconds
            lLastTimeDuration = CInt(dbDuration.TotalMilliseconds)

        Catch ex As Exception
            ' Returning here skips the assignment to lOpen after the Try block.
            lErrorMessage = "Database unavaible: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' Only a successful open sets this flag. A failed open returns False and clears it.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim toExecuting As DateTime
        Dim dbDuration As TimeSpan

        Try
            lLastTimeDuration = 0

            ' run time
            toExecuting = Now()

            ' A fresh adapter each call means no command from the previous statement carries over.
            dbAdapter = New OleDbDataAdapter()

            ' The pattern ignores case and leading whitespace. Only text beginning with "select"
            ' fills a dataset; anything else runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "^\s*select", RegexOptions.IgnoreCase) Then
                lIsNonquery = False


                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)

                ' set query timeout
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' dbTrans is Nothing until BeginTransaction succeeds, so the command then runs
                ' outside a transaction.
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet()
                dbAdapter.Fill(dbDataset)

                ' Only the first result table is counted; if Fill creates none, lAffectedRecords
                ' keeps its previous value.
                If dbDataset.Tables.Count > 0 Then

                    lAffectedRecords = dbDataset.Tables(0).Rows.Count

                End If
            Else
                lIsNonquery = True

                ' UpdateCommand serves only to hold the command, which is run directly and not
                ' through the adapter's Update.
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)

                ' set query timeout
                dbAdapter.UpdateCommand.CommandTimeout = Me.dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery returns -1 for statements with no row count, and this clamps that to
            ' 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            ' Measured after Fill or ExecuteNonQuery, so a select's time includes loading its
            ' rows.
            dbDuration = (Now().Subtract(toExecuting))


            ' calculate time duration in milliseconds
            lLastTimeDuration = CInt(dbDuration.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Could not execute query: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The file name is ignored; the method sets the message and returns False.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "Can't get the XML input: XML datafile is not relevant."

        Return False
    End Function

    ''' <summary>
    ''' Nothing until the first select fills a DataSet.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return Me.dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and indexed together; the input loop runs over colName's length and
    ''' the output loop over colDirection's, so every array must be at least that long.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean

        Dim tNow As DateTime
        Dim SPCommand As OleDbCommand
        Dim dbDuration As TimeSpan
        Dim paramtype As OleDbType

        Try
            lLastTimeDuration = 0

            tNow = Now()
            SPCommand = New OleDbCommand(colSPname, dbCon)
            SPCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then SPCommand.Transaction = dbTrans

            For nPar As Integer = 0 To colName.Length - 1
                ' convert type from db type string to oledbtype
                Select Case colType(nPar)
                    ' Any other type name must match an OleDbType member, in any case, or Enum.Parse
                    ' throws.
                    Case "INTEGER"
                        paramtype = OleDbType.Integer
                    Case Else
                        paramtype = CType(System.Enum.Parse(GetType(OleDbType), colType(nPar), True), OleDbType)
                End Select

                ' A size that isn't a valid integer makes Convert.ToInt32 throw, which the Catch
                ' below reports.
                SPCommand.Parameters.Add(colName(nPar), paramtype, System.Convert.ToInt32(colSize(nPar)))
                ' Direction names must match ParameterDirection members. Only "Input" and
                ' "InputOutput" get a value set, and only "Output" and "InputOutput" are read back.
                SPCommand.Parameters(colName(nPar)).Direction = CType(System.Enum.Parse(GetType(ParameterDirection), colDirection(nPar)), ParameterDirection)

                ' These exact, case-sensitive comparisons match the case-sensitive Enum.Parse of
                ' the direction above.
                If colDirection(nPar) = "Input" OrElse colDirection(nPar) = "InputOutput" Then
                    modCommon.LogMessage("VARIABLE: '" + colName(nPar) + "' = '" + colValue(nPar), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

                    ' Values are converted only for these exact upper-case names; any other type
                    ' name leaves the parameter's Value unassigned.
                    Select Case (colType(nPar))
                        Case "CHAR"
                            SPCommand.Parameters.Item(colName(nPar)).Value = colValue(nPar)
                        Case "DBTIMESTAMP"
                            ' Date and number text is parsed with the current culture, so "1,5" or
                            ' a day-first date depends on the machine's settings.
                            SPCommand.Parameters.Item(colName(nPar)).Value = System.Convert.ToDateTime(colValue(nPar))
                        Case "DECIMAL"
                            SPCommand.Parameters(colName(nPar)).Value = CDec(colValue(nPar))
                        Case "DOUBLE"
                            SPCommand.Parameters.Item(colName(nPar)).Value = CDbl(colValue(nPar))
                        Case "INTEGER"
                            SPCommand.Parameters.Item(colName(nPar)).Value = System.Convert.ToInt32(colValue(nPar))
                        Case "NUMERIC"
                            SPCommand.Parameters(colName(nPar)).Value = System.Convert.ToDecimal(colValue(nPar))
                        Case "VARCHAR"
                            SPCommand.Parameters(colName(nPar)).Value = colValue(nPar)
                    End Select
                End If
            Next

            ' dbDataset is left alone, so ReadDataset still returns the last select's result.
            lIsNonquery = True
            lAffectedRecords = SPCommand.ExecuteNonQuery()

            ' time calculation
            Dim tNowRun As DateTime = Now()
            ' The time covers building parameters and executing, not copying the outputs below.
            dbDuration = tNowRun.Subtract(tNow)

            ' calculate time duration in milliseconds
            lLastTimeDuration = CInt(dbDuration.TotalMilliseconds)

            ' put the results to the Variable
            For nParDir As Integer = 0 To colDirection.Length - 1
                ' Each output value goes to the user variable at the same index in colVariable.
                If (colDirection(nParDir) = "Output" OrElse colDirection(nParDir) = "InputOutput") Then
                    modCommon.LogMessage("SP: '" + colName(nParDir) + "' = '" + SPCommand.Parameters.Item(colName(nParDir)).Value.ToString(), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
                    ' Convert.ToString turns a DBNull output into an empty string.
                    modQuery.SetUserVar(colVariable(nParDir), System.Convert.ToString(SPCommand.Parameters.Item(colName(nParDir)).Value))
                End If
            Next

        Catch ex As Exception
            ' An error after execution can leave earlier output variables already assigned.
            lErrorMessage = "Could not execute Stored Procedure: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider info messages are logged only when this global switch is on; otherwise they are
        ' dropped.
        If modDatabaseObjects.gDatabaseShowInfoMessage = True Then
            modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
        End If
    End Sub
End Class
