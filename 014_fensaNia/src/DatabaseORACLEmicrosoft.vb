Imports System.Text.RegularExpressions
Imports System.Data.OleDb

' Handle database-operations for Microsoft's stream-line for Oracle
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEmicrosoft
    ''' <summary>
    ''' WithEvents attaches dbCon_InfoMessage to whichever connection Open assigns, so server
    ''' messages from every new connection reach the log.
    ''' </summary>
    Dim WithEvents dbCon As OleDb.OleDbConnection
    Dim dbRead As OleDbDataReader
    Dim dbTrans As OleDbTransaction

    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer

    Dim lOpen As Boolean
    Dim lDataSource As String
    Dim lUsername As String
    Dim lPassword As String

    Dim lErrorMessage As String

    Dim lReadOpen As Boolean

    ' Constructor with default-timeouts
    Public Sub New()
        dbConnectTimeout = 30
        dbQueryTimeout = 300

        lOpen = False
        lDataSource = ""
        lUsername = ""
        lPassword = ""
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
            SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    ' Reads the schema of the columns
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    ' Returns the database-connection
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Connection = dbCon
        End Get
    End Property

    ' Sets the SID of the database
    WriteOnly Property DataSource() As String
        Set(value As String)
            lDataSource = value
        End Set
    End Property

    ' Sets the username for the database
    WriteOnly Property Username() As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    ' Sets the password for the database
    WriteOnly Property Password() As String
        Set(value As String)
            lPassword = value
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

    ' Opens the connection with the parameters given by the methods [DataSource()], [Username()] and [Password()]
    Public Function Open() As Boolean
        Try
            lReadOpen = False

            ' OleDbConnection.ConnectionTimeout is read-only, so the timeout is passed in the
            ' connection string. With the default of 30 this adds "Connection Timeout=30;".
            ' DataSource, Username and Password are inserted as given.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDb.OleDbConnection("Provider=MSDAORA.1;Data Source=" & lDataSource & ";User ID=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";")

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
        Dim cmd As OleDb.OleDbCommand
        Try
            ' The previous reader is closed before the next command runs, so its unread rows are
            ' lost.
            If (Not (dbRead Is Nothing)) Then
                If (Not dbRead.IsClosed()) Then
                    dbRead.Close()
                End If
            End If

            cmd = New OleDb.OleDbCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout

            If (lReadOpen) Then
                dbRead.Close()
            End If

            ' Only statements containing "SELECT" (in any case) followed by a space or line break
            ' return rows. For others lReadOpen is cleared only after ExecuteNonQuery succeeds.
            If (Not Regex.IsMatch(sqlQuery, "SELECT\s", RegexOptions.IgnoreCase)) Then
                cmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                dbRead = cmd.ExecuteReader()
                lReadOpen = True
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
    Public Function Read() As OleDbDataReader
        ' Returns Nothing before the first SELECT. The reader stays usable only until the next
        ' Query.
        Read = dbRead
    End Function

    ' Propagates the info-message into the log-file
    '
    ' Parameter:
    '   sender: sender of the message
    '   e: event-object containing the message
    Private Sub dbCon_InfoMessage(sender As Object, e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Informational server messages raised on the connection are written to the log.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
