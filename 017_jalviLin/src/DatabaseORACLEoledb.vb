''' <summary>
''' Wraps one OLE DB connection through the Oracle provider with a single result channel. Callers
''' set the data source, either the TrustedConnection flag or a username and password, and the
''' timeouts, then call Open to build the connection string and open a new connection. Query runs a
''' statement on that connection: a statement matching a pattern held in resources yields a reader
''' that is fetched with Read, and any other statement runs without a reader. Open and Query catch
''' exceptions, return False and expose the text through ErrorMessage. Informational messages from
''' the provider are written to the log.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEoledb

#Region "Member Vars"
    Private WithEvents dbCon As OleDb.OleDbConnection
    Private dbRead As OleDb.OleDbDataReader

    Private dbTrans As OleDb.OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' When True, Open uses integrated security and ignores lUsername and lPassword.
    ''' </summary>
    Private lTrusted As Boolean
    Private lReadOpen As Boolean
#End Region

#Region "Interface: Public Methods & Properties"
    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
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

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            Me.dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            Me.dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Try
            ' The old reader belongs to the connection that is closed below, so its flag is reset.
            lReadOpen = False
            Dim sConnect As String

            ' The connect timeout is placed in the connection string here instead of on the
            ' connection object; a value of 30 gives "Connection Timeout=30;".
            sConnect = "Connection Timeout=" & dbConnectTimeout.ToString & ";"
            sConnect = sConnect & "Data Source=" & lDataSource & ";"

            ' Integrated security sends no user ID or password to the provider.
            If lTrusted = True Then
                sConnect &= "Provider=OraOLEDB.Oracle;Integrated Security=SSPI"
            Else
                sConnect = sConnect & "Provider=OraOLEDB.Oracle;User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If
            ' Closes the previous connection so repeated calls to Open do not leave it open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDb.OleDbConnection(sConnect)
            dbCon.Open()

        Catch e As Exception
            lErrorMessage = e.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Any reader still open from the previous call is closed before a new command runs on
            ' the same connection.
            If dbRead IsNot Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()
                End If
            End If


            Dim dbQuery As New OleDb.OleDbCommand(sqlQuery, dbCon)
            dbQuery.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            'If insert, update,... 
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, My.Resources.Core_Traffic7) = False Then
                ' Statements that do not match the resource pattern run without a reader, and the
                ' flag is cleared.
                dbQuery.ExecuteNonQuery()
                lReadOpen = False
            Else
                ' The reader stays open until the next Query and is returned by Read.
                dbRead = dbQuery.ExecuteReader
                lReadOpen = True
            End If

        Catch e As Exception
            ' On failure lReadOpen keeps its previous value.
            lErrorMessage = e.Message
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Returns the reader from the latest row-returning Query, which may be closed or Nothing.
    ''' </summary>
    Function Read() As OleDb.OleDbDataReader
        Return dbRead
    End Function

#End Region

#Region "Interface: Private Methods & Propertied"
    ''' <summary>
    ''' Logs each provider message at normal level.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        modCommon.LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

#End Region

End Class
