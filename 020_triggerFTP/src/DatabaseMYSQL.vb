' Wraps one MySQL connection for the program. Callers set the server, credentials, database and
' timeouts, call Open, and then run SQL through Query or stored procedures through
' RunStoredProcedure. They read the outcome from ReadDataset, AffectedRecords, isNonQuery,
' LastDuration and ErrorMessage. Most failures are caught and reported as False with ErrorMessage
' set; a failed commit is also rethrown. Results live in shared fields, so each call overwrites
' what the previous one left. A transaction opened by BeginTransaction is attached to every Query
' until a commit or rollback clears it.
Imports System.Data.SqlClient
Imports System.Security
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports ExportDLL
Imports QueryADataset
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL

    ''' <summary>
    ''' Nothing until the first Open and replaced on every Open, so the schema properties and
    ''' BeginTransaction need a successful Open first.
    ''' </summary>
    Private dbCon As MySqlConnection
    ''' <summary>
    ''' Nothing outside a transaction; Query copies it onto each command, and Nothing there runs the
    ''' command without a transaction.
    ''' </summary>
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the result of the last select. A later non-query leaves it unchanged, so ReadDataset
    ''' can return data from an earlier select.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Seconds passed to each command's CommandTimeout; left at 0 it means no limit for ADO.NET
    ''' commands.
    ''' </summary>
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Becomes True only after a successful Open, and only a failing Open sets it back to False.
    ''' </summary>
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, Query or RunStoredProcedure; it stays 0 when that call
    ''' fails before it finishes timing.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True from a successful BeginTransaction until a commit or rollback.
    ''' </summary>
    Private lTransaction As Boolean

    'Public variables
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

    'Public variables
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

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' The third restriction filters by table name, and Nothing leaves catalog, schema
                ' and column unrestricted.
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
        Set(ByVal value As String)
            lServer = value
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

    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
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
    ''' Returns nothing, so a failure shows only in ErrorMessage and in the transaction staying
    ''' unset.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            ' With no open transaction dbTrans is Nothing, so the call fails, the message is
            ' stored, and the exception reaches the caller.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try

        ' A failed commit is passed to the caller; cleared only after a successful one.
        lTransaction = False
        dbTrans = Nothing
    End Sub

    Public Sub RollbackTransaction()
        Try
            ' Rollback errors are only recorded; the state is cleared regardless, so the next
            ' Query runs without a transaction.
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try

        lTransaction = False
        dbTrans = Nothing
    End Sub

    'Open the database connection
    Public Function Open() As Boolean
        Try        'MySql only supports non transaction queries
            lTransaction = False

            Dim sTimeStart As DateTime
            Dim sConnectString As String

            'Measure the query time
            lLastTimeDuration = 0
            ' The duration measures connecting only, not any query.
            sTimeStart = Now
            Dim sDatabaseName As String = ""
            Dim sServerName As String = lServer

            ' A server of the form "host:3307" is split into host "host" and port "3307";
            ' sDatabaseName holds the port. Parts after a second colon are ignored.
            If lServer.Contains(":") Then
                'Divide the lServer to a server and port
                sServerName = lServer.Split(":"c)(0)
                sDatabaseName = lServer.Split(":"c)(1)
            End If

            ' The builder escapes values containing separators such as ";" so each stays a single
            ' value. The port and options appended afterwards are joined as raw text.
            Dim sConnectParts As New System.Data.Common.DbConnectionStringBuilder From {{"Server", sServerName}, {"UserID", lUsername}, {"Password", lPassword}, {"Database", lDatabase}}
            sConnectString = sConnectParts.ConnectionString & ";"
            'Port defined in server name
            If sDatabaseName <> "" Then
                sConnectString &= "Port=" & sDatabaseName & ";"
            End If

            ' The zero-datetime options let rows with zero dates load without errors, and Allow
            ' User Variables permits @variables in the SQL text.
            sConnectString = sConnectString & "Allow Zero Datetime=true;Allow User Variables=true;Convert Zero Datetime=true;Connect Timeout=" & dbConnectTimeout.ToString & ";Default Command Timeout=" & dbQueryTimeout.ToString

            ' Closing the old connection first lets Open be called again to reconnect with new
            ' settings.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(sConnectString)
            dbCon.Open()

            'Measure the query time
            Dim ts As System.TimeSpan = Now.Subtract(sTimeStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2 s 345 ms gives 62345.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Open failed: " & ex.Message
            lOpen = False
            Return False
        End Try

        ' Set only after a successful open. A failed Open returns False with ErrorMessage set and
        ' isOpen False.
        lOpen = True
        Return True
    End Function


    ''' <summary>
    ''' Returns True on success. Text that may start with spaces or parentheses, then "select" or
    ''' "with" as a whole word, fills a fresh DataSet: "  (SELECT 1)" matches, "show tables" does
    ''' not. Any other text runs as a non-query with no dataset.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try
            'Measure the query time
            Dim sTimeStart As DateTime
            lLastTimeDuration = 0

            sTimeStart = Now
            ' A new adapter each call keeps commands from a previous query from being reused.
            dbAdapter = New MySqlDataAdapter 'MySqlDataAdapter
            ' Text starting with "select" or "with" in any case is filled into a new DataSet, and
            ' any other text runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "^[\s(]*(select|with)\b", RegexOptions.IgnoreCase) Then
                'SELECT QUERY:
                lIsNonquery = False

                dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                ' AffectedRecords counts only rows of the first table. If Fill yields no table,
                ' the count is 0.
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If

            Else
                'NON QUERY
                lIsNonquery = True

                dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' ExecuteNonQuery returns the number of affected rows, which becomes
                ' AffectedRecords.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If

            ' A negative count, such as -1, is reported as 0.
            If lAffectedRecords < 0 Then
                'Dataset or bulk import
                'Because of CSV Import. when there are to many rows affected to show the no row
                'affected message
                lAffectedRecords = 0
            End If

            'Measure the query time
            Dim ts As System.TimeSpan = Now.Subtract(sTimeStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)

        Catch ex As Exception
            ' On failure AffectedRecords keeps its previous value, while isNonQuery already
            ' reflects which branch was taken.
            lErrorMessage = "Query failed: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Always returns False and sets ErrorMessage without touching the file.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XML not supported in MySql yet."

        Return False
    End Function

    Public Function ReadDataset() As DataSet
        ' Nothing before the first successful select.
        Return dbDataset
    End Function

    ''' <summary>
    ''' The column arrays run in parallel by index; the colName length drives the first loop and the
    ''' colDirection length the second, so the other arrays must be at least as long. Output values
    ''' are copied into user variables named by colVariable.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Try
            Dim cmdSP As MySqlCommand

            'Measure the query time
            lLastTimeDuration = 0
            Dim sTimeStart As DateTime
            Dim i As Integer

            'Setup the command
            sTimeStart = Now
            Dim SQLtype As MySqlDbType

            'Setup the command
            cmdSP = New MySqlCommand(colSPname, dbCon)
            cmdSP.CommandType = CommandType.StoredProcedure


            For i = 0 To colName.Length - 1
                Select Case colType(i)
                    ' "Char" maps to String; any other type text must match a MySqlDbType member
                    ' name, or Parse throws and the call returns False.
                    Case "Char"
                        SQLtype = MySqlDbType.String
                    Case Else
                        SQLtype = [Enum].Parse(GetType(MySqlDbType), colType(i))
                End Select
                ' The size text goes through Convert.ToInt32, so non-numeric sizes fail the whole
                ' call.
                cmdSP.Parameters.Add(colName(i), SQLtype, Convert.ToInt32(colSize(i)))
                ' Enum.Parse here is case-sensitive, so the direction must be spelled exactly as a
                ' ParameterDirection member such as "Output".
                cmdSP.Parameters(colName(i)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(i))
                ' Only the exact directions "Input" and "InputOutput" get a value. The value is
                ' logged before conversion, so a failed conversion follows its log line.
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Set procedure input paramater " & colName(i) & " to " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    ' Types not listed here leave the parameter without a value.
                    Select Case colType(i)
                        Case "Char"
                            cmdSP.Parameters(colName(i)).Value = colValue(i)
                        Case "DateTime"
                            cmdSP.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal"
                            cmdSP.Parameters(colName(i)).Value = CType(colValue(i), Decimal)
                        Case "Double"
                            CType(cmdSP.Parameters(colName(i)), MySqlParameter).Value = CType(colValue(i), Double)
                        Case "Int"
                            cmdSP.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "Int16"
                            CType(cmdSP.Parameters(colName(i)), MySqlParameter).Value = Convert.ToInt32(colValue(i))
                        Case "String"
                            cmdSP.Parameters(colName(i)).Value = colValue(i)
                    End Select

                End If
            Next


            'Execute the command
            lIsNonquery = True
            ' The count is kept as AffectedRecords, and isNonQuery is set to True.
            lAffectedRecords = cmdSP.ExecuteNonQuery

            'Measure the query time
            Dim sTimeEnd As DateTime = Now
            Dim ts As TimeSpan = sTimeEnd.Subtract(sTimeStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)


            ' Runs after execution so output parameters hold their returned values; each is
            ' converted to a string before being stored under colVariable(i).
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "Output" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Set procedure output paramater " & colName(i) & " to " & cmdSP.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), Convert.ToString(cmdSP.Parameters(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            ' Any failure, including a parse or conversion error in the setup loop, returns False
            ' before the command runs, with the message prefixed.
            lErrorMessage = "procedure failed: " & ex.Message
            Return False
        End Try

        Return True
    End Function

End Class
