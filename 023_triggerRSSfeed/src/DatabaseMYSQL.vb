' Wraps one MySQL connection for running SQL statements and stored procedures, keeping the last
' error text, row count and elapsed milliseconds in fields that callers read afterwards. Callers
' set Server, Username, Password, Database and the two timeouts, then call Open, which builds a
' connection string and replaces any earlier connection. Query sends SELECT or WITH statements
' through a data adapter into a DataSet that ReadDataset hands back, and runs every other
' statement as a non-query; both paths attach the transaction from BeginTransaction.
' RunStoredProcedure builds typed parameters from parallel string arrays and copies output values
' into user variables. Failures mostly return False and leave the reason in ErrorMessage, while
' CommitTransaction rethrows.
Imports System.Xml
Imports MySql.Data.MySqlClient

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseMYSQL

    ''' <summary>
    ''' Replaced on each Open; Query, RunStoredProcedure and the schema properties all work through
    ''' it, so they need a successful Open first.
    ''' </summary>
    Private dbCon As MySqlConnection
    ''' <summary>
    ''' Nothing outside a transaction; Query assigns it to each command, so a Nothing value means
    ''' the command runs without a transaction.
    ''' </summary>
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Replaced only by a SELECT or WITH Query, so after a non-query ReadDataset still returns the
    ''' previous result.
    ''' </summary>
    Private dbDataset As DataSet
    ''' <summary>
    ''' Both timeouts stay 0 until set; Open writes them into the connection string and Query also
    ''' sets the query timeout on each command.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Set True only after Open succeeds and False only when Open fails.
    ''' </summary>
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    ''' <summary>
    ''' Never cleared by a successful call, so it holds the latest failure even after later calls
    ''' succeed.
    ''' </summary>
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Reset to 0 at the start of each timed call and left at 0 when that call fails.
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
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns the columns of every table; otherwise the name is passed as the third
    ''' restriction and the other restrictions stay open.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As MySqlConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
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

    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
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
    ''' A failure is recorded without throwing, and dbTrans keeps its earlier value, so later
    ''' queries use whatever it held before.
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
    ''' With no transaction begun, dbTrans is Nothing and the Commit call fails; that error is
    ''' recorded and rethrown like any other.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()

        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try

        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
        dbTrans = Nothing
    End Sub

    ''' <summary>
    ''' Never throws to the caller; the transaction reference is dropped even when the rollback
    ''' fails.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try

        lTransaction = False
        dbTrans = Nothing
    End Sub

    Public Function Open() As Boolean
        Try
            Dim dbTempTimeConnect As DateTime

            lTransaction = False

            lLastTimeDuration = 0

            ' set the time for the connection
            dbTempTimeConnect = Now()

            Dim strPort As String = ""
            Dim strServer As String = lServer

            ' "host:3307" gives server "host" and port "3307"; only the first two pieces of the
            ' split are used.
            If lServer.Contains(":") Then
                strServer = lServer.Split(New Char() {":"c})(0)
                strPort = lServer.Split(New Char() {":"c})(1)
            End If

            Dim dbConnectionString As String
            ' The builder quotes values that contain separators such as ';', so a password with
            ' one doesn't break the string; the trailing ';' lets the port and fixed settings
            ' follow.
            Dim dbConnectionParts As New System.Data.Common.DbConnectionStringBuilder From {{"server", strServer}, {"user id", lUsername}, {"password", lPassword}, {"database", lDatabase}}

            dbConnectionString = dbConnectionParts.ConnectionString & ";"

            If strPort <> "" Then
                dbConnectionString = dbConnectionString & "port=" & strPort & ";"
            End If

            dbConnectionString = dbConnectionString & _
                                "Persist Security Info=False;Connect Timeout=" & dbConnectTimeout.ToString() & _
                                ";default command timeout=" & dbQueryTimeout.ToString()

            ' The old connection is closed before the new one replaces it, so reopening ends
            ' anything still running on it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(dbConnectionString)
            dbCon.Open()

            Dim tsTimeSpan As TimeSpan = Now.Subtract(dbTempTimeConnect)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(tsTimeSpan.TotalMilliseconds)

        Catch ex As Exception
            ' Returning through the function name gives False, and lOpen is cleared so isOpen
            ' reports the failure.
            lErrorMessage = "Error during connecting. Error message: " & ex.Message
            lOpen = False
            Open = False

            Exit Function
        End Try

        lOpen = True


        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dbTempTimeConnect As DateTime
            Dim dbTempTimeQuery As DateTime

            lLastTimeDuration = 0

            ' set the time for the connection
            dbTempTimeConnect = Now()


            ' create a dataadapter to run the query
            dbAdapter = New MySqlDataAdapter()
            ' The match ignores case and is anchored at the start. A query beginning with "SELECT"
            ' or "WITH" fills the DataSet, and every other query runs as a non-query.
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^[\s(]*(SELECT|WITH)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                lIsNonquery = True

                dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' The count from ExecuteNonQuery is clamped to 0 below if it is negative.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False

                dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet()
                ' Fill may create one table per result set, but only the first table's row count
                ' is reported.
                dbAdapter.Fill(dbDataset)

                ' If the SELECT produced no table, AffectedRecords is 0.
                lAffectedRecords = 0
                If (dbDataset.Tables.Count > 0) Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            ' The measured time covers command setup and the fill or execution, not only the
            ' server's work.
            dbTempTimeQuery = Now()

            Dim tsTimeSpan As TimeSpan = dbTempTimeQuery.Subtract(dbTempTimeConnect)
            lLastTimeDuration = CInt(tsTimeSpan.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Error during query. Error message: " & ex.Message
            ' lIsNonquery and the adapter already reflect the failed statement, and LastDuration
            ' stays 0.
            Return False
        End Try

        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        'Returns XML and Schema file to read the collected dataset
        lErrorMessage = "Not yet implemented!"
        Return False
    End Function

    ''' <summary>
    ''' Returns Nothing until a SELECT or WITH Query has succeeded.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function

    ''' <summary>
    ''' The seven arrays are read by the same index, and colName sets the parameter loop's length,
    ''' so a shorter array raises an error that is caught and returns False.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbTempTimeConnect As DateTime
        Dim dbSPcommand As MySqlCommand

        Try
            lLastTimeDuration = 0

            ' set the time for the connection
            dbTempTimeConnect = Now()

            'Specify  name  of  Stored  Procedure
            dbSPcommand = New MySqlCommand(colSPname, dbCon)
            dbSPcommand.CommandType = CommandType.StoredProcedure

            Dim dbDataTypeEnum As MySqlDbType

            For intParaCount As Integer = 0 To colName.Length - 1

                If colType(intParaCount) = "date" Then
                    dbDataTypeEnum = MySqlDbType.Date
                Else
                    ' Enum.Parse needs a MySqlDbType member name, in any case.
                    dbDataTypeEnum = [Enum].Parse(GetType(MySqlDbType), colType(intParaCount), True)
                End If

                ' Add the parameters
                dbSPcommand.Parameters.Add(colName(intParaCount), dbDataTypeEnum, Convert.ToInt32(colSize(intParaCount)))
                ' This parse is case sensitive, so "input" fails, and a numeric string such as "1"
                ' parses to Input but then matches neither "Input" nor "InputOutput" below and
                ' gets no value.
                dbSPcommand.Parameters(colName(intParaCount)).Direction = ([Enum].Parse(GetType(ParameterDirection), colDirection(intParaCount)))

                ' Only the exact values "Input" and "InputOutput" get a value assigned. A type not
                ' listed below leaves the parameter without a value.
                If colDirection(intParaCount) = "Input" OrElse colDirection(intParaCount) = "InputOutput" Then
                    ' The logged value is the raw string, before any conversion.
                    modCommon.LogMessage("Parameter " & colName(intParaCount) & ": " & colValue(intParaCount), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

                    Select Case colType(intParaCount)
                        Case "char"
                            ' CChar keeps only the first character, so "abc" is passed as 'a'.
                            dbSPcommand.Parameters(colName(intParaCount)).Value = CChar(colValue(intParaCount))
                            Exit Select

                        Case "datetime", "date"
                            dbSPcommand.Parameters(colName(intParaCount)).Value = Convert.ToDateTime(colValue(intParaCount))
                            Exit Select

                        Case "decimal"
                            ' CDec, CDbl, CSng and Convert.ToDateTime parse by the current
                            ' culture, so "1,5" and "1.5" can read differently on different
                            ' machines.
                            dbSPcommand.Parameters(colName(intParaCount)).Value = CDec((colValue(intParaCount)))
                            Exit Select

                        Case "double"
                            dbSPcommand.Parameters(colName(intParaCount)).Value = CDbl(colValue(intParaCount))
                            Exit Select

                        Case "float"
                            dbSPcommand.Parameters(colName(intParaCount)).Value = CSng(colValue(intParaCount))
                            Exit Select

                        Case "int"
                            dbSPcommand.Parameters(colName(intParaCount)).Value = Convert.ToInt32(colValue(intParaCount))
                            Exit Select

                        Case "string"
                            dbSPcommand.Parameters(colName(intParaCount)).Value = colValue(intParaCount)
                            Exit Select

                    End Select
                End If
            Next

            ' The count from ExecuteNonQuery is stored as returned, without the clamp to 0 that
            ' Query applies.
            lIsNonquery = True

            ' Run the stored procedure
            lAffectedRecords = dbSPcommand.ExecuteNonQuery()

            ' Calculate the time
            Dim tsTimeSpan As TimeSpan = Now.Subtract(dbTempTimeConnect)
            lLastTimeDuration = CInt(tsTimeSpan.TotalMilliseconds)

            'Return the variables
            For intParaCount As Integer = 0 To colDirection.Length - 1
                ' Only parameters marked exactly "Output" or "InputOutput" are copied back, each
                ' into the user variable named at the same index in colVariable.
                If colDirection(intParaCount) = "Output" OrElse colDirection(intParaCount) = "InputOutput" Then
                    ' Return the output
                    modCommon.LogMessage("Return parameter " & colName(intParaCount) & ": " & dbSPcommand.Parameters(colName(intParaCount)).Value.ToString(), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

                    ' Set the variable
                    modRSSfeed.SetUserVar(colVariable(intParaCount), Convert.ToString(dbSPcommand.Parameters(colName(intParaCount)).Value))
                End If
            Next

        Catch ex As Exception
            ' Uses the same prefix as Query; user variables set earlier in the output loop stay
            ' set when a later step fails.
            lErrorMessage = "Error during query. Error message: " & ex.Message
            Return False
        End Try

        Return True
    End Function
End Class
