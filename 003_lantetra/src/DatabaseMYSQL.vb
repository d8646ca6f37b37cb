' Wraps a single MySQL connection for the program. Open builds a connection string from the
' server, the credentials and the timeouts set through the write-only properties, and Query or
' RunStoredProcedure then run commands on that connection. Query fills a DataSet for text starting
' with SELECT or WITH, and ReadDataset hands that DataSet back; other text runs as a non-query.
' Each operation catches its own exceptions, stores the text in ErrorMessage and returns False,
' except CommitTransaction, which rethrows. A transaction begun with BeginTransaction is attached
' to every Query command until it is committed or rolled back.
Imports MySql
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
Imports System
Imports System.Data

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL

#Region "Global Variables"
    ''' <summary>
    ''' Replaced on each Open; the schema properties, transactions and commands all use it, so Open
    ''' must succeed first.
    ''' </summary>
    Private dbCon As MySqlConnection
    ''' <summary>
    ''' Nothing outside a transaction; Query assigns it to each command, so between transactions
    ''' commands run without one.
    ''' </summary>
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the result of the last SELECT or WITH query; a non-query does not replace it.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Seconds, read into each command Query builds and into the connection string at Open.
    ''' </summary>
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds of the last Open, Query or stored-procedure run, reset to 0 at the start of
    ''' each, so a run that fails before its command finishes reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
