' Wraps one MySQL connection and the reader from its latest SELECT. A caller sets Server,
' Username, Password, Database and the two timeouts, then calls Open, which builds the connection
' string and replaces any earlier connection. Query runs one statement on that connection, and
' Read hands back the reader it left. Open and Query catch every exception, return False, and
' store the text in ErrorMessage, which keeps the last failure until another one overwrites it.
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseMYSQL

    ''' <summary>
    ''' Set only by Open and Nothing before the first call, so the schema properties, Connection and
    ''' Query all need a prior Open.
    ''' </summary>
    Private dbCon As MySqlConnection
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the reader from the latest SELECT and keeps it after non-query statements; the next
    ''' Query closes it, so callers must finish reading first.
    ''' </summary>
    Private dbRead As MySqlDataReader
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

    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns the columns of every table. Otherwise the third slot of the
    ''' restriction array (catalog, schema, table, column) limits the rows to that table.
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

    Public ReadOnly Property Connection As MySqlConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property Server As String
        Set(value As String)
            lServer = value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property

    Public WriteOnly Property Database As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property


    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Try

            lReadOpen = False

            Dim dbPort As String
            Dim tmpDbHost As String
            ' "dbhost:3307" splits into host "dbhost" and port "3307", and anything after a second
            ' colon is dropped. Without a colon the whole value is the host and no Port key is
            ' written. A Server left unset makes Contains throw, which the Catch turns into a
            ' False result.
            If Not lServer.Contains(":") Then
                dbPort = ""
                tmpDbHost = lServer
            Else
                Dim dbHost() As String = lServer.Split(":"c)
                tmpDbHost = dbHost(0)
                dbPort = dbHost(1)
            End If

            ' The builder quotes values that contain separators such as a semicolon, so the
            ' credentials stay intact. The port and the timeouts are appended as plain text after
            ' the added semicolon.
            Dim dbConParts As New System.Data.Common.DbConnectionStringBuilder From {{"Server", tmpDbHost}, {"User Id", lUsername}, {"Password", lPassword}, {"Database", lDatabase}}
            Dim dbConStr As String = dbConParts.ConnectionString & ";"

            If dbPort <> "" Then
                dbConStr &= "Port=" & dbPort & ";"
            End If

            ' Timeouts that were never set go in as 0, the Integer default.
            dbConStr &= "Connect Timeout=" & dbConnectTimeout.ToString & ";Default Command timeout=" & dbQueryTimeout.ToString

            ' The old connection is closed before the new one replaces it, so repeated Open calls
            ' do not leave connections open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(dbConStr)
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = "Database.Open Exception " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try

            Dim dbCmd As MySqlCommand
            ' A connection can carry only one open reader at a time, so any pending reader is
            ' closed before the new command runs.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            dbCmd = New MySqlCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout 'DEFAULT waktu timeout database adalah 30 detik
            If lReadOpen Then dbRead.Close()
            ' The match ignores case and is unanchored. Only text containing SELECT
            ' anywhere gets a reader; everything else runs as a non-query and returns no rows.
            If Regex.IsMatch(sqlQuery, "SELECT", RegexOptions.IgnoreCase) Then
                dbRead = dbCmd.ExecuteReader
                lReadOpen = True
            Else
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = "Database.Query : " & ex.Message
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Returns the stored reader without advancing it; it is Nothing before any SELECT and closed
    ''' once a later Query has run.
    ''' </summary>
    Public Function Read() As MySqlDataReader
        Return dbRead
    End Function

End Class
