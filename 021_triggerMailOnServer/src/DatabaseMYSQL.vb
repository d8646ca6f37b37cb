' Wraps one MySQL connection: callers set server, credentials, database and timeouts through
' write-only properties, call Open, then run SQL through Query or procedures through
' RunStoredProcedure. Open, Query and RunStoredProcedure report failure by returning False and
' storing a message rather than throwing. After each call, results sit in shared fields that
' callers read through properties: affected records, whether the statement was a non-query, and
' elapsed milliseconds. Query keeps its filled DataSet for ReadDataset to hand out later. A
' transaction begun with BeginTransaction is attached to every later Query command until it is
' committed or rolled back.
Option Explicit On
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL
    ''' <summary>
    ''' Replaced on each Open; the schema properties, transactions, Query and RunStoredProcedure all
    ''' use it, so they need a prior successful Open.
    ''' </summary>
    Private dbCon As MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Assigned as each Query command's Transaction, so while it is Nothing those commands run
    ''' outside any transaction.
    ''' </summary>
    Private dbTrans As MySql.Data.MySqlClient.MySqlTransaction
    Private dbAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    ''' <summary>
    ''' Successful calls never clear this, so it holds the message of the latest failure, not
    ''' necessarily of the latest call.
    ''' </summary>
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Reset to 0 at the start of Open, Query and RunStoredProcedure, so a call that fails before
    ''' its statement finishes leaves 0.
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

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' The third restriction slot of the Columns collection is the table name, so only
                ' that filter applies and catalog, schema and column stay unrestricted.
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As MySql.Data.MySqlClient.MySqlConnection
        Get
            Connection = dbCon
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

    Public Sub BeginTransaction()
        ' On failure the message is stored and nothing reaches the caller; dbTrans keeps whatever
        ' value it had.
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
            ' This raises, and the error is recorded and passed to the caller, also if
            ' BeginTransaction never succeeded. The flag is cleared only after a successful commit.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try
        lTransaction = False
        dbTrans = Nothing
    End Sub

    Public Sub RollbackTransaction()
        ' A rollback error is only recorded; the transaction state is cleared either way, so later
        ' queries run without it.
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
        dbTrans = Nothing
    End Sub

    Public Function Open() As Boolean
        Dim timeBefore As Date
        Dim port As String
        Dim conStringExtended As String
        Try
            lTransaction = False
            lLastTimeDuration = 0
            timeBefore = Now
            port = "" : Dim server1 = lServer
            ' A "host:port" value is split at the colon, e.g. "dbhost:3307" gives Data Source
            ' "dbhost" and port "3307"; text after a second colon is dropped. Without a colon the
            ' whole value is the host.
            If lServer.Contains(":") Then server1 = lServer.Split(":"c)(0) : port = lServer.Split(":"c)(1)

            ' The builder quotes values as needed, so a password containing a semicolon or quote
            ' does not break the connection string.
            Dim conParts As New System.Data.Common.DbConnectionStringBuilder From {{"Data Source", server1}, {"Username", lUsername}, {"Password", lPassword}, {"Database", lDatabase}}
            Dim conString As String = conParts.ConnectionString & ";"
            ' The port and the zero-datetime option are appended only when a port was given.
            If port = "" Then GoTo no_port
            conStringExtended = "DSN=;convert zero datetime=true;Port=" & port & ";"
            conString += conStringExtended

no_port:
            ' Both timeouts are always appended, in seconds; a timeout never set stays 0.
            conString += "Connect Timeout=" & dbConnectTimeout.ToString & ";Default Command Timeout=" & dbQueryTimeout.ToString
            ' Any earlier connection is closed before it is replaced, so calling Open again
            ' reconnects with the current settings.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySql.Data.MySqlClient.MySqlConnection(conString)
            dbCon.Open()
            Dim deltaTime As TimeSpan = Now.Subtract(timeBefore)
            lLastTimeDuration = CInt(deltaTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open connection error. " & ex.Message
            ' This also goes False when a reopen fails, because the earlier connection was already
            ' closed above.
            lOpen = False
            Return False
        End Try
        ' lOpen is set only after a successful Open.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim timeBefore As Date
        Try
            lLastTimeDuration = 0
            Dim deltaTime As TimeSpan
            timeBefore = Now

            ' A new adapter each call; the command is only parked in SelectCommand or
            ' UpdateCommand to choose how it runs.
            dbAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
            ' The match ignores case and is anchored at the start, so only text beginning with
            ' "select" or "with" takes the Fill path; everything else takes the ExecuteNonQuery path.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^[\s(]*(select|with)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                ' Leading whitespace and opening parentheses are skipped, so " (SELECT 1)" counts
                ' as a select, while \b keeps a word such as "selection" from matching.
                lIsNonquery = False

                dbAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                ' A fresh DataSet per select, so ReadDataset returns only the latest select's
                ' results; a non-query leaves the previous DataSet in place.
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                ' When the result holds no table, AffectedRecords is 0.
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then
                    ' When a statement returns several result sets, only the first table's rows
                    ' are counted.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True

                dbAdapter.UpdateCommand = New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery can return a negative count for statements with no row count; such
            ' values become 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            deltaTime = Now.Subtract(timeBefore)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(deltaTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Execute query error: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails; the message tells the caller why.
        lErrorMessage = "XML output not implemented"
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel, each index describing one parameter; colName's length drives the
    ''' first loop and colDirection's the second, so the other arrays need at least that many
    ''' entries.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
        Dim i As Integer
        Dim typeGlob As String
        Dim timeBefore As Date
        Dim realType As MySql.Data.MySqlClient.MySqlDbType
        Dim j As Integer
        Try
            lLastTimeDuration = 0
            timeBefore = Now
            Dim dbCommand As MySql.Data.MySqlClient.MySqlCommand
            dbCommand = New MySql.Data.MySqlClient.MySqlCommand(colSPname, dbCon)
            dbCommand.CommandType = CommandType.StoredProcedure
            For i = 0 To colName.Length - 1
                Select Case colType(i)
                    ' An empty type means Int32; otherwise the text must be a MySqlDbType member
                    ' name matched case-sensitively, e.g. "VarChar", or Enum.Parse raises and the
                    ' call returns False.
                    Case ""
                        realType = MySql.Data.MySqlClient.MySqlDbType.Int32
                    Case Else
                        realType = CType([Enum].Parse(GetType(MySql.Data.MySqlClient.MySqlDbType), colType(i)), MySql.Data.MySqlClient.MySqlDbType)
                End Select
                ' colSize must parse as an integer; an empty size raises and the whole call fails.
                dbCommand.Parameters.Add(colName(i), realType, Convert.ToInt32(colSize(i)))
                ' The text must name a ParameterDirection member, e.g. "Input", "Output",
                ' "InputOutput" or "ReturnValue".
                dbCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                ' Only parameters whose direction is exactly "Input" or "InputOutput" get a value.
                If colDirection(i) <> "Input" AndAlso colDirection(i) <> "InputOutput" Then GoTo continue_0
                'add input value
                LogMessage("Adding Value for Variable " & colName(i) & " Value=" & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                ' Conversion keys on the raw type text: empty or "Integer" gives Int32,
                ' "Character" the first character, "Binary" the UTF-8 bytes, "Decimal" and "Real"
                ' numeric values, "String" the text itself; any other type leaves the parameter
                ' without a value.
                typeGlob = colType(i)
                If typeGlob = "Character" Then
                    dbCommand.Parameters(colName(i)).Value = CChar(colValue(i))
                ElseIf typeGlob = "Binary" Then
                    dbCommand.Parameters(colName(i)).Value = Encoding.UTF8.GetBytes(colValue(i))
                ElseIf typeGlob = "Decimal" Then
                    dbCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                ElseIf typeGlob = "Real" Then
                    dbCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                ElseIf typeGlob = "Integer" Then
                    dbCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                ElseIf typeGlob = "" Then
                    dbCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                ElseIf typeGlob = "String" Then
                    dbCommand.Parameters(colName(i)).Value = colValue(i)
                End If
continue_0:
            Next
            ' The procedure runs as a non-query, so any result set it returns is not kept and
            ' ReadDataset still gives the last Query's data.
            lIsNonquery = True
            lAffectedRecords = dbCommand.ExecuteNonQuery
            Dim deltaTime As TimeSpan = Now.Subtract(timeBefore)
            lLastTimeDuration = CInt(deltaTime.TotalMilliseconds)
            'save output parameters
            For j = 0 To colDirection.Length - 1
                ' Values are read only after execution; each Output or InputOutput value is
                ' converted to text and stored through SetUserVar under the matching colVariable
                ' name, while ReturnValue parameters are not copied.
                If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
                    LogMessage("Output parameter " & colName(j) & " is " & dbCommand.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(j), Convert.ToString(dbCommand.Parameters(colName(j)).Value))
                End If
            Next
        Catch ex As Exception
            ' A failure while copying outputs also returns False, even though the procedure has
            ' already run and LastDuration is already set.
            lErrorMessage = "SP-Run error: " & ex.Message
            Return False
        End Try
        Return True
    End Function

End Class
