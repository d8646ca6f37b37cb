' Wraps an OLE DB connection to Oracle through the OraOLEDB provider and keeps at most one open
' reader. Callers set DataSource, Username, Password and both timeouts, call Open, then run
' statements with Query and fetch any rows through Read. Open and Query catch every exception,
' return False and leave the text in ErrorMessage. Informational messages from the provider go to
' LogMessage.
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)>
Class DatabaseORACLEmicrosoft
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Shared by Query and Read: each Query closes the previous reader, so a reader obtained from
    ''' Read is usable only until the next Query.
    ''' </summary>
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' True only while dbRead came from the latest Query; Open and every non-SELECT statement reset
    ''' it to False.
    ''' </summary>
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property
    ''' <summary>
    ''' No restrictions are passed, so this lists every column of every table the session can see;
    ''' before the first Open, dbCon is Nothing and this throws.
    ''' </summary>
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource() As String
        Set(ByVal aValue As String)
            lDataSource = aValue
        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(ByVal aValue As String)
            lUsername = aValue
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal aValue As String)
            lPassword = aValue
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal aValue As Integer)
            dbConnectTimeout = aValue
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal aValue As Integer)
            dbQueryTimeout = aValue
        End Set
    End Property

    ''' <summary>
    ''' Builds a new connection on every call from the values set through the write-only properties,
    ''' so those must be set first. isOpen turns True here and back to False when an Open fails.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False

            If Not dbCon Is Nothing Then dbCon.Close()
            ' With pooling off, each Open starts its own server session; timeout fields never set
            ' go in as 0.
            dbCon = New OleDbConnection("provider=OraOLEDB.Oracle;Data Source=" & lDataSource & ";Persist Security Info=True;User ID=" & lUsername & ";Password=" & lPassword & ";connect timeout=" & dbConnectTimeout.ToString & ";pooling=false;OLEDB_CONNECT_FORMAT=SELECT")
            dbCon.Open()
        Catch aEx As Exception
            lErrorMessage = aEx.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            'Ensure the dbRead is cleaned up
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            Dim dbCmd As OleDbCommand
            dbCmd = New OleDbCommand(sqlQuery, dbCon)
            ' Takes the QueryTimeout value as set, 0 if it was never assigned.
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then dbRead.Close()

            ' The match ignores case and can hit anywhere in the text. Any statement
            ' containing SELECT, in any case, goes through
            ' ExecuteReader.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "SELECT", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then 'If we have results then set the dbRead and use ExecuteReader
                ' For example, "UPDATE t SET selected = 1" contains "select" and so runs here as a
                ' reader rather than through ExecuteNonQuery.
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            Else 'No results only run the query
                ' dbRead keeps pointing at the previous, already closed reader, so Read afterwards
                ' returns that closed object, or Nothing if no SELECT has run yet.
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch aEx As Exception
            lErrorMessage = aEx.Message
            Return False
        End Try

        Return True
    End Function
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Every provider info message is logged at normal level using the gAutoLog setting.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
