' Wraps an OLE DB connection built from a data-source string, with Open and Query catching
' failures and returning False with the reason in ErrorMessage. Callers set DataSource and
' QueryTimeout, call Open, then Query. Query runs statements starting with SELECT as a reader that
' Read returns, and runs anything else as a non-query. Each Query closes the previous reader
' first, so only one is open at a time.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseOLEDB
    Private WithEvents dbCon As OleDbConnection

    Private dbTrans As OleDbTransaction
    Private dbRead As OleDbDataReader

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The fourth restriction filters on table type, so only "TABLE" entries are listed and
            ' views are left out.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table; otherwise the third restriction
            ' limits them to that table.
            If tableName = "" Then
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            Else
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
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
            lReadOpen = False
            ' The old connection is closed before being replaced, and the reader flag is reset
            ' because any reader belonged to it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(lDataSource)
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = "Unable to connect to the database: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True

        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' A connection cannot run a new command while one of its readers is still open.
            If dbRead Is Nothing = False AndAlso Not dbRead.IsClosed() Then dbRead.Close()

            Dim cmd As OleDbCommand
            cmd = New OleDbCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then dbRead.Close()

            ' Case-insensitive and anchored at the start, so only a statement that begins with
            ' SELECT plus whitespace runs as a reader.
            If Regex.IsMatch(sqlQuery, "^\s*SELECT\s+", RegexOptions.IgnoreCase) Then
                dbRead = cmd.ExecuteReader()
                lReadOpen = True
            Else
                ' "  select * from t" becomes a reader, but "WITH x AS (...) SELECT ..." falls
                ' here and returns no rows.
                cmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = "Database query failed: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As OleDbDataReader
        ' Returns Nothing before the first SELECT; after a later non-query it returns the reader
        ' already closed by Query.
        Return dbRead
    End Function

End Class
