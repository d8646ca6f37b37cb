' Wraps a SQL Server connection and a MySQL connection behind the same small surface. Callers set
' server, credentials, database and timeouts through write-only properties, call Open to build a
' connection string and connect, then call Query and fetch results through Read. Query always uses
' the connection made by the most recent Open, so Open must succeed first. Each class keeps at
' most one reader at a time: Query closes the previous reader before running the next statement,
' so a reader returned by Read is usable only until the next Query. Open and Query do not throw;
' they return False and store the exception message for ErrorMessage.
Imports System.Data.SqlClient
Imports Oracle.DataAccess
Imports MySql.Data
Imports System.Text.RegularExpressions

''' <summary>
''' SQL Server variant. Unlike the MySQL class it also records the affected row count, whether the
''' last statement was a non-query, and how long the last Open took.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVER

    ''' <summary>
    ''' WithEvents lets dbCon_InfoMessage follow the connection: when Open assigns a new
    ''' SqlConnection, the Handles binding moves to it.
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
    ''' Set only by non-query statements; a later read query leaves the previous count in place.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True while dbRead came from the most recent successful read query.
    ''' </summary>
    Private lReadOpen As Boolean

    Public ReadOnly Property LastDuration As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get
            ' Requires a prior Open; before it dbCon is Nothing and reading this property throws
            ' instead of returning False.
            SchemaTables = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                ' The restriction array follows the Columns collection order catalog, owner,
                ' table, column, so only the table name filters; e.g. "Orders" returns just that
                ' table's columns.
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property

    Public ReadOnly Property Connection As SqlConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property Server As String
        Set(ByVal Value As String)
            lServer = Value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    Public WriteOnly Property Database As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property UseLogonIdentity As Boolean
        Set(ByVal Value As Boolean)
            dbUseLogonIdentity = Value
        End Set
    End Property

    Public WriteOnly Property PersisSecurityInfo As Boolean
        Set(ByVal value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    Public Function Open() As Boolean
        Try
            Dim sTempMsg As String
            lLastTimeDuration = 0
            Dim dbTimeStart As Date = DateAndTime.Now

            ' dbConnectTimeout is in seconds; if it was never set it is 0, which SqlClient treats
            ' as waiting indefinitely.
            sTempMsg = "Connection Timeout=" & dbConnectTimeout.ToString() & ";Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
            If dbPersistSecurityInfo Then
                sTempMsg = sTempMsg & "Persist Security Info=True"
            Else
                sTempMsg = sTempMsg & "Persist Security Info=False"
            End If

            ' With logon identity the Windows account is used, and Username and Password are not
            ' put into the string.
            If dbUseLogonIdentity Then
                sTempMsg = sTempMsg & ";Integrated Security=SSPI"
            Else
                sTempMsg = sTempMsg & ";Uid=" & lUsername & ";Pwd=" & lPassword & ";"
            End If

            ' The old connection is closed before it is replaced, so calling Open twice does not
            ' leave the first connection open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(sTempMsg)

            dbCon.Open()

            Dim dbTimeEnd As TimeSpan = DateAndTime.Now.Subtract(dbTimeStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(dbTimeEnd.TotalMilliseconds)
        Catch ex As Exception
            ' Failures set lOpen back to False. ErrorMessage keeps the last failure and is not
            ' cleared by a later success.
            lErrorMessage = "lErrorMessage = " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(sqlQuery As String) As Boolean

        Dim dbCmd As SqlCommand

        Try
            ' SqlClient allows only one open reader per connection unless multiple active result
            ' sets are enabled, so the previous reader must be closed before a new command runs.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            dbCmd = New SqlCommand(sqlQuery, dbCon)
            ' A value of 0, the default when QueryTimeout was never set, means the command has no
            ' timeout.
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            ' The match is case-sensitive and may occur anywhere in the text; e.g. "create table t
            ' (id int)" contains "create " and runs as a non-query, while "select * from t"
            ' matches none of the keywords and opens a reader.
            If Regex.IsMatch(sqlQuery, "(upd|ins|del|create|drop|use|grant|revoke|replace|truncate|analyze) *? ") Then
                ' For statements such as CREATE that report no row count, ExecuteNonQuery returns
                ' -1.
                lAffectedRecords = dbCmd.ExecuteNonQuery()
                lIsNonquery = True
                lReadOpen = False
            Else
                dbRead = dbCmd.ExecuteReader()
                lIsNonquery = False
                lReadOpen = True
            End If

        Catch ex As Exception
            ' On failure the flags and counts from the previous query are kept.
            lErrorMessage = "Database.Query: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing before the first read query; after a non-query it returns the earlier
    ''' reader, which Query has already closed.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Read = dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server informational messages, such as PRINT output, are written to the common log.
        modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class

''' <summary>
''' MySQL variant with the same calling order; it records no affected count, non-query flag or
''' duration.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseMYSQL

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
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get
            SchemaTables = dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema("Columns")
            Else
                SchemaColumns = dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property

    Public ReadOnly Property Connection As MySql.Data.MySqlClient.MySqlConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property Server As String
        Set(ByVal Value As String)
            lServer = Value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    Public WriteOnly Property Database As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    Public Function Open() As Boolean

        Dim tPort As String
        Dim tServer As String
        Dim tPath As String

        Try

            ' Reset here so that a later Query does not try to close a reader belonging to the
            ' previous connection.
            lReadOpen = False

            tPort = ""
            tServer = lServer
            ' A "host:port" value is split; e.g. "db1:3307" connects to db1 on port 3307. Without
            ' a colon, no Port keyword is added and the driver's default port applies.
            If lServer.Contains(":") Then
                tServer = lServer.Split(":"c)(0)
                tPort = lServer.Split(":"c)(1)
            End If

            tPath = "SERVER=" & tServer &
                ";UID=" & lUsername &
                ";PASSWORD=" & lPassword &
                ";DATABASE=" & lDatabase & ";"

            If tPort <> "" Then
                tPath = tPath & ";Port=" & tPort & ";"
            End If

            ' The query timeout becomes the connection's default command timeout, and Query also
            ' sets it again on each command.
            tPath = tPath &
                ";CONNECTION TIMEOUT=" & dbConnectTimeout.ToString &
                ";DEFAULT COMMAND TIMEOUT=" & dbQueryTimeout.ToString


            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySql.Data.MySqlClient.MySqlConnection(tPath)

            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = "Database.Open(): " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True

        Return True
    End Function

    Public Function Query(sqlQuery As String) As Boolean

        Dim dbCmd As MySql.Data.MySqlClient.MySqlCommand

        Try
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            dbCmd = New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If


            ' The keyword list is narrower than in the SQL Server class; e.g. "drop table t"
            ' matches nothing here and is executed through ExecuteReader. The row count that
            ' ExecuteNonQuery returns is discarded.
            If Regex.IsMatch(sqlQuery, "(upd|ins|del|create) *? ") Then
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            End If

        Catch ex As Exception
            lErrorMessage = "Database.Query: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As MySql.Data.MySqlClient.MySqlDataReader
        ' Returns Nothing until the first read query, and otherwise the reader from the latest
        ' read query.
        Read = dbRead
    End Function

End Class
