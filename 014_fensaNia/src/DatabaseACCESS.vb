Imports System.Text.RegularExpressions
Imports System.Data.Odbc

' Handel database-activities related to Microsoft Access
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseACCESS
    ''' <summary>
    ''' Keeps one connection and one shared reader. Each Query closes the reader left by the
    ''' previous SELECT.
    ''' </summary>
    Dim dbCon As OdbcConnection
    Dim dbRead As OdbcDataReader
    Dim dbTrans As OdbcTransaction

    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer

    Dim lOpen As Boolean
    Dim lMDB As String

    Dim lErrorMessage As String

    Dim lReadOpen As Boolean

    ' Constructor with default-timeouts
    Public Sub New()
        dbConnectTimeout = 30
        dbQueryTimeout = 300

        lOpen = False
        lMDB = ""
        lErrorMessage = ""

        lReadOpen = False
    End Sub

    ' Reads the current error-message
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ' Reads the schema of the tables
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a prior Open, because dbCon is Nothing until then and this would throw.
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    ' Reads the schema of the columns
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    ' Returns the database-connection
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property

    ' Sets the DSN of the database
    WriteOnly Property Database() As String
        Set(value As String)
            lMDB = value
        End Set
    End Property

    ' Returns if the database is open
    ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    ' Sets the timeout in seconds until the connection should succeed
    WriteOnly Property ConnectionTimeout() As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    ' Sets the timeout in seconds until the query should succeed
    WriteOnly Property QueryTimeout() As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ' Opens the connection with the parameters given by the method [Database()]
    Public Function Open() As Boolean
        Try
            lReadOpen = False

            ' The value set through Database is used as the data source name, so it must name a
            ' configured ODBC data source rather than a file path.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection("Dsn=" & lMDB & ";")
            ' Set before Open so the timeout applies to this connection attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            ' On failure isOpen turns False and the reason is kept in ErrorMessage.
            lErrorMessage = ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        lOpen = True
        Open = True
    End Function

    ' Queries the SQL-statement [sqlQuery] on the database
    '
    ' case Query-Type:
    ' SELECT: executes the query and opens a reader on the rows
    ' other statements: executes the statement without a result
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim cmd As OdbcCommand
        Try
            ' The previous reader is closed before the next command runs, so its unread rows are
            ' lost.
            If (Not (dbRead Is Nothing)) Then
                If (Not dbRead.IsClosed()) Then
                    dbRead.Close()
                End If
            End If

            cmd = New OdbcCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout

            If (lReadOpen) Then
                dbRead.Close()
            End If

            ' Only statements containing "SELECT" (in any case) followed by a blank, tab or line
            ' break, anywhere in the text, return rows.
            If (Regex.IsMatch(sqlQuery, "SELECT\s", RegexOptions.IgnoreCase)) Then
                dbRead = cmd.ExecuteReader()
                lReadOpen = True
            Else
                lReadOpen = False
                Try
                    cmd.ExecuteNonQuery()
                Finally
                    cmd.Dispose()
                End Try
            End If

        Catch ex As Exception
            Dim e As Exception = ex
            ' Only failures write ErrorMessage, so a later success leaves an older message in
            ' place.
            lErrorMessage = e.Message
            Query = False
            Exit Function
        End Try

        Query = True
    End Function

    ' Returns the DataReader
    Public Function Read() As OdbcDataReader
        ' Returns Nothing before the first SELECT. The reader stays usable only until the next
        ' Query.
        Read = dbRead
    End Function

End Class
