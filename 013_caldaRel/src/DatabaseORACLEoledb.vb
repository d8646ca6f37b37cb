Imports System.Data
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one OLE DB connection to Oracle with at most one open reader at a time. Errors are caught
''' and reported through ErrorMessage instead of being thrown.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEoledb
#Region "Member Variables"
    Private WithEvents dbCon As System.Data.OleDb.OleDbConnection
    Private dbRead As System.Data.OleDb.OleDbDataReader
    Private dbTrans As System.Data.OleDb.OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lTrusted As Boolean
    Private lReadOpen As Boolean
#End Region

#Region "Connection Properties"
#Region "Get Properties"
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

    ''' <summary>
    ''' Needs a successful Open first, because dbCon is Nothing until then and this getter catches
    ''' nothing.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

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
#End Region

#Region "Set Properties"
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
#End Region
#End Region

#Region "Setup"
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Applied to every command. If never set it stays 0, and a CommandTimeout of 0 makes commands
    ''' wait without limit.
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
#End Region

#Region "Database Connection and Query"
    ''' <summary>
    ''' Builds a new connection on each call. On failure it returns False, stores the message in
    ''' ErrorMessage and sets isOpen to False.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            ' Reset the read status
            lReadOpen = False

            Dim ocn As String = "Provider=OraOLEDB.Oracle;Connect Timeout=" & dbConnectTimeout.ToString & ";"
            ocn = ocn & ";Data Source=" & lDataSource & ";"
            ' With TrustedConnection set, Windows credentials are used and Username and Password
            ' are ignored.
            If lTrusted Then
                ocn = ocn + ";Integrated Security=SSPI"
            Else
                ocn = ocn & ";User ID=" & lUsername & "; Password=" & lPassword & ";PersistSecurityInfo=True"
            End If
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(ocn)
            dbCon.Open()

            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only statements containing SELECT in any letter case anywhere, even inside a subquery or a literal,
    ''' get a reader. Everything else runs as a non-query. On error the
    ''' read flag keeps its earlier value.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try

            ' If it is  aread close and remove from the context connection 
            If dbRead IsNot Nothing Then
                ' The previous reader is closed before executing, since a connection allows only
                ' one open data reader.
                If Not dbRead.IsClosed Then
                    ' If this is another select statement close the previous DataReader
                    dbRead.Close()
                End If
            End If

            ' Get the Command for the query
            Dim dbCmd As New OleDbCommand(sqlQuery, dbCon)
            ' Set the timeout
            dbCmd.CommandTimeout = dbQueryTimeout

            ' If the last one was a data reader kill it
            If lReadOpen Then dbRead.Close()

            ' Check if we are expecting a return or othe type of command
            If Not Regex.IsMatch(sqlQuery, "SELECT", RegexOptions.IgnoreCase) Then
                ' Its NOT a select so return the count of anything affected
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                ' Execute as a reader
                dbRead = dbCmd.ExecuteReader

                ' The read source is open
                lReadOpen = True
            End If

            Return True
        Catch ex As Exception
            lErrorMessage = ex.Message()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After a non-SELECT statement this still returns the earlier reader, already closed, or
    ''' Nothing if no SELECT has run yet.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function

#Region "Connection Events"
    ''' <summary>
    ''' Server informational messages are logged at normal level, not treated as errors.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
#End Region
#End Region

End Class
