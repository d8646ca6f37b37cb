<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseODBC

    ' The database connection.
    Private WithEvents dbCon As Odbc.OdbcConnection
    Private dbTrans As Odbc.OdbcTransaction
    Private dbAdapter As Odbc.OdbcDataAdapter
    Private dbDataset As DataSet
    ' Connection and Query timeout
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ' Is the database open
    Private lOpen As Boolean
    ' Database connection variables
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String

    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

    Public Sub New()

        ' Nothing for a Boolean is False, so a new instance reports closed.
        lOpen = Nothing
        lDataSource = ""
        lUsername = ""
        lPassword = ""
        lDatabase = ""
        ' Defaults are 30 seconds to connect and 300 seconds per query.
        dbConnectTimeout = 30
        dbQueryTimeout = 300
        lErrorMessage = ""
        lAffectedRecords = 0
        lTransaction = False

    End Sub


    ' Get the last query time duration in milliseconds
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

    ' Get affected records from query
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    ' Get the last ERROR message
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ' Get the current database schema tables
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    ' Get the current database schema columns from a table
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' An empty table name returns the columns of every table visible to the
                ' connection.
                Return dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)
            Else
                ' The restriction array order is catalog, schema, table, column; Nothing leaves
                ' that part unrestricted.
                Return dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property

    ' Return the instantiated database connection.
    Public ReadOnly Property Connection() As Odbc.OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property


    ' Set the data source
    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property

    ' Set the username
    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property

    ' Set the password
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    ' Set the database
    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property


    ' Returns True if the database Is Open.
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    ' Sets the amount of time a database connection may be open in seconds.
    Public WriteOnly Property ConnectionTimeout() As Integer

        Set(ByVal Value As Integer)

            dbConnectTimeout = Value

        End Set

    End Property

    ' Set the Query Timeout
    Public WriteOnly Property QueryTimeout() As Integer

        Set(ByVal Value As Integer)

            dbQueryTimeout = Value

        End Set

    End Property

    ''' <summary>
    ''' Requires an open connection; errors are not thrown but stored in ErrorMessage.
    ''' </summary>
    Public Sub BeginTransaction()

        Try
            ' Start the transaction
            dbTrans = dbCon.BeginTransaction
            lTransaction = True

        Catch ex As Exception
            lErrorMessage = ex.Message
            ' On failure no transaction is active, and later queries run with whatever dbTrans
            ' holds.
            lTransaction = False
        End Try


    End Sub


    Public Sub CommitTransaction()

        Try
            ' Without a prior BeginTransaction dbTrans is Nothing; the exception is caught and
            ' only recorded in ErrorMessage.
            dbTrans.Commit()

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' The transaction flag is cleared even when Commit fails.
        lTransaction = False

    End Sub

    Public Sub RollbackTransaction()

        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' The transaction flag is cleared even when Rollback fails.
        lTransaction = False

    End Sub

    ' Attempts to open a database connection.
    Public Function Open() As Boolean

        Dim tempDateTime As Date
        Dim connectionString As String
        Dim logString As String
        Dim tempTimeSpan As TimeSpan
        lLastTimeDuration = 0


        Try
            ' Start timer
            tempDateTime = Now

            ' Build our connection strings and log connection
            connectionString = "Driver={" & lDataSource & "};"
            If lUsername <> "" Then
                connectionString = connectionString & "uid=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                connectionString = connectionString & "pwd=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                connectionString = connectionString & "database=" & lDatabase & ";"
            End If

            ' Keep the password out of the log
            logString = connectionString
            If lPassword <> "" Then
                ' Only the exact "pwd=<password>;" fragment is masked, so the logged string never
                ' contains the password as written in the connection string.
                logString = logString.Replace("pwd=" & lPassword & ";", "pwd=*****;")
            End If
            LogMessage("Connection begin (" & logString, LogMessageEnum.eNormal, True)

            ' Create our new database connection.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Odbc.OdbcConnection(connectionString)
            ' The timeout must be set before Open to take effect for this connection.
            dbCon.ConnectionTimeout = dbConnectTimeout

            ' Open the connection
            dbCon.Open()

            ' Get the last time for connection
            tempTimeSpan = Now.Subtract(tempDateTime)
            lLastTimeDuration = CInt(tempTimeSpan.TotalMilliseconds)

            ' We're open and ready to use.
            lOpen = True
            Open = True

        Catch ex As Exception
            ' Uh oh, a problem occured... dang users and their connection strings!
            lErrorMessage = "Connection failed (" & ex.Message
            lOpen = False
            ' The reason is available through ErrorMessage.
            Open = False

        End Try

    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean

        Dim tempDateTime As Date
        Dim tempTimeSpan As TimeSpan
        lLastTimeDuration = 0

        Try
            ' Start timer
            tempDateTime = Now

            ' Build our adapter.
            dbAdapter = New Odbc.OdbcDataAdapter

            ' Create Adapter and peform the query, we hope.
            ' Queries that match the pattern use ExecuteNonQuery.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^\s*delete|update|insert|replace from.*") Then

                lIsNonquery = True

                ' Build the query.
                dbAdapter.UpdateCommand = New Odbc.OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout

                ' Do the update and get the number of affected records.
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery

            Else

                lIsNonquery = False

                ' Build the query.
                dbAdapter.SelectCommand = New Odbc.OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout

                dbAdapter.SelectCommand.Transaction = dbTrans
                ' Each filled query replaces the previous DataSet; ReadDataset returns Nothing
                ' until the first one.
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                ' If a dataset is contained then add the affected records
                If dbDataset.Tables.Count > 0 Then
                    ' Affected records for this branch is the row count of the first result table
                    ' only.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If

            End If

            ' Make sure that our affected records is a positive number
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            ' Get the last time for connection
            tempTimeSpan = Now.Subtract(tempDateTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(tempTimeSpan.TotalMilliseconds)

            Return True

        Catch ex As Exception

            lErrorMessage = "Query failed: " & ex.Message
            Return False

        End Try

    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "Exporting to XML is not supported on Odbc connections"
        ' This always fails for ODBC; callers must check the return value and ErrorMessage.
        Return False

    End Function

    Public Function ReadDataset() As DataSet
        ' The dataset is left unchanged by non-query statements, so it may belong to an earlier
        ' query.
        Return dbDataset

    End Function

    ' Stored Procedure to enable parameters passed
    '
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        ' Uses last-instantiated query object since function is atomic.
        Dim sqlCom As Odbc.OdbcCommand
        Dim tempDateTime As Date
        Dim tempVarTime As TimeSpan
        Dim paramType As Odbc.OdbcType

        lLastTimeDuration = 0

        Try
            ' Start timer
            tempDateTime = Now

            sqlCom = New Odbc.OdbcCommand(colSPname, dbCon)
            sqlCom.CommandType = CommandType.StoredProcedure
            If lTransaction Then sqlCom.Transaction = dbTrans

            ' colType, colSize, colValue, colDirection and colVariable are indexed in parallel
            ' with colName; a shorter array throws, and the call returns False.
            For i = 0 To (colName.Length - 1)
                ' Add the parameter with its type, size and direction
                paramType = CType([Enum].Parse(GetType(Odbc.OdbcType), colType(i)), Odbc.OdbcType)
                sqlCom.Parameters.Add(colName(i), paramType, Convert.ToInt32(colSize(i)))
                sqlCom.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                If sqlCom.Parameters(colName(i)).Direction = ParameterDirection.Input Then

                    LogMessage("Input " & colName(i) & " = " & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' Get the current column type and interpret
                    Select Case paramType

                        Case Odbc.OdbcType.Int

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case Odbc.OdbcType.Double

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = CDbl(colValue(i))

                        Case Odbc.OdbcType.DateTime

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))

                        Case Odbc.OdbcType.Char

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = colValue(i)

                        Case Odbc.OdbcType.Decimal

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = CDec(colValue(i))

                        Case Odbc.OdbcType.SmallInt

                            ' Get the parameter value from SQL type for column and convert
                            sqlCom.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))

                        Case Odbc.OdbcType.VarChar

                            ' Pass the value through as text
                            sqlCom.Parameters(colName(i)).Value = colValue(i)

                    End Select

                End If

            Next

            ' Stored procedures always report as non-queries, and affected records is whatever the
            ' driver returns.
            lIsNonquery = True

            lAffectedRecords = sqlCom.ExecuteNonQuery()

            tempVarTime = Now.Subtract(tempDateTime)
            ' The duration covers only the execution, not the output-parameter handling below.
            lLastTimeDuration = CInt(tempVarTime.TotalMilliseconds)

            ' Hand the output parameters back to their variables
            For i = 0 To colDirection.Length - 1
                If sqlCom.Parameters(colName(i)).Direction = ParameterDirection.Output Then
                    LogMessage("Output " & colName(i) & " = " & sqlCom.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Set the passed in variable to the SP value
                    SetUserVar(colVariable(i), Convert.ToString(sqlCom.Parameters(colName(i)).Value))
                End If
            Next

            Return True

        Catch ex As Exception

            lErrorMessage = "RunStoredProcedure: " & ex.Message
            Return False

        End Try


    End Function

    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean

        Dim bFound As Boolean
        Dim fieldName() As String
        Dim baseTableName As String
        Dim fieldStr As String

        Dim schemaList As DataTable
        Dim schemaRow As DataRow

        Try
            bFound = False

            baseTableName = "PARTNER_FIELDS"
            ' Splitting on "_" gives the required columns {"PARTNER", "FIELDS"}, compared
            ' case-insensitively against COLUMN_NAME.
            fieldName = baseTableName.Split(New Char() {"_"c})

            schemaList = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)

            ' Look for the table
            For Each schemaRow In schemaList.Rows

                ' In the ODBC Columns schema, index 2 is TABLE_NAME and index 3 is COLUMN_NAME;
                ' the table name comparison here is case-sensitive.
                If (schemaRow(2).ToString = strTable) Then
                    ' Does the table exist?
                    bFound = True
                    Exit For
                End If

            Next

            If bFound = True Then
                ' Check for the fieldNames necessary for the functions we are using
                For Each fieldStr In fieldName
                    ' Each required column resets the flag, so bFound ends True only if every
                    ' column was found.
                    bFound = False

                    For Each schemaRow In schemaList.Rows

                        If (schemaRow(2).ToString = strTable) Then
                            If schemaRow(3).ToString.ToUpper = fieldStr.ToUpper Then
                                bFound = True
                                Exit For
                            End If
                        End If

                    Next

                    ' If we cannot find the field then we set so we can re-create the table
                    If bFound = False Then
                        Exit For
                    End If
                Next
            End If

            ' If our main tables doesn't exist or one of our fields is missing then create the table
            If bFound = False Then

                ' Attempt to delete the table as it may be inconsistent
                If Query("drop table if exists " & strTable) = True Then

                    If Query("create table " & strTable & "(PARTNER_TABLE_DEFINITION)") = True Then
                        LogMessage("Imported table [" & strTable & "] into database schema", LogMessageEnum.eSystemNormal, True)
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
            LogMessage("Exception in CheckCreatePartnerTable: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try


    End Function

    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean

        Dim bFound As Boolean
        Dim fieldName() As String
        Dim baseTableName As String
        Dim fieldStr As String

        Dim schemaList As DataTable
        Dim schemaRow As DataRow

        Try
            bFound = False

            baseTableName = "ID_Hash"
            ' Splitting on "_" gives the required columns {"ID", "Hash"}, which match the columns
            ' created below.
            fieldName = baseTableName.Split(New Char() {"_"c})

            schemaList = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)

            ' Look for the table
            For Each schemaRow In schemaList.Rows

                If (schemaRow(2).ToString = strTable) Then
                    ' Does the table exist?
                    bFound = True
                    Exit For
                End If

            Next

            If bFound = True Then
                ' Check for the fieldNames necessary for the functions we are using
                For Each fieldStr In fieldName

                    bFound = False

                    For Each schemaRow In schemaList.Rows

                        If (schemaRow(2).ToString = strTable) Then
                            If schemaRow(3).ToString.ToUpper = fieldStr.ToUpper Then
                                bFound = True
                                Exit For
                            End If
                        End If

                    Next

                    ' If we cannot find the field then we set so we can re-create the table
                    If bFound = False Then
                        Exit For
                    End If
                Next

            End If

            ' If our main tables doesn't exist or one of our fields is missing then create the table
            If bFound = False Then

                ' Attempt to delete the table as it may be inconsistent
                If Query("drop table if exists " & strTable) = True Then

                    If Query("create table " & strTable & "(ID int NOT NULL AUTO_INCREMENT, Hash CHAR(32) NOT NULL, PRIMARY KEY (ID))") = True Then
                        LogMessage("Imported table [" & strTable & "] into database schema", LogMessageEnum.eSystemNormal, True)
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
            LogMessage("Exception in CheckCreateHashingTable: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try

    End Function


    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As Odbc.OdbcInfoMessageEventArgs) _
        Handles dbCon.InfoMessage

        ' Driver info messages are logged only when gDatabaseShowInfoMessage is set.
        If (gDatabaseShowInfoMessage) Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If

    End Sub

End Class