#End Region


    ''' <summary>
    ''' Timeouts default to 30 s for connecting and 300 s per command until they are set.
    ''' </summary>
    Public Sub New()
        dbConnectTimeout = 30
        dbQueryTimeout = 300
        lOpen = False
        lServer = ""
        lUsername = ""
        lPassword = ""
        lDatabase = ""
        lErrorMessage = ""
        lAffectedRecords = 0
        lTransaction = False
    End Sub

#Region "Properties"
    ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property
    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema("TABLES")
        End Get
    End Property
    ''' <summary>
    ''' With a name, it goes into the third restriction slot and the others stay Nothing, so only
    ''' that table's columns come back; an empty name asks for the columns with no restriction.
    ''' </summary>
    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return If(tableName = "", dbCon.GetSchema("COLUMNS"), dbCon.GetSchema("COLUMNS", New String() {Nothing, Nothing, tableName, Nothing}))
        End Get
    End Property
    ReadOnly Property Connection() As MySqlConnection
        Get
            Return dbCon
        End Get
    End Property
    ''' <summary>
    ''' May carry a port as host:port, which Open splits; like the other connection settings, it
    ''' takes effect only at the next Open.
    ''' </summary>
    WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
        End Set
    End Property
    WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property
    WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property
    WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property
    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    ''' <summary>
    ''' Only read by Open, so a change applies at the next connection.
    ''' </summary>
    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property
    ''' <summary>
    ''' Read when each Query command is built, so a change applies from the next query.
    ''' </summary>
    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Needs an open connection; a failure is only recorded in ErrorMessage and not thrown, so
    ''' callers must check it.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ae As Exception
            lErrorMessage = ae.Message
            lTransaction = False
        End Try
    End Sub
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ae As Exception
            lErrorMessage = ae.Message
            Throw
        End Try
        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
        dbTrans = Nothing
    End Sub
    ''' <summary>
    ''' Errors from the rollback are kept in ErrorMessage and not thrown; the transaction state is
    ''' cleared either way, so later queries run without it.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ae As Exception
            lErrorMessage = ae.Message
        End Try
        lTransaction = False
        dbTrans = Nothing
    End Sub
    Public Function Open() As Boolean
        Dim start As Date
        Dim server As String
        Dim port As String
        Dim connInfo() As String
        Dim res As String
        Dim duration As TimeSpan
        Try
            lTransaction = False
            lLastTimeDuration = 0
            start = Now
            port = ""
            server = lServer
            Dim slashPos As Integer = 0
            ' Only the first two colon-separated parts are used: "db1:3307" gives server db1 and
            ' port 3307, and "a:b:c" drops c.
            If lServer.Contains(":") Then
                server = lServer.Split(":"c)(0)
                port = lServer.Split(":"c)(1)
            End If

            ' The builder quotes values as needed, so a password containing a semicolon stays one
            ' value; the port and timeouts are appended as plain text after it.
            Dim connParts As New System.Data.Common.DbConnectionStringBuilder From {{"server", server}, {"user id", lUsername}, {"password", lPassword}, {"database", lDatabase}}
            res = connParts.ConnectionString
            If port <> "" Then
                res = res & ";port=" & port
            End If
            connInfo = New String() {res, ";connect timeout=", dbConnectTimeout.ToString, ";default command timeout=", dbQueryTimeout.ToString}
            res = String.Concat(connInfo)
            ' Any earlier connection is closed before the new one replaces it.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(res)
            dbCon.Open()

            duration = Now.Subtract(start)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

        Catch ae As Exception
            lErrorMessage = "Error Connecting: " & ae.Message
            lOpen = False
            Return False
        End Try
        ' lOpen is set only after a successful Open; a failed attempt sets it back to False.
        lOpen = True
        Return True
    End Function
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim start As Date
        Dim duration As TimeSpan
        Try
            lLastTimeDuration = 0
            ' Set Timing (startpoint)
            start = Now
            ' A new adapter on each call; only the SELECT path creates a new DataSet.
            dbAdapter = New MySqlDataAdapter
            ' The match ignores case and is anchored, so only text that starts with "SELECT" or
            ' "WITH" is filled into a DataSet, and everything else runs as a non-query.
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^[\s(]*(SELECT|WITH)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' dbTrans is Nothing outside a transaction, so the command then runs on its own.
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                ' The count is the row count of the first result table, and 0 when the result has
                ' no tables.
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            End If
            ' A negative count from ExecuteNonQuery is reported as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            ' Set Timing (end)
            duration = Now.Subtract(start)
            ' Elapsed time in whole milliseconds, hours included.
            lLastTimeDuration = CInt(duration.TotalMilliseconds)
        Catch ae As Exception
            ' After a failure, AffectedRecords may still hold the previous run's count.
            lErrorMessage = "Error Query: " & ae.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Always returns False and sets ErrorMessage; the file argument is ignored.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Function not relevant for MYSQL and does not produce XML data. Use ReadDataset to get DataSET and call Export with desired format."
        Return False
    End Function
    ''' <summary>
    ''' Returns the DataSet of the latest SELECT or WITH query, or Nothing before any.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function
    ''' <summary>
    ''' The arrays are parallel: entry i of each describes one parameter, and the loop runs over
    ''' colName, so the other arrays need at least as many entries. For example, name "p_id", type
    ''' "INT", size "11", value "42" and direction "INPUT" add an Int32 parameter set to 42.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbCmd As MySqlCommand
        Dim start As Date
        Dim duration As TimeSpan
        Dim i As Integer
        Dim lType As MySqlDbType
        Try
            lLastTimeDuration = 0
            ' Set Timing (startpoint)
            start = Now

            dbCmd = New MySqlCommand(colSPname, dbCon)
            dbCmd.CommandType = CommandType.StoredProcedure
            For i = 0 To colName.Length - 1
                Select Case colType(i)
                    ' "NATIVE", "INT" and "SIGNED" map to Int32 and "BOOL" to Byte (TINYINT); any other
                    ' name must match, in any case, a MySqlDbType member or the call fails and returns False.
                    Case "NATIVE", "INT", "SIGNED"
                        lType = MySqlDbType.Int32
                    Case "BOOL"
                        lType = MySqlDbType.Byte
                    Case Else
                        lType = [Enum].Parse(GetType(MySqlDbType), colType(i), True)
                End Select
                ' The size text is converted to an integer, so non-numeric text fails the call.
                dbCmd.Parameters.Add(colName(i), lType, Convert.ToInt32(colSize(i)))
                ' The direction is parsed into a ParameterDirection without regard to case, such
                ' as Input, Output or InputOutput, but the checks below compare exact uppercase
                ' text.
                dbCmd.Parameters(colName(i)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(i), True)
                ' Any direction text other than exactly "OUTPUT" gets its value logged and set.
                If colDirection(i) <> "OUTPUT" Then
                    modCommonDaemons.LogMessage("SP INPUT: " & colName(i) & " Value = " & colValue(i), modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                    ' Only the listed type names get a value, and other types are left unset.
                    Select Case colType(i)
                        Case "BOOL" : dbCmd.Parameters(colName(i)).Value = CBool(colValue(i))
                        Case "DATE" : dbCmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "DATETIME" : dbCmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "FLOAT" : dbCmd.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "INT" : dbCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "SIGNED" : dbCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        ' TIME values are passed as the raw string.
                        Case "TIME" : dbCmd.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next
            ' The call counts as a non-query; AffectedRecords takes the ExecuteNonQuery result
            ' without the clamp to 0 that Query applies.
            lIsNonquery = True
            lAffectedRecords = dbCmd.ExecuteNonQuery()
            ' Set Timing (end)
            duration = Now.Subtract(start)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

            ' This loop runs over colDirection after the duration is taken, so it is not timed.
            ' OUTPUT and INPUTOUTPUT parameters are logged, and their values are passed as text to
            ' SetUserVar with the colVariable entry at the same index.
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "OUTPUT" OrElse colDirection(i) = "INPUTOUTPUT" Then
                    LogMessage("SP OUTPUT: " & colName(i) & " Value = " & (dbCmd.Parameters(colName(i)).Value).ToString, modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), Convert.ToString(dbCmd.Parameters(colName(i)).Value))
                End If
            Next

        Catch ae As Exception
            lErrorMessage = "Error run SP: " & ae.Message
            Return False
        End Try
        Return True
    End Function

End Class
