' Wraps one OLE DB connection: callers set DataSource and optionally QueryTimeout, call Open, then
' send SQL text through Query and take rows through Read. Open discards any earlier connection
' before opening a new one. Failures from Open and Query are caught, give False, and leave the
' text in ErrorMessage. Query sends statements starting with INSERT, UPDATE, DELETE or REPLACE to
' a non-query execution and everything else to a data reader, and it closes the earlier reader
' first.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseOLEDB
    Private WithEvents dbCon As OleDbConnection
    Private dbTrans As OleDbTransaction
    Private dbRead As OleDbDataReader
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen, lReadOpen As Boolean
    Private lDataSource, lErrorMessage As String
    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The restrictions are catalog, schema, table name and table type, so "TABLE" leaves
            ' out views and system tables.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            End If
            ' The third restriction limits the result to one table's columns, and an empty name
            ' lists the columns of every table.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property
Public ReadOnly Property Connection As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property
    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
Public Function Open() As Boolean
        Try
            lReadOpen = False
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(lDataSource)
            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = "OLE DB error: " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function
Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' OLE DB allows only one open reader per connection, so the earlier reader is closed
            ' before the new command runs.
            If (Not (dbRead Is Nothing)) Then
                If (Not (dbRead.IsClosed)) Then dbRead.Close()
            End If

            Dim cmd As New OleDbCommand(sqlQuery, dbCon)
            ' If QueryTimeout was never set this is 0, which makes the command wait without limit.
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen = True Then
                dbRead.Close()
            End If
            ' "  delete from t" matches because leading spaces are skipped, while "DELETEME" fails
            ' on \b and goes to ExecuteReader.
            If Regex.IsMatch(sqlQuery, "^\s*(INSERT|UPDATE|DELETE|REPLACE)\b", RegexOptions.IgnoreCase) Then
                cmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                dbRead = cmd.ExecuteReader
                lReadOpen = True
            End If

        Catch ex As Exception
            lErrorMessage = "OLE DB error: " & ex.Message
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Gives Nothing before any reading query, and a closed reader once a later Query has run.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function
End Class
