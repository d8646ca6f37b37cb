' Wraps SQL Server and MySQL connections behind two classes of the same shape. Callers set the
' server, credentials, database and timeouts through write-only properties, call Open to build a
' connection string and connect, then call Query and fetch rows through Read. Both classes quote
' connection-string values with the SQL Server class's shared QuoteValue. Query keeps at most one
' reader per instance, closing the previous one first. It picks a non-query run or a reader by
' matching keywords in the statement text. Open and Query return False rather than throwing, and
' leave the reason in ErrorMessage.
Imports System.Drawing.Color
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Briderix.PowerTCP.Ftp

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseSQLSERVER
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage follows whichever connection Open most recently
    ''' assigned here.
    ''' </summary>
    Private WithEvents dbCon As SqlConnection
    Private dbTrans As SqlTransaction
    Private dbRead As SqlDataReader
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean

    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Row count from the last non-query; a reader query leaves it unchanged.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds the last successful Open took, measured around connection-string building and
    ''' dbCon.Open.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True once Query has stored a reader in dbRead, and False after a non-query.
    ''' </summary>
    Private lReadOpen As Boolean

    Public ReadOnly Property LastDuration As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a connection opened by Open; if Open was never called, dbCon is Nothing and
            ' this throws.
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                ' The restriction slots are catalog, owner, table and column; only the table is
                ' filled, so matching columns from any owner are returned.
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property

    WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property UseLogonIdentity As Boolean
        Set(ByVal value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property

    WriteOnly Property PersisSecurityInfo As Boolean
        Set(value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property

    WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    WriteOnly Property QueryTimeout As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' On failure lOpen turns False, and lLastTimeDuration stays 0.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim connectionString As String
            Dim timeBefore As Date
            Dim exOperation As TimeSpan
            lLastTimeDuration = 0

            timeBefore = Now
            ' Both timeouts are in seconds, and server and database go through QuoteValue so
            ' separators inside them stay part of the value.
            connectionString = "Connect Timeout=" & dbConnectTimeout.ToString() & ";Data Source=" & QuoteValue(lServer) & ";Initial Catalog=" & QuoteValue(lDatabase) & ";"
            If dbPersistSecurityInfo = True Then
                connectionString &= ";Persist Security Info=True"
            Else
                connectionString &= ";Persist Security Info=False"
            End If

            ' With integrated security the process's Windows identity is used, and the stored
            ' username and password are not sent.
            If dbUseLogonIdentity = True Then
                connectionString &= ";Integrated Security=SSPI"
            Else
                connectionString = connectionString & ";User ID=" & QuoteValue(lUsername) & ";Password=" & QuoteValue(lPassword) & ";"
            End If

            ' The earlier connection is closed before being replaced, so an instance holds only
            ' one open connection.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlClient.SqlConnection(connectionString)
            dbCon.Open()

            exOperation = Now.Subtract(timeBefore)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(exOperation.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Cannot Open Database. " & ex.Message
            lOpen = False
            Return False
        End Try
        ' This is only reached when the connection opened.
        lOpen = True

        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' A SqlConnection can normally serve only one open reader, so the previous reader must
            ' be closed before a new command runs.
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()
                End If
            End If

            Dim dbCommand As New SqlCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If
            ' The pattern is found anywhere in the text and is case-sensitive, so only the listed
            ' all-upper and all-lower spellings qualify; "update t set x=1" takes the non-query
            ' path, while "select * from t" opens a reader.
            If Regex.IsMatch(sqlQuery, "INSERT INTO|insert into|UPDATE|update|DELETE FROM|delete from|CREATE DATABASE|create database|ALTER DATABASE|alter database|CREATE PROCEDURE|create procedure|ALTER PROCEDURE|alter procedure") = True Then
                ' For UPDATE, INSERT and DELETE this is the number of rows changed.
                lAffectedRecords = dbCommand.ExecuteNonQuery()
                lIsNonquery = True
                dbRead = Nothing
                lReadOpen = False
            Else
                ' The reader stays open on the connection until the next Query closes it; callers
                ' reach it through Read.
                dbRead = dbCommand.ExecuteReader()
                lIsNonquery = False
                lReadOpen = True
            End If

        Catch ex As Exception
            ' Errors from building or running the command end here; the flags and counts keep
            ' whatever values were set before the failure.
            lErrorMessage = "Cannot performed query. " & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the reader from the latest reader query, or Nothing after a non-query or before any
    ''' query; the next Query closes it, so rows must be consumed first.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Return dbRead
    End Function

    ' A connection-string value in double quotes, so a ";" or "=" in it stays part of the value.
    Friend Shared Function QuoteValue(ByVal value As String) As String
        If value Is Nothing Then value = ""
        ' Inner double quotes are doubled, so ab"c becomes "ab""c".
        Return """" & value.Replace("""", """""") & """"
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As SqlInfoMessageEventArgs) _
        Handles dbCon.InfoMessage
        ' Informational messages from the server, such as PRINT output, go to LogMessage at the
        ' normal level.
        Call LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseMYSQL
    Private dbCon As MySql.Data.MySqlClient.MySqlConnection
    Private dbTrans As MySql.Data.MySqlClient.MySqlTransaction
    Private dbAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
    Private dbRead As MySql.Data.MySqlClient.MySqlDataReader
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema("TABLES")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("COLUMNS")
            Else
                Return dbCon.GetSchema("COLUMNS", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As MySql.Data.MySqlClient.MySqlConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property

    WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    WriteOnly Property QueryTimeout As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Try
            Dim connectionStringData As String
            Dim connectionString As String
            Dim connectionStringPort As String
            ' A fresh connection has no reader open, so the flag is cleared before connecting.
            lReadOpen = False

            connectionStringPort = ""
            connectionString = lServer
            ' A "host:port" server splits at the colon, so "db.local:3307" gives host db.local and
            ' Port=3307. Without a colon, the whole value is the host and no Port key is written.
            ' A Nothing server throws here, so Open returns False.
            If lServer.Contains(":") = True Then
                connectionString = lServer.Split(":"c)(0)
                connectionStringPort = lServer.Split(":"c)(1)
            End If

            connectionStringData = "Data Source=" & DatabaseSQLSERVER.QuoteValue(connectionString) & ";User Id=" & DatabaseSQLSERVER.QuoteValue(lUsername) & ";Password=" & DatabaseSQLSERVER.QuoteValue(lPassword) & ";Database=" & DatabaseSQLSERVER.QuoteValue(lDatabase) & ";"
            If connectionStringPort <> "" Then
                ' The port is appended as given and not passed through QuoteValue.
                connectionStringData = connectionStringData & "Port=" & connectionStringPort & ";"
            End If
            ' Both timeouts go into the connection string in seconds; Query also sets the command
            ' timeout on each command.
            connectionStringData = connectionStringData & ";Connect Timeout=" & dbConnectTimeout.ToString() & ";Command Timeout=" & dbQueryTimeout.ToString()
            If Not dbCon Is Nothing Then dbCon.Close()
            ' The earlier connection was closed just above, so only this one stays open for the
            ' instance.
            dbCon = New MySql.Data.MySqlClient.MySqlConnection(connectionStringData)
            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = "Cannot Open Database. " & ex.Message
            lOpen = False
            Return False
        End Try
        ' This is only reached when the connection opened.
        lOpen = True

        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead Is Nothing Then
                ' Closes the previous reader, since the connection must be free before the next
                ' command runs.
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            Dim dbCommand As New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout
            If lReadOpen = True Then dbRead.Close()
            ' This uses the same case-sensitive keyword match as the SQL Server class.
            If Regex.IsMatch(sqlQuery, "INSERT INTO|insert into|UPDATE|update|DELETE FROM|delete from|CREATE DATABASE|create database|ALTER DATABASE|alter database|CREATE PROCEDURE|create procedure|ALTER PROCEDURE|alter procedure") = True Then
                ' The affected-row count is discarded here.
                dbCommand.ExecuteNonQuery()
                dbRead = Nothing
                lReadOpen = False
            Else
                dbRead = dbCommand.ExecuteReader()
                lReadOpen = True
            End If

        Catch ex As Exception
            lErrorMessage = "Cannot performed query. " & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the current reader, or Nothing after a non-query; the next Query closes it.
    ''' </summary>
    Public Function Read() As MySql.Data.MySqlClient.MySqlDataReader
        Return dbRead
    End Function
End Class
