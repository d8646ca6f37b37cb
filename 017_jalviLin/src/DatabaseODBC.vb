' Wraps one ODBC connection with two independent result channels. Callers set the server,
' credentials, database and timeouts through write-only properties, then call Open, which builds
' the connection string and opens a new connection. Query and Query2 each run a statement on that
' shared connection: a statement matching a pattern held in resources is run as a reader kept for
' Read or Read2, and any other statement is run without a reader. Open, Query and Query2 catch
' exceptions, return False and leave the text in ErrorMessage. Informational messages from the
' driver are written to the log.
Imports System.Text.RegularExpressions
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseODBC

#Region "Member Vars"
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage receives its InfoMessage events; each Open replaces
    ''' this object.
    ''' </summary>
    Private WithEvents dbCon As Odbc.OdbcConnection

    Private dbRead As Odbc.OdbcDataReader
    Private dbRead2 As Odbc.OdbcDataReader
    
    Private dbTrans As Odbc.OdbcTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    ''' <summary>
    ''' Set only by Open, so it stays True even if the connection is later lost.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' True while dbRead holds the reader from the last successful row-returning Query; lReadOpen2
    ''' plays the same role for dbRead2.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean
#End Region

#Region "Interface: Public Methods & Properties"
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Needs a prior Open, since dbCon is Nothing until then.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As Odbc.OdbcConnection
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

    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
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
            ' Readers from an earlier connection are dropped here because that connection is
            ' closed below.
            lReadOpen = False
            lReadOpen2 = False


            Dim sConnect As String


            sConnect = "Driver={MySQL ODBC 5.1 Driver};Server=" & lDataSource & ";"

            ' Uid, Pwd and Database are added only when set, so a server of "db1" with only a
            ' username "u" gives "Driver={...};Server=db1;Uid=u;".
            If lUsername <> "" Then
                sConnect = sConnect & "Uid=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                sConnect = sConnect & "Pwd=" & lPassword & ";"

            End If

            If lDatabase <> "" Then
                sConnect = sConnect & "Database=" & lDatabase & ";"
            End If

            ' Closes the previous connection so repeated calls to Open do not leave it open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Odbc.OdbcConnection(sConnect)
            ' Has to be set before Open, because it only governs the attempt to connect.
            dbCon.ConnectionTimeout = dbConnectTimeout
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

            Dim dbQuery As New Odbc.OdbcCommand(sqlQuery, dbCon)
            dbQuery.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            'If insert, update,... 
            If Regex.IsMatch(sqlQuery, My.Resources.Core_Traffic7) = False Then
                ' Statements that do not match the resource pattern run without a reader, and the
                ' flag is cleared so the next call does not close dbRead again.
                dbQuery.ExecuteNonQuery()
                lReadOpen = False
            Else
                ' The reader stays open after this method returns; the caller fetches it with Read
                ' and steps through the rows.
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
    ''' Returns the reader from the latest row-returning Query; after a non-query call it is the
    ''' earlier, already closed reader or Nothing.
    ''' </summary>
    Public Function Read() As Odbc.OdbcDataReader
        Return dbRead
    End Function


#Region "Second data chanel"
    ''' <summary>
    ''' Follows the same steps as Query but uses its own reader, flag and resource pattern, so it
    ''' never closes the reader held for Read. It shares dbCon, the query timeout and lErrorMessage.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            If dbRead2 IsNot Nothing Then
                If dbRead2.IsClosed = False Then
                    dbRead2.Close()
                End If
            End If

            Dim dbQuery As New Odbc.OdbcCommand(sqlQuery, dbCon)
            dbQuery.CommandTimeout = dbQueryTimeout

            If lReadOpen2 = True Then
                dbRead2.Close()
            End If

            'If insert, update,... 
            If Regex.IsMatch(sqlQuery, My.Resources.Core_Traffic6) = False Then
                dbQuery.ExecuteNonQuery()
                lReadOpen2 = False
            Else
                dbRead2 = dbQuery.ExecuteReader
                lReadOpen2 = True
            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True
    End Function
    Public Function Read2() As Odbc.OdbcDataReader
        Return dbRead2
    End Function
#End Region
#End Region

#Region "Interface: Private Methods & Propertied"
    ''' <summary>
    ''' Logs each driver message at normal level.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
#End Region

End Class
