' Wraps a MySQL connection for the rest of the program. Callers set Server, Username, Password,
' Database and the two timeouts, then call Open, which builds a connection string and opens a
' fresh MySqlConnection. Query then runs SQL on that connection through either ExecuteNonQuery or
' ExecuteReader, and Read hands back the reader kept from the last reading statement. Failures are
' caught instead of thrown: Open and Query return False and put the text in ErrorMessage. Only one
' reader is kept at a time, so each Query closes the previous one before it runs.
Option Explicit On

Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices

<ComVisibleAttribute(False)> _
Friend Class DatabaseMYSQL
    Dim dbCon As MySqlConnection
    Dim dbTrans As MySqlTransaction
    Dim dbAdapter As MySqlDataAdapter
    Dim dbRead As MySqlDataReader
    Dim dbDataset As DataSet
    ''' <summary>
    ''' Open writes both timeouts into the connection string, and they stay 0 if never set.
    ''' </summary>
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer

    'LOCAL VARIABLE yang sangat penting //jangan aneh-aneh
    Dim lOpen As Boolean
    Dim lServer As String
    Dim lUsername As String
    Dim lPassword As String
    Dim lDatabase As String
    Dim lErrorMessage As String
    ''' <summary>
    ''' Set by Query after a reading statement, so the next Query knows a reader may still be open.
    ''' </summary>
    Dim lReadOpen As Boolean

    ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables As DataTable
        Get
            ' Needs a successful Open first, because dbCon is Nothing until then.
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' The restrictions are catalog, schema, table and column, and only the table-name
                ' slot is filled, so columns are filtered by table name alone.
                Return dbCon.GetSchema("Columns", {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ReadOnly Property Connection As MySqlConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Server As String
        Set(value As String)
            lServer = value
        End Set
    End Property

    WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property

    WriteOnly Property Database As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property

    ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property


    WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Dim lPort, lHost As String
        Dim tConnectString As String
        Dim tStr As String()

        Try
            lReadOpen = False

            'Cek jika database server MySQL mendefinisikan port number secara langsung contohnya "localhost:1234"
            lPort = ""
            lHost = lServer
            ' A server given as "localhost:1234" is split into host localhost and port 1234.
            ' Without a colon the whole value is the host and no Port keyword is added.
            If lServer.Contains(":") = True Then
                'Ada kondisi tambahan dimana Path DB di sertai nilai port database (misal.. localhost:1234)
                lHost = lServer.Split(":"c)(0)
                lPort = lServer.Split(":"c)(1)
            End If

            ' The builder escapes each value as the connection string format needs, so a value
            ' containing ';' stays one value.
            Dim tConnectParts As New System.Data.Common.DbConnectionStringBuilder From {{"Server", lHost}, {"Uid", lUsername}, {"Pwd", lPassword}, {"Database", lDatabase}}
            tConnectString = tConnectParts.ConnectionString & ";"

            If lPort <> "" Then
                tConnectString = tConnectString & "Port=" & lPort & ";"
            End If

            ' For example, host db, port 3307 and timeouts 15 and 60 end the string with
            ' ";Port=3307;Connection Timeout=15;default command timeout=60".
            tStr = {tConnectString, "Connection Timeout=", dbConnectTimeout.ToString,
                    ";default command timeout=", dbQueryTimeout.ToString}
            tConnectString = String.Concat(tStr)

            'Create connection object
            If Not dbCon Is Nothing Then dbCon.Close()
            ' The earlier connection is closed just above, so calling Open again replaces it
            ' instead of leaving two open.
            dbCon = New MySqlConnection(tConnectString)


            'Open the database
            dbCon.Open()


        Catch ex As Exception
            ' The message is never cleared on success.
            lErrorMessage = "Connect: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(sqlQuery As String) As Boolean
        Dim cmd As MySqlCommand

        Try
            ' A connection carries only one open data reader, so the reader from the previous
            ' Query is closed before the new command runs.
            If IsNothing(dbRead) = False Then
                If Not dbRead.IsClosed = True Then dbRead.Close()
            End If

            'CREATE A NEW COMMAND OBJECT
            cmd = New MySqlCommand(sqlQuery, dbCon)

            'SET DEFAULT COMMAND TIMEOUT
            cmd.CommandTimeout = dbQueryTimeout

            'CHECK IF THIS IS A NON QUERY OR IS A SELECT QUERY
            If lReadOpen = True Then
                'close prev enabled reader
                dbRead.Close()
            End If

            'BOOLEAN MATCH
            If Regex.IsMatch(sqlQuery, "select", RegexOptions.IgnoreCase) = False Then
                'NON QUERY
                cmd.ExecuteNonQuery()
                ' The row count returned by ExecuteNonQuery is not kept.
                lReadOpen = False
            Else
                'QUERY
                dbRead = cmd.ExecuteReader()
                ' Reached whenever "select" appears anywhere in the text, ignoring case, so
                ' "INSERT INTO t SELECT ..." also opens a reader here instead of running as a
                ' non-query.
                lReadOpen = True
            End If

        Catch ex As Exception
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As MySqlDataReader
        ' After a non-reading Query this is still the previous reader, already closed, so it is
        ' meaningful only after a reading Query returned True.
        Return dbRead
    End Function

End Class
