''' <summary>
''' Wraps one OLE DB connection whose full connection string comes from DataSource. Open closes any
''' earlier connection and opens a new one. Query runs SQL text on that connection after closing the
''' previous reader, and Read returns the reader from the last row-returning query. Errors are
''' caught, reported as a False return and described in ErrorMessage. The schema and Connection
''' properties depend on Open having created the connection.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseOLEDB

    Private WithEvents dbCon As System.Data.OleDb.OleDbConnection
    Private dbTrans As System.Data.OleDb.OleDbTransaction
    Private dbRead As System.Data.OleDb.OleDbDataReader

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
            ' The restrictions are catalog, schema, table name and table type; the "TABLE" type
            ' keeps views and system tables out of the result.
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                ' The third restriction filters the Columns collection by table name; an empty
                ' name returns the columns of all tables.
                Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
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

            If dbCon IsNot Nothing Then dbCon.Close()
            ' lDataSource is used as the whole connection string, provider included. On failure
            ' dbCon holds the unopened object and isOpen is False.
            dbCon = New System.Data.OleDb.OleDbConnection(lDataSource)
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = "Database Error: " & ex.Message
            lOpen = False
            Open = False : GoTo Err
        End Try

        lOpen = True

        Return True
ERR:
    End Function

    ''' <summary>
    ''' The earlier reader is closed first. Text containing "select" in any case opens a reader,
    ''' and a previously returned reader is unusable afterwards.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()
                End If
            End If
            Dim dbCommand As New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
            ' If QueryTimeout is never set, this value stays 0, which OLE DB commands treat as no
            ' time limit.
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(select)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) = True Then
                dbRead = dbCommand.ExecuteReader
                lReadOpen = True
            Else
                dbCommand.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = "Database query Error: " & ex.Message
            ' Returns False through the end label, with the driver's message in ErrorMessage; the
            ' earlier reader has already been closed.
            Query = False : GoTo Err
        End Try

        Query = True
        Exit Function
ERR:
    End Function

    ''' <summary>
    ''' Returns Nothing until a select query succeeds; after a non-select it returns the earlier
    ''' reader, now closed.
    ''' </summary>
    Public Function Read() As System.Data.OleDb.OleDbDataReader
        Return dbRead
    End Function

End Class
