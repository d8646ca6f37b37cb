' Wraps one Oracle connection for the server and runs SQL text and stored procedures on it. Open
' builds a pooled connection string from the data source, user, password and connect timeout set
' beforehand, and every other call that touches the database needs that connection. Query and
' RunStoredProcedure each time their work in milliseconds and keep the count of rows read or
' affected. On an exception they keep the message in ErrorMessage and return False instead of
' throwing. Query gives its commands the transaction from BeginTransaction, keeps the last result
' set for ReadDataset, and stored procedure outputs go into user variables through SetUserVar.
Imports System
Imports System.Text.RegularExpressions
Imports System.Data
Imports Oracle.DataAccess.Client

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseORACLE
    ''' <summary>
    ''' WithEvents lets the InfoMessage handler below follow each new connection object that Open
    ''' assigns here.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection
    ''' <summary>
    ''' Stays Nothing until BeginTransaction succeeds; Query attaches it to every command it builds.
    ''' </summary>
    Private dbTrans As OracleTransaction
    Private dbAdapter As OracleDataAdapter
    Private dbDataset As DataSet
    ''' <summary>
    ''' Read only when Open builds the connection string, so a new value takes effect at the next
    ''' Open.
    ''' </summary>
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Copied onto each command that Query creates.
    ''' </summary>
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Only Open changes this flag: True after a successful open, False after a failed one.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    ''' <summary>
    ''' No method clears this, so it keeps the last failure message even after later calls succeed.
    ''' </summary>
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Set to zero at the start of each timed call and filled in only when the call finishes, so a
    ''' failed call reports zero.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' Commit and Rollback clear this whether or not they succeed.
    ''' </summary>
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

    ''' <summary>
    ''' Uses dbCon directly, so Open must have succeeded first.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema("Tables")
        End Get
    End Property
    ''' <summary>
    ''' An empty table name returns the columns of every table the schema query can see.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema("Columns")
            Else
                ' The second restriction position limits the result to one table name.
                SchemaColumns = dbCon.GetSchema("Columns", New [String]() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OracleConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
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

    ''' <summary>
    ''' If the call throws, dbTrans keeps whatever transaction it held before and only the error and
    ''' flag change.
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
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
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

    ''' <summary>
    ''' Returns False and sets ErrorMessage when building or opening the connection throws.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lLastTimeDuration = 0
            Dim tickDuration As System.TimeSpan
            Dim tickStart As DateTime

            tickStart = Now
            ' Closes the previous connection before it is replaced; with Pooling=true the physical
            ' connection can go back to the pool.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";Pooling=true;")
            dbCon.Open()

            tickDuration = Now.Subtract(tickStart)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3.4 s gives 123400 ms.
            lLastTimeDuration = CInt(tickDuration.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Database connection error: " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        'Connection opened, set flags
        lOpen = True
        Open = True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            lLastTimeDuration = 0
            Dim tickDuration As System.TimeSpan
            Dim tickStart As DateTime
            tickStart = Now

            ' Examples: "select * from dual" reaches Fill, "INSERT INTO t ..." reaches
            ' ExecuteNonQuery, and "commit" with nothing after it fails the first pattern, so it
            ' also reaches ExecuteNonQuery.
            dbAdapter = New OracleDataAdapter
            ' A statement that starts with letters followed by a space, tab, CR, LF or '|' goes
            ' through Fill as a query unless it starts with insert, update or delete; anything
            ' else runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "^[a-zA-Z]+[ |\t|\n|\r]") = False OrElse Regex.IsMatch(sqlQuery, "^(insert|update|delete)[ \t\n\r]", RegexOptions.IgnoreCase) Then
                'Nonquery statement. Use DataAdapter.Update method.
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' For a nonquery the count is what ExecuteNonQuery returns, and dbDataset keeps
                ' the result of the previous select.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                'Select query. Use DataAdapter.Fill method.
                lIsNonquery = False
                dbAdapter.SelectCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                ' A fresh DataSet for each select, so ReadDataset never mixes results from two
                ' queries.
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    ' Only the first table counts, so a select returning 12 rows gives
                    ' AffectedRecords = 12.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            ' ExecuteNonQuery returns -1 for statements with no row count, such as DDL, and that
            ' is reported as zero.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            tickDuration = Now.Subtract(tickStart)
            lLastTimeDuration = CInt(tickDuration.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Database query error: " & ex.Message
            Query = False
            Exit Function
        End Try
        Query = True
    End Function

    ''' <summary>
    ''' Always fails and sets the error message; no file is written.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Not supported!"
        XMLoutput = False
        Exit Function
    End Function
    ''' <summary>
    ''' Returns Nothing until a select has run through Query.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function

    ''' <summary>
    ''' The six arrays are parallel: entry i of each describes parameter i, and colName sets how
    ''' many there are. A shorter array throws IndexOutOfRange, which the Catch turns into a False
    ''' result.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String,
                                       ByVal colName() As String,
                                       ByVal colType() As String,
                                       ByVal colSize() As String,
                                       ByVal colValue() As String,
                                       ByVal colDirection() As String,
                                       ByVal colVariable() As String) As Boolean
        Dim oraCmd As OracleCommand

        Try
            Dim dbValueType As OracleDbType
            Dim tickDuration As System.TimeSpan
            Dim tickStart As DateTime
            lLastTimeDuration = 0

            'Prepare parameter values
            Dim pIndex As Integer
            tickStart = Now
            oraCmd = New OracleCommand(colSPname, dbCon)
            oraCmd.CommandType = CommandType.StoredProcedure
            For pIndex = 0 To colName.Length - 1

                'Set data type
                If colType(pIndex) = "xmltype" Then
                    dbValueType = OracleDbType.XmlType
                ElseIf colType(pIndex) = "int" OrElse colType(pIndex) = "integer" Then
                    dbValueType = OracleDbType.Int32
                Else
                    ' Enum.Parse ignores case here, so the type string must match an OracleDbType
                    ' member name apart from case.
                    dbValueType = [Enum].Parse(GetType(OracleDbType), colType(pIndex), True)
                End If
                ' The size comes from a string, so a non-numeric size throws and the call returns
                ' False.
                oraCmd.Parameters.Add(colName(pIndex), dbValueType, Convert.ToInt32(colSize(pIndex)))
                ' Direction parsing is case-sensitive, so the text must be a ParameterDirection
                ' member name exactly, for example "Input" or "InputOutput".
                oraCmd.Parameters(colName(pIndex)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(pIndex))

                ' Values are assigned only for parameters other than "Output", and only for the type
                ' names listed below; any other type leaves the value unset.
                If colDirection(pIndex) <> "Output" Then
                    ' The value is logged before it is converted, so a bad date or number still
                    ' shows in the log before the call fails.
                    LogMessage("Set parameter " & colName(pIndex) & " = " & colValue(pIndex), LogMessageEnum.eNormal, gAutoLog)
                    Select Case colType(pIndex)
                        Case "char"
                            oraCmd.Parameters(colName(pIndex)).Value = colValue(pIndex)
                        Case "date"
                            oraCmd.Parameters(colName(pIndex)).Value = Convert.ToDateTime(colValue(pIndex))
                        Case "decimal"
                            oraCmd.Parameters(colName(pIndex)).Value = CDec(colValue(pIndex))
                        Case "double"
                            oraCmd.Parameters(colName(pIndex)).Value = CDbl(colValue(pIndex))
                        Case "int"
                            oraCmd.Parameters(colName(pIndex)).Value = Convert.ToInt32(colValue(pIndex))
                        Case "integer"
                            oraCmd.Parameters(colName(pIndex)).Value = Convert.ToInt32(colValue(pIndex))
                        Case "varchar2"
                            oraCmd.Parameters(colName(pIndex)).Value = colValue(pIndex)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' Runs outside any transaction from BeginTransaction, because this command is never
            ' given dbTrans.
            lAffectedRecords = oraCmd.ExecuteNonQuery()
            tickDuration = Now.Subtract(tickStart)
            lLastTimeDuration = CInt(tickDuration.TotalMilliseconds)

            'Read output parameters
            For pIndex = 0 To colDirection.Length - 1
                ' Only the exact text "Output" is read back; an "InputOutput" or "ReturnValue"
                ' parameter is sent but its result is never copied to a user variable.
                If colDirection(pIndex) = "Output" Then
                    LogMessage("Get parameter " & colName(pIndex) & " = " & oraCmd.Parameters(colName(pIndex)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Each output value is passed as text, so a numeric output of 42 becomes the
                    ' string "42" in the variable named by colVariable.
                    SetUserVar(colVariable(pIndex), oraCmd.Parameters(colName(pIndex)).Value.ToString())
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "Database error on executing stored procedure: " & ex.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        RunStoredProcedure = True
    End Function
    ''' <summary>
    ''' Server info messages on the current connection are logged only while the global show flag is
    ''' on, and are dropped otherwise.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
