Imports System.Text.RegularExpressions
Imports System.Data.Odbc

''' <summary>
''' Wraps one ODBC connection with at most one transaction and the last select result. Methods
''' report failure by returning False and storing the text in ErrorMessage; a later success does not
''' clear that text.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseODBC
    Private WithEvents dbCon As OdbcConnection

    Private dbTrans As OdbcTransaction
    Private dbAdapter As OdbcDataAdapter
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String

    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean

    Private lLastTimeDuration As Integer

    Private lTransaction As Boolean

    'Execution time for the last executed query. 
    ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    'Help to filter the AffectedRecords.
    ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    'The affectedrecords variable can be used to determine the amount of rows returned from a query.
    ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    'If during a database query an error occured, an exception is thrown and the message it's available inside 
    'the ErrorMessage property.
    ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    'With the next function in query we have a method to get all database table information.
    ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs an open connection; GetSchema throws otherwise.
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    'Here we retrieve the columns information, for all tables or for the selected table.
    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table.
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' The restriction array is catalog, schema, table and column; only the table is
                ' restricted.
                SchemaColumns = Connection.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    'Here is the ODBC connection available.
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property

    'Public datasource property to set the datasource
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    'Public property to set the username for the selected databse connection
    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    'Public propertu to se the password for the selected databse connection
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    'Public property to set the database 
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    'Public Boolean property to check if the database is connected
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    'Set the connection timeout
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    'Set the query timeout
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property


    '/*************************************************************************
    ' * Method            :- BeginTransaction
    ' *
    ' * Description       :- Starts the transaction and queries are used 
    ' *                      within transactions.
    '**************************************************************************/

    Public Sub BeginTransaction()
        Try
            ' On failure dbTrans keeps its earlier value and only lTransaction shows the
            ' transaction did not start.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    '/*************************************************************************
    ' * Method            :- CommitTransaction
    ' *
    ' * Description       :- Commit the transaction and queries which are used
    ' *                      within transactions.
    '**************************************************************************/

    Public Sub CommitTransaction()
        Try
            ' Called without a transaction, dbTrans is Nothing; the exception is caught and its
            ' message stored.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Cleared whether or not the commit succeeded.
        lTransaction = False
    End Sub

    '/*************************************************************************
    ' * Method            :- RollbackTransaction
    ' *
    ' * Description       :- Cancel the query or queries wich are used within 
    ' *                      transactions.
    '**************************************************************************/

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Cleared whether or not the rollback succeeded.
        lTransaction = False
    End Sub

    '/*************************************************************************
    ' * Method            :- Open
    ' *
    ' * Description       :- Connects to a database with the connection
    ' *                      string built from the set properties
    ' *
    ' * Returns           :- Boolean whether the connection was opened
    '**************************************************************************/

    Public Function Open() As Boolean
        Dim starttime As DateTime
        Dim db_conn_string As String
        Dim timeTaken As TimeSpan

        Try

            lLastTimeDuration = 0
            starttime = Now
            db_conn_string = "Driver={MySQL ODBC 5.1 Driver};Server=" & lDataSource & ";"

            ' Empty or unset credentials and database are left out of the connection string.
            If lUsername <> "" Then
                db_conn_string = db_conn_string & "Uid=" & lUsername & ";"
            End If

            If lPassword <> "" Then
                db_conn_string = db_conn_string & "Pwd=" & lPassword & ";"
            End If

            If lDatabase <> "" Then
                db_conn_string = db_conn_string & ";Database=" & lDatabase & ";"
            End If

            ' The empty check matters: String.Replace throws when asked to replace an empty
            ' string, and VB treats an unset (Nothing) password as "" here.
            If lPassword <> "" Then
                LogMessage("MySQLConnect" & db_conn_string.Replace(lPassword, "*****"), LogMessageEnum.eNormal, True)
            Else
                LogMessage("MySQLConnect" & db_conn_string, LogMessageEnum.eNormal, True)
            End If

            'The next line connects to the database.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(db_conn_string)

            'Now we set the connection timeout.
            dbCon.ConnectionTimeout = dbConnectTimeout

            'And open the database connection.
            dbCon.Open()

            'To calculate the time needed to connect to the database we 
            'substract the startime from the current time.
            timeTaken = Now.Subtract(starttime)

            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(timeTaken.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Connect Error: " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        lOpen = True
        Open = True

    End Function

    '/*************************************************************************
    ' * Method            :- Query
    ' *
    ' * Description       :- Executes the given SQL command
    ' *
    ' * Parameters        :- sqlQuery
    '**************************************************************************/

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim starttime As DateTime
        Dim timeTaken As TimeSpan

        Try
            lLastTimeDuration = 0
            starttime = Now

            dbAdapter = New OdbcDataAdapter

            ' Check if the query is a Select statement
            If Regex.IsMatch(sqlQuery, modDatabaseObjects.gSELECTQUERY) Then

                'Query is a Select statement.
                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                ' The field stays 0 unless QueryTimeout is set; ADO.NET treats a command timeout
                ' of 0 as no limit.
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' While a transaction is pending on the connection, ODBC commands must carry it or
                ' they fail; with no transaction begun dbTrans is Nothing and the command runs on
                ' its own.
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                'Get the number of rows returned
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count

                End If

            Else
                'The query is something but a Select query.an update or am insert qery
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery returns -1 for statements that change no rows, so this clamp keeps
            ' AffectedRecords at zero or above.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            'To calculate the time needed to execute the database command 
            'we substract the startime from the current time.
            timeTaken = Now.Subtract(starttime)
            lLastTimeDuration = CInt(timeTaken.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Query Error: " & ex.Message
            Query = False
            Exit Function
        End Try

        Query = True

    End Function

    '/*************************************************************************
    ' * Method            :- XMLoutput
    ' *
    ' * Description       :- Not available for ODBC; sets the error message.
    ' *
    ' * Parameters        :- XMLfile
    ' *
    ' * Returns           :- Always False
    '**************************************************************************/

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "The methode is not available for Odbc and MySQL yet."
        XMLoutput = False
    End Function

    '/*************************************************************************
    ' * Method            :- ReadDataset
    ' *
    ' * Description       :- Returns the dataset of the last select query
    '**************************************************************************/

    Public Function ReadDataset() As DataSet
        ' Nothing until a select query has succeeded.
        ReadDataset = dbDataset
    End Function

    '/*************************************************************************
    ' * Method            :- RunStoredProcedure
    ' *
    ' * Description       :- Executes a stored procedure
    ' *
    ' * Parameters        :- SPName and the parameter descriptions
    '**************************************************************************/

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Dim command As OdbcCommand
        Dim starttime As DateTime
        Dim timeTaken As TimeSpan
        Dim endtime As DateTime
        Dim i As Integer
        Dim odbcOdbcType As OdbcType

        Try
            lLastTimeDuration = 0

            starttime = Now

            command = New OdbcCommand(colSPname, dbCon)
            command.CommandType = CommandType.StoredProcedure
            If lTransaction Then command.Transaction = dbTrans
            ' The parameter arrays are parallel and indexed by colName; each must have at least as
            ' many entries, colType must name an OdbcType member, colDirection a
            ' ParameterDirection member and colSize an integer, or the error is caught and False
            ' returned.
            For i = 0 To colName.Length - 1
                odbcOdbcType = DirectCast([Enum].Parse(GetType(OdbcType), colType(i)), OdbcType)

                command.Parameters.Add(colName(i), odbcOdbcType, System.Convert.ToInt32(colSize(i)))
                command.Parameters(colName(i)).Direction = DirectCast([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                ' Values are assigned only when the direction is exactly "Input", and only for the
                ' type names listed below; other parameters are sent without a value.
                If colDirection(i) = "Input" Then
                    LogMessage("Input parameter " & colName(i) & " = " & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    Select Case colType(i)
                        Case "Char"
                            DirectCast(command.Parameters(colName(i)), OdbcParameter).Value = colValue(i)

                        Case "DateTime"
                            ' DateTime, Decimal and Double text is parsed with the current culture
                            ' settings.
                            command.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))

                        Case "Decimal"
                            command.Parameters(colName(i)).Value = CDec(colValue(i))

                        Case "Double"
                            command.Parameters(colName(i)).Value = CDbl(colValue(i))

                        Case "Int"
                            command.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case "Int32"
                            command.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case "VarChar"
                            command.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If

            Next

            lIsNonquery = True
            lAffectedRecords = command.ExecuteNonQuery()

            endtime = Now

            timeTaken = endtime.Subtract(starttime)

            lLastTimeDuration = CInt(timeTaken.TotalMilliseconds)

            ' Get the output variables of the stored procedure and put them into the user variables.
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "Output" Then
                    LogMessage("Output parameter " & colName(i) & " = " & DirectCast(command.Parameters(colName(i)), OdbcParameter).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    ' A DBNull output value is stored as an empty string.
                    SetUserVar(colVariable(i), Convert.ToString(command.Parameters(colName(i)).Value))
                End If
            Next

        Catch ex As Exception
            lErrorMessage = "Execute Error: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Try
            Dim existsCols As Boolean = False
            Dim needCols() As String

            ' The required column list is split on underscores, so "A_B_C" gives A, B and C and no
            ' column name may contain an underscore.
            needCols = g_INCOMING_COLS_PARTNER.Split("_"c)

            ' The column schema of every table is read once and scanned again for each required
            ' column.
            Dim schemaColTbl As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            For Each schemaColRow As DataRow In schemaColTbl.Rows
                ' In the ODBC column schema, index 2 is the table name and index 3 the column
                ' name; table names compare case-sensitively, column names without regard to case.
                If schemaColRow(2).ToString = strTable Then
                    existsCols = True
                    Exit For
                End If
            Next

            If existsCols = True Then
                ' Check if alle the columns are there.
                For Each col As String In needCols
                    existsCols = False
                    For Each schemaColRow As DataRow In schemaColTbl.Rows
                        If schemaColRow(2).ToString = strTable Then
                            If schemaColRow(3).ToString.ToUpper = col.ToUpper Then
                                existsCols = True
                                Exit For
                            End If
                        End If
                    Next
                    If existsCols = False Then
                        Exit For
                    End If
                Next
            End If


            ' Create table.
            If existsCols = False Then
                If Query(g_CREATE_PARTNER_TABLE & strTable) Then
                    ' The primary key on first name, last name and email makes that trio unique.
                    If Query("ALTER TABLE " & strTable & " ADD PRIMARY KEY  (`" & g_INCOMING_COL_FIRSTNAME & "`,`" & g_INCOMING_COL_LASTNAME & "`,`" & g_INCOMING_COL_EMAIL & "`)") Then
                        LogMessage(g_TABLE_CREATED & strTable & ". PRIMARY KEY added on " & g_INCOMING_COL_FIRSTNAME & " AND " & g_INCOMING_COL_LASTNAME & " AND " & g_INCOMING_COL_EMAIL, LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            LogMessage("CheckCreatePartnerTable Error: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try

    End Function

    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Try
            Dim existsCols As Boolean = False
            Dim needCols() As String
            Dim schemaColRow As DataRow

            needCols = g_INCOMING_COLS_PARTNER.Split("_"c)

            Dim schemaColTbl As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            For Each schemaColRow In schemaColTbl.Rows
                If schemaColRow(2).ToString = strTable Then
                    existsCols = True
                    Exit For
                End If
            Next

            If existsCols Then
                ' Check if all the columns are there.
                For Each col As String In needCols
                    existsCols = False
                    For Each schemaColRow In schemaColTbl.Rows
                        If schemaColRow(2).ToString = strTable Then
                            If schemaColRow(3).ToString.ToUpper = col.ToUpper Then
                                existsCols = True
                                Exit For
                            End If
                        End If
                    Next
                    If existsCols = False Then
                        Exit For
                    End If
                Next
            End If

            ' Create hashing table.
            If existsCols = False Then
                ' The key statement is built by appending the table name and a closing parenthesis
                ' to g_CREATE_HASHING_TABLE_PK.
                If Query(g_CREATE_HASHING_TABLE & strTable) Then
                    If Query(g_CREATE_HASHING_TABLE_PK & strTable & ")") Then
                        LogMessage(g_TABLE_CREATED & strTable & g_PK_ADDED_TO_HASHING, LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            LogMessage("CheckCreateHashingTable Error: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try

    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Driver info messages are logged only when gDatabaseShowInfoMessage is set.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
