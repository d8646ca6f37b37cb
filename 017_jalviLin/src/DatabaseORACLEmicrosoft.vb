Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one OLE DB connection through the msdaora provider. DataSource, Username, Password and the
''' timeouts are read only when Open runs, so set them before calling it.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEmicrosoft

    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean ' did our open call succeed?
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String

    Private lReadOpen As Boolean

Public ReadOnly Property ErrorMessage() As String
    ' return our internal error message string
    Get
        ' Holds the text of the last failure. A later success never clears it, so it is only
        ' meaningful right after a False return.
        ErrorMessage = lErrorMessage
    End Get
End Property

Public ReadOnly Property SchemaTables() As DataTable
    ' Return a Schema table which contains all the tables
    ' in the current database
    Get
        ' Needs a successful Open first, because dbCon is Nothing until then.
        SchemaTables = CType(dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Tables), DataTable)
    End Get
End Property

Public ReadOnly Property SchemaColumns() As DataTable
    ' Return a Schema table which contains all the columns
    ' in the current database
    Get
        SchemaColumns = dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns)
    End Get
End Property

Public ReadOnly Property Connection() As OleDbConnection
    ' Return a reference to the OLEDB connection object
    Get
        Connection = dbCon
    End Get
End Property

Public WriteOnly Property DataSource() As String
    ' Set the internal DataSource value
    Set(ByVal Value As String)
        lDataSource = Value
    End Set
End Property

Public WriteOnly Property Username() As String
    ' Set the internal Username value
    Set(ByVal Value As String)
        lUsername = Value
    End Set
End Property

Public WriteOnly Property Password() As String
    ' Set the internal Password value
    Set(ByVal Value As String)
        lPassword = Value
    End Set
End Property

Public ReadOnly Property isOpen() As Boolean
    ' return if our open call succeeded
    Get
        isOpen = lOpen
    End Get
End Property

Public WriteOnly Property ConnectionTimeout() As Integer
    ' set our internal db connect timeout value
    Set(ByVal value As Integer)
        dbConnectTimeout = value
    End Set
End Property

Public WriteOnly Property QueryTimeout() As Integer
    ' set our internal db query timeout value
    Set(ByVal value As Integer)
        dbQueryTimeout = value
    End Set
End Property

Public Function Open() As Boolean
    ' initiates a connection to the server

    Try

        ' A newly created connection has no reader, so the flag starts false.
        lReadOpen = False

        ' Connect Timeout is in seconds. This class has no constructor, so it is 0 unless
        ' ConnectionTimeout was set.
        If Not dbCon Is Nothing Then dbCon.Close()
        dbCon = New OleDbConnection("Provider=msdaora;" _
                    & "Data Source=" & lDataSource & ";" _
                    & "User ID=" & lUsername & ";" _
                    & "Password=" & lPassword & ";" _
                    & "Connect Timeout=" & dbConnectTimeout.ToString() & ";")

        ' Open the Db connection
        dbCon.Open()

    Catch excError As Exception
        lErrorMessage = excError.Message
        lOpen = False
        Return False
    End Try

    lOpen = True
    Return True
End Function

Public Function Query(ByVal sqlQuery As String) As Boolean
    ' Submit a query to the database; return true if it succeeds
    ' Any resultant reader will be available to you from the Read()
    ' Property (by calling DatabaseORACLEmicrosoft.Read() )
    Dim excError As Exception
    Dim sqlCmd As OleDbCommand

    Try
        ' If a data reader is already instance, close it
        If Not dbRead Is Nothing Then
            If Not dbRead.IsClosed Then
                dbRead.Close()
            End If
        End If

        sqlCmd = New OleDbCommand(sqlQuery, dbCon)
        ' If QueryTimeout was never set this is 0, which means the command waits with no time
        ' limit.
        sqlCmd.CommandTimeout = dbQueryTimeout
        ' Close the reader if one is open
        If lReadOpen Then
            dbRead.Close()
        End If
        ' The match ignores case and leading whitespace. Only text starting with SELECT gets a
        ' reader; anything else runs as a non-query.
        If Regex.IsMatch(sqlQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then
            ' Return a reader for the query
            dbRead = sqlCmd.ExecuteReader
            lReadOpen = True
        Else
            ' Don't return a reader for the query
            sqlCmd.ExecuteNonQuery()
            lReadOpen = False
        End If
    Catch excError
        lErrorMessage = excError.Message
        Return False
    End Try
    Return True
End Function

''' <summary>
''' Returns Nothing before the first select. After a non-select it returns the earlier reader, which
''' is now closed.
''' </summary>
Public Function Read() As OleDbDataReader
    ' Return the last query reader
    Read = dbRead
End Function

''' <summary>
''' Server informational messages arrive here rather than as exceptions, and are written to the log.
''' </summary>
Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
    LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
End Sub

End Class
