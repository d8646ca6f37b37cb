' Connects to SQL Server through the SQLOLEDB provider and runs SQL text through one shared data
' reader. Callers set Server and Database. They either keep the Windows logon identity or turn
' UseLogonIdentity off and supply Username and Password, then call Open. Query either executes a
' statement directly or leaves its rows in the reader that Read returns, and it closes any earlier
' reader first. Open and Query return False instead of throwing and store the exception text in
' ErrorMessage.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Friend Class DatabaseSQLSERVER
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage receives the provider's informational messages
    ''' and logs them.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
    ''' <summary>
    ''' When this is True, Open writes Integrated Security=SSPI and leaves the Username and Password
    ''' values out of the string.
    ''' </summary>
    Private dbUseLogonIdentity As Boolean = True
    ''' <summary>
    ''' Chooses which Persist Security Info value Open writes. The default is False.
    ''' </summary>
    Private dbPersistSecurityInfo As Boolean = False
    Private lOpen As Boolean = False
    Private lServer As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lDatabase As String = ""
    Private lErrorMessage As String = ""
    Private lReadOpen As Boolean = False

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

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Dim lConn As String

        Try
            lReadOpen = False
            ' With Server "srv", Database "db" and the default settings, the final string is
            ' "Provider=SQLOLEDB;Data Source=srv;Initial Catalog=db;Connect Timeout=30;Persist
            ' Security Info=False;Integrated Security=SSPI;".
            lConn = "Provider=SQLOLEDB;Data Source=" & lServer & ";" & "Initial Catalog=" & lDatabase & ";"
            lConn = lConn & "Connect Timeout=" & dbConnectTimeout.ToString & ";"
            If dbPersistSecurityInfo = True Then
                lConn = lConn & "Persist Security Info=True;"
            Else
                lConn = lConn & "Persist Security Info=False;"
            End If

            If dbUseLogonIdentity = True Then
                lConn = lConn & "Integrated Security=SSPI;"
            Else
                ' User ID and Password are appended even when they are empty, so the provider
                ' receives whatever values were last set.
                lConn = lConn & "Integrated Security=False;" & "User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If

            ' Any earlier connection is closed and disposed before it is replaced.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OleDbConnection(lConn)
            dbCon.Open()

        Catch eX As System.Exception
            lErrorMessage = eX.Message
            Return False
        End Try

        ' lOpen is set only after Open succeeds, so a failed Open leaves it False.
        lOpen = True
        Return True
    End Function

    Public Sub Close()
        ' Each failing step is skipped, so a reader that was never opened does not keep the
        ' connection from closing.
        On Error Resume Next

        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim Ti As DateTime = Now
            Dim dbCmd As OleDbCommand = New OleDbCommand(sqlQuery, dbCon)
            ' The query timeout is 300 seconds unless QueryTimeout was set, and it applies to each
            ' command separately.
            dbCmd.CommandTimeout = dbQueryTimeout

            ' Make sure the reader object is free

            If lReadOpen Then
                dbRead.Close()
            End If

            ' A statement that starts with insert, delete, update or alter, in any case and after
            ' optional spaces only, runs without a reader. Every other statement, SELECT included,
            ' replaces dbRead.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                dbRead = dbCmd.ExecuteReader
                lReadOpen = True
            End If

        Catch eX As System.Exception
            lErrorMessage = eX.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The reader stays usable only until the next Query or Close.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
