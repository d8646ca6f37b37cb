Option Strict On
Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Xml
Imports System.Runtime.InteropServices

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEmicrosoft
    
    ''' <summary>
    ''' WithEvents is required so that dbCon_InfoMessage receives the provider's info messages.
    ''' </summary>
    Private WithEvents dbCon As OleDb.OleDbConnection
    Private dbTrans As OleDb.OleDbTransaction
    Private dbAdapter As OleDb.OleDbDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer

    Private lTransaction As Boolean

    ' Hold the duration of the last execution
    Public ReadOnly Property LastDuration() As Integer
        Get
            ' Milliseconds of the last Open, Query or RunStoredProcedure; each call resets it to 0
            ' first.
            LastDuration = lLastTimeDuration
        End Get
    End Property
    ' isNonQuery show if a query is an update or returns database values.
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    ' Store the number of rows that were affected in the last query.
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    ' Hold the last error message
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
    ' Gets the schema of the tables
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The restriction order is catalog, schema, table name and table type; "TABLE" limits
            ' the result to that table type. This needs Open to have succeeded first.
            SchemaTables = CType(dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"}), DataTable)
        End Get
    End Property
    ' Gets the schema of the columns based on the table name
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' An empty name applies no restriction and returns the columns of every table the
                ' user can see.
                SchemaColumns = dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                ' The restriction order is catalog, schema, table, column.
                SchemaColumns = dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    ' Gives direct access to the connection object
    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            Connection = dbCon
        End Get
    End Property
    ' Assign the server's host name to connect to
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property
    ' Assign the username to connect with
    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property
    ' Assign the password for the username
    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property
    ' Property to check if connection is open or closed
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    ' Sets the number of seconds to wait while trying to connect to the server
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property
    ' The query timeout is applied to every command that is created
    ' So it is passed directly to a private variable dbQueryTimeout
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
    ' BeginTransaction
    Public Sub BeginTransaction()
        Try
            ' BeginTransaction needs an open connection; any failure is kept in ErrorMessage and
            ' no exception leaves this method.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub
    ' CommitTransaction
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            ' The flag is cleared even when Commit fails, and the failure is rethrown.
            lTransaction = False
        End Try
    End Sub
    ' RollbackTransaction
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Cleared even when Rollback fails.
        lTransaction = False
    End Sub
    ' Open connection to the database
    Public Function Open() As Boolean
        Dim t1 As Date
        Dim t2 As Date
        Dim ts As TimeSpan
        Dim connectString As String

        Try
            ' Reset last duration
            lLastTimeDuration = 0

            ' Record start time
            t1 = Now
            ' dbConnectTimeout stays 0 unless ConnectionTimeout was set before Open; the value
            ' goes into the connect string as seconds.
            connectString = "Provider=OraOLEDB.Oracle;Connect Timeout=" & dbConnectTimeout.ToString() & ";"
            connectString = connectString & "Data Source=" & lDataSource & ";" & "user id=" & lUsername & ";" & "password=" & lPassword & ";"

            ' Create connection
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDb.OleDbConnection(connectString)
            ' Open connection
            dbCon.Open()
            ' Get end time
            t2 = Now
            ' Calculate total time to open the connection
            ts = t2.Subtract(t1)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3.456 s gives 123456.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As Exception
            ' A failed Open returns False with lOpen False and lLastTimeDuration reset to 0.
            lErrorMessage = "Error opening Oracle microsoft database: " & ex.Message
            lOpen = False
            ' Connection Problem
            Return False
        End Try

        ' lOpen is set True only here.
        lOpen = True
        Open = True
    End Function
    ' Run query
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim t1 As Date
        Dim t2 As Date
        Dim ts As TimeSpan

        ' Reset last duration
        lLastTimeDuration = 0
        Try
            ' Record start time
            t1 = Now
            ' Initialize the data adapter
            dbAdapter = New OleDb.OleDbDataAdapter
            ' Gets if the query is update type (no results) or not
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "\bSELECT\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ' Reached when the text has no whole-word SELECT in any letter case; such text
                ' runs through ExecuteNonQuery.
                lIsNonquery = True

                ' Every new query needs a new Command initialization
                dbAdapter.UpdateCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' Attaches whatever transaction BeginTransaction last created; when none was
                ' created this is Nothing and the command runs on its own.
                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' Execute the update and get the number of rows affected
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False

                ' Every new query needs a new Command initialization
                dbAdapter.SelectCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                ' Initialize dataset
                dbDataset = New DataSet()
                ' Execute Query
                dbAdapter.Fill(dbDataset)

                ' Get the number of rows selected
                If dbDataset.Tables.Count > 0 Then
                    ' With no result table the count is left over from the previous call.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            ' A negative count is reported as zero
            If lAffectedRecords < 0 Then
                ' ExecuteNonQuery reports -1 for statements that change no rows by count, such as
                ' DDL; that is stored as 0.
                lAffectedRecords = 0
            End If

            ' Record finish time
            t2 = Now
            ' Calculate total execution time of the query
            ts = t2.Subtract(t1)
            ' Same millisecond formula as Open; on an exception LastDuration stays 0.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As Exception
            ' Query error with the database.
            lErrorMessage = "Error with Oracle microsoft database query: " & ex.Message
            Return False
        End Try
        Return True
    End Function
    ' XML output is not supported for this database type.
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' This always fails and records the message, whatever file is passed.
        lErrorMessage = "Error with Oracle microsoft database XML: Sorry not implemented yet."
        Return False
    End Function
    ' Read the values of the last execute. Filled only on a reader
    Public Function ReadDataset() As DataSet
        ' Holds the result of the last SELECT; a later non-query or a failed query does not clear
        ' it.
        ReadDataset = dbDataset
    End Function

    ' Run a stored procedure
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbCmd As OleDb.OleDbCommand
        Dim t1 As Date
        Dim t2 As Date
        Dim ts As TimeSpan
        Dim i As Integer
        Dim j As Integer
        Dim dType As OleDb.OleDbType


        Try
            ' Reset last duration
            lLastTimeDuration = 0

            ' An example of the arrays to pass to the stored procedure
            ' name()          type     Size  Value       Direction
            ' "@id_ststore"   "int"    "64"  "10000"     "INPUT"
            ' "@id_type"      "int"    "64"  "44"        "INPUT"
            ' "@start_date"   "char"   "64"  "20022005"  "INPUT"

            ' Output parameters must declare the user variable name that receives the value

            ' Start the stored procedure  
            t1 = Now
            ' Initialize store procedure
            dbCmd = New OleDb.OleDbCommand(colSPname, dbCon)
            dbCmd.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbCmd.Transaction = dbTrans

            ' The seven arrays are read in parallel by index, so each must be at least as long as
            ' colName; colVariable is read only for IO rows.
            For i = 0 To colName.Length - 1
                ' Determine the OleDbType stored on the log file and translate to command object
                If colType(i) = "int" Then
                    ' "int", "datetime", "DBDECIMAL" and "DBNUMERIC" are no OleDbType member names,
                    ' so they are mapped by hand; any other type text must match an OleDbType name,
                    ' in any case, or Enum.Parse throws and the call returns False.
                    dType = OleDb.OleDbType.Integer
                ElseIf colType(i) = "datetime" Then
                    dType = OleDb.OleDbType.Date
                ElseIf colType(i) = "DBDECIMAL" Then
                    dType = OleDb.OleDbType.Decimal
                ElseIf colType(i) = "DBNUMERIC" Then
                    dType = OleDb.OleDbType.Numeric
                Else
                    ' Parse translate the type from the array object to the command object
                    dType = CType(System.Enum.Parse(GetType(System.Data.OleDb.OleDbType), colType(i), True), System.Data.OleDb.OleDbType)
                End If
                ' Add parameter name, type
                dbCmd.Parameters.Add(colName(i), dType, Convert.ToInt32(colSize(i)))
                ' Add direction
                If colDirection(i) = "IO" Then
                    dbCmd.Parameters(colName(i)).Direction = ParameterDirection.InputOutput
                Else
                    dbCmd.Parameters(colName(i)).Direction = CType(System.Enum.Parse(GetType(ParameterDirection), colDirection(i), True), ParameterDirection)
                End If
                ' Add input value
                If colDirection(i) = "INPUT" OrElse colDirection(i) = "IO" Then
                    ' Only INPUT and IO rows receive a value; a type not listed below adds the
                    ' parameter with no value.
                    LogMessage("SP: INPUT PARAMETER [" & colName(i) & "]=" & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' The type comparison uses the simple s type notation instead of the enum parse in order
                    ' to reduce the set of characters
                    If colType(i) = "char" Then
                        ' Add string value
                        dbCmd.Parameters(colName(i)).Value = colValue(i)
                    ElseIf colType(i) = "datetime" Then
                        ' Add date value
                        dbCmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                    ElseIf colType(i) = "DBDECIMAL" Then
                        ' Add DBDECIMAL value
                        dbCmd.Parameters(colName(i)).Value = CType(colValue(i), Decimal)
                    ElseIf colType(i) = "DBNUMERIC" Then
                        ' Add DBNUMERIC value
                        dbCmd.Parameters(colName(i)).Value = CType(colValue(i), Double)
                    ElseIf colType(i) = "int" Then
                        ' Add integer value
                        dbCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf colType(i) = "smallint" Then
                        ' smallint is passed as a 32-bit integer value.
                        dbCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf colType(i) = "varchar" Then
                        ' Add string value
                        dbCmd.Parameters(colName(i)).Value = colValue(i)
                    End If
                End If
            Next i

            ' Execute stored procedure
            lIsNonquery = True
            ' Unlike Query, a negative count from ExecuteNonQuery is kept as returned.
            lAffectedRecords = dbCmd.ExecuteNonQuery()
            ' Record finish time
            t2 = Now
            ' Calculate total execution time of the execute sp task
            ts = t2.Subtract(t1)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)

            ' Read back the output parameters after execution
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "IO" Then
                    ' Output values are read only after ExecuteNonQuery, because the provider
                    ' fills them during execution.
                    LogMessage("SP: IO PARAMETER [" & colName(j) & "]=" & dbCmd.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' The output value is stored in the user variable of the parameter
                    SetUserVar(colVariable(j), Convert.ToString(dbCmd.Parameters.Item(colName(j)).Value))
                End If
            Next j
        Catch ex As Exception
            ' Something went wrong with SP execution.
            lErrorMessage = "Error with SP OLEDB database: " & ex.Message
            Return False
        End Try
        Return True
    End Function
    ' Display info messages executed from raiserror command in the stored procedure
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Info messages are logged only when gDatabaseShowInfoMessage is set; otherwise they are
        ' dropped.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
