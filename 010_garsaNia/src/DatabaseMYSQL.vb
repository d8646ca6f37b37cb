''' <summary>
''' Wraps one MySQL connection. Callers set Server, Username, Password, Database and the two
''' timeouts, then call Open, which builds a connection string and replaces any earlier connection.
''' Query runs SQL text on that connection and keeps at most one reader open. Read hands back the
''' reader from the last row-returning query. Open and Query return False rather than throwing, and
''' leave the exception text in ErrorMessage. The schema and Connection properties use the
''' connection that Open creates, so Open must run first.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL

    Private dbCon As MySql.Data.MySqlClient.MySqlConnection
    Private dbTrans As MySql.Data.MySqlClient.MySqlTransaction
    Private dbAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
    Private dbRead As MySql.Data.MySqlClient.MySqlDataReader
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Only Open sets this, so it reports the outcome of the last Open call, not whether the
    ''' connection is still alive.
    ''' </summary>
    Private lOpen As Boolean

    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String

    Private lReadOpen As Boolean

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
                ' The restrictions are catalog, schema, table and column, so the third slot
                ' filters by table name; an empty name returns the columns of every table.
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As MySql.Data.MySqlClient.MySqlConnection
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


    Public Function Open() As Boolean
        Try
            ' Any earlier reader belongs to the connection that is about to be closed, so the
            ' reader flag is cleared.
            lReadOpen = False

            Dim lPort As String
            Dim lHost As String
            Dim connectionString As String

            ' A server of "dbhost:3307" gives host "dbhost" and port "3307". Without a colon the
            ' port stays empty and the driver default applies; anything after a second colon is
            ' dropped.
            If lServer.Contains(":") = True Then
                lHost = lServer.Split(":"c)(0)
                lPort = lServer.Split(":"c)(1)
            Else
                lHost = lServer
                lPort = ""
            End If

            ' The builder quotes values as needed, so a password containing a semicolon stays one
            ' value; the port and timeouts are appended afterwards as raw text.
            Dim connectionParts As New System.Data.Common.DbConnectionStringBuilder From {{"server", lHost}, {"user id", lUsername}, {"password", lPassword}, {"database", lDatabase}}
            connectionString = connectionParts.ConnectionString

            If lPort <> "" Then
                connectionString &= ";port=" & lPort
            End If

            ' This condition always holds, so both timeouts are always added, and any timeout
            ' never set is sent as 0.
            If True = True And True <> False Then
                connectionString &= ";ConnectionTimeout=" & dbConnectTimeout.ToString & ";default command timeout=" & dbQueryTimeout.ToString
            End If

            ' The previous connection is closed before it is replaced. If the new Open throws,
            ' dbCon holds the unopened object and isOpen becomes False.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySql.Data.MySqlClient.MySqlConnection(connectionString)
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = "Database Error: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True

        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' MySQL allows only one open reader per connection, so any open reader is closed
            ' before the next command runs.
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()
                End If
            End If
            Dim dbCommand As New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            ' The match ignores case and can occur anywhere in the text. Only statements
            ' containing "select" return rows through Read; all others run as
            ' non-queries.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(select)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) = True Then
                ' The reader stays open until the next Query or Open; callers reach it through
                ' Read.
                dbRead = dbCommand.ExecuteReader
                lReadOpen = True
            Else
                dbCommand.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = "Database query Error: " & ex.Message
            ' On failure the method returns False through the end label and lReadOpen keeps its
            ' earlier value.
            Query = False : GoTo Err
        End Try

        Query = True
        Exit Function
ERR:
    End Function

    ''' <summary>
    ''' Returns Nothing before any select query succeeds; after a later non-select it still returns
    ''' the earlier reader, now closed.
    ''' </summary>
    Public Function Read() As MySql.Data.MySqlClient.MySqlDataReader
        Return dbRead
    End Function

End Class
