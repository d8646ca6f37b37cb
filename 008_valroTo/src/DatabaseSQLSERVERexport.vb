Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports valroTo.modCommon

''' <summary>
''' Same pattern as the ODBC class, but Query records neither duration nor affected rows.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>  _
Friend Class DatabaseSQLSERVERexport
#Region " variables "
    ''' <summary>
    ''' WithEvents lets dbCon_InfoMessage receive this connection's InfoMessage events, and each
    ''' Open replaces the object with a new connection.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Holds the reader from the last Query that did not match the non-query pattern. Read hands
    ''' out this same object, so it is usable only until the next Query or Close.
    ''' </summary>
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean
    ''' <summary>
    ''' Becomes True only at the end of a successful Open. Close sets it back to False.
    ''' </summary>
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' lReadOpen tells Query and Close whether dbRead still has to be closed. lInteractive decides
    ''' whether server info messages are logged.
    ''' </summary>
    Private lReadOpen, lInteractive As Boolean
#End Region
#Region " properties "
    Public WriteOnly Property isInteractive() As Boolean
        Set(ByVal value As Boolean)
            lInteractive = value
        End Set
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' As the Default property, instance(restrictions) returns the Indexes schema, with each array
    ''' position narrowing one column of that collection.
    ''' </summary>
    Default Public ReadOnly Property SchemaIndexes(ByVal sRestrictions() As String) As DataTable
        Get
            Return Connection.GetSchema(OleDbMetaDataCollectionNames.Indexes, sRestrictions)
        End Get
    End Property
    ''' <summary>
    ''' GetSchema throws on a closed connection, so this and SchemaColumns need a successful Open
    ''' first.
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
    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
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
    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property
    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' Copied onto every command that Query creates. Left at 0, OleDbCommand waits without a time
    ''' limit.
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
#End Region
#Region " public functions calls "
    ''' <summary>
    ''' Server, catalog and timeout are always written, even when empty or zero. On failure isOpen
    ''' is False.
    ''' </summary>
    Public Function Open() As Boolean
        Dim conString As String
        Try
            ' Reopening first closes any open reader and the old connection, so that the new
            ' connection replaces a closed one.
            If dbCon IsNot Nothing Then Close()
            lReadOpen = False
            ' Example: Server "srv1", Database "Sales", a timeout of 15 and no logon identity
            ' build "Provider=SQLNCLI.1;Data Source=srv1;Initial Catalog=Sales;Connect
            ' Timeout=15;Persist Security Info=False;User ID=u;Password=p;", with each value
            ' inserted as given.
            conString = "Provider=SQLNCLI.1;Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
            conString = conString & "Connect Timeout=" & dbConnectTimeout.ToString() & ";"
            ' With False, the provider drops the password from ConnectionString once the
            ' connection is open.
            If dbPersistSecurityInfo Then
                conString = conString & "Persist Security Info=True;"
            Else
                conString = conString & "Persist Security Info=False;"
            End If
            ' Integrated security uses the Windows logon, and Username and Password are ignored.
            If dbUseLogonIdentity Then
                conString = conString & "Integrated Security=Yes;"
                dbCon = New OleDbConnection(conString)
                dbCon.Open()
            Else
                conString = conString & "User ID=" & lUsername & ";Password=" & lPassword & ";"
                dbCon = New OleDbConnection(conString)
                dbCon.Open()
            End If
        Catch ex As Exception
            ' Because lOpen is set only after the Try block, it stays False here, and dbCon may
            ' hold the connection that failed to open.
            lErrorMessage = ex.Message
            Return False
        End Try
        lOpen = True
        Open = True
    End Function
    ''' <summary>
    ''' Returns False and sets ErrorMessage on failure. A success does not clear an earlier message.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbCmd As OleDbCommand
        Dim lStartTime As Date
        Try
            lStartTime = Now
            dbCmd = New OleDbCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout
            ' always close any open readers
            If lReadOpen Then
                ' Any reader obtained earlier through Read is closed at this point, before the new
                ' command runs.
                dbRead.Close()
            End If
            ' This list is shorter than the ODBC one. SET, ALTER, TRUNCATE and similar statements
            ' run through ExecuteReader. Matching is case-sensitive.
            If Regex.IsMatch(sqlQuery, "^[\s]*INSERT|^[\s]*UPDATE|^[\s]*CREATE|^[\s]*DROP|^[\s]*DELETE") Then 'not a data set
                ' The affected-row count is discarded.
                dbCmd.ExecuteNonQuery()
                ' dbRead still references the previous, now closed reader, so Read returns that
                ' object after a non-query.
                lReadOpen = False
            Else
                ' The reader stays open until the next Query or Close, and the caller walks its
                ' rows through Read.
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            End If
        Catch ex As Exception
            ' The error lands here when dbCon was never opened, when the command fails, or when
            ' closing the old reader fails. lReadOpen keeps whatever value it had before.
            lErrorMessage = ex.Message
            Return False
        End Try
        Query = True
    End Function
    ''' <summary>
    ''' Returns dbRead without checking lReadOpen, so callers should go by Query's result before
    ''' using it.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function
    Public Sub Close()
        If lReadOpen Then dbRead.Close()
        lReadOpen = False
        ' The connection object is closed but kept, so a later Open still finds it and closes it
        ' again before replacing it.
        If dbCon IsNot Nothing Then dbCon.Close()
        lOpen = False
    End Sub
#End Region
#Region " private functions calls "
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server messages are logged only in non-interactive mode.
        If Not lInteractive Then
            ' Passes the server's message text to LogMessage at normal level, together with
            ' gAutoLog.
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
        End If
    End Sub
#End Region
End Class
