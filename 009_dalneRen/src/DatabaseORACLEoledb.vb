Imports System.Text.RegularExpressions
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Friend Class DatabaseORACLEoledb
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage receives this connection's informational
    ''' messages. Each successful Open replaces the object.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' The single reader produced by the latest reading Query. lReadOpen records whether it must be
    ''' closed before the next command runs.
    ''' </summary>
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    ''' <summary>
    ''' Both timeouts are in seconds. The connect value goes into the connection string during Open,
    ''' and the query value is set on each command in Query, so a change takes effect only at the
    ''' next Open or Query.
    ''' </summary>
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
    ''' <summary>
    ''' Set only after a successful Open and cleared by Close. A failed Open leaves it unchanged.
    ''' </summary>
    Private lOpen As Boolean = False
    Private lDataSource As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    ''' <summary>
    ''' Holds the message of the last caught exception. A success does not clear it, so read it only
    ''' after a False return.
    ''' </summary>
    Private lErrorMessage As String = ""
    Private lTrusted As Boolean = False
    Private lReadOpen As Boolean = False

    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal value As Boolean)
            lTrusted = value
        End Set
    End Property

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

    ''' <summary>
    ''' Nothing until the first Open. Otherwise it exposes the live connection that Query uses.
    ''' </summary>
    Public ReadOnly Property Connection() As OleDbConnection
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
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the connection string from properties assigned beforehand. For example, DataSource
    ''' "X" with default settings gives "Provider=OraOLEDB.Oracle;Data Source=X;Connect Timeout=30;"
    ''' followed by the logon part. Any failure returns False with ErrorMessage set.
    ''' </summary>
    Public Function Open() As Boolean
        Dim lConn As String

        Try
            ' Resetting the flag stops Query from closing a reader left over from an earlier
            ' connection.
            lReadOpen = False
            lConn = "Provider=OraOLEDB.Oracle;"
            lConn = lConn & "Data Source=" & lDataSource & ";"
            lConn = lConn & "Connect Timeout=" & dbConnectTimeout & ";"

            ' OSAuthent=1 logs on with the operating-system account. The username and password are
            ' then left out of the string.
            If lTrusted Then
                lConn += "OSAuthent=1;"
            Else
                lConn += "User ID=" & lUsername & ";" & "Password=" & lPassword & ";"
            End If

            ' Any earlier connection, with its reader, is closed and disposed before a new one is
            ' created.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OleDbConnection(lConn)
            dbCon.Open()
        Catch eX As System.Exception
            lErrorMessage = eX.Message
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Sub Close()
        On Error Resume Next

        ' Resume Next lets the connection still close when no reader was created.
        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        ' Reached even when earlier steps raise errors, so isOpen always reports False afterwards.
        lOpen = False
    End Sub

    ''' <summary>
    ''' Runs one statement on the current connection. Rows from a reading statement are fetched
    ''' afterwards through Read. A failure returns False with ErrorMessage set.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dbCmd As OleDbCommand = New OleDbCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout

            ' Make sure the reader object is free

            If lReadOpen Then
                ' An open reader blocks further commands on the connection, so it is closed first.
                dbRead.Close()
            End If

            ' Only a leading insert, delete, update or alter, after optional spaces and in any
            ' case, runs as a non-query.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                ' The affected-row count is discarded, and clearing the flag means the reader
                ' already closed above is not closed again.
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                ' For example, "  Update t set a=1" matches and runs as a non-query. "select *
                ' from t", or text starting with a tab or newline, lands here and opens a reader.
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
    ''' The reader remains owned by this class and is closed by the next Query or by Close.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        ' This may be a closed reader from an earlier query, or Nothing.
        Return dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server informational messages are logged at normal level with gAutoLog.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
