' Wraps an ODBC connection named by a DSN and runs SQL text through one shared data reader.
' Callers set DataSource and any of Username, Password and Database, then call Open, which builds
' the connection string and replaces any earlier connection. Query either executes a statement
' directly or leaves its rows in the reader that Read returns, and it closes the previous reader
' first. Open and Query return False rather than throwing, and they keep the exception text in
' ErrorMessage.
Imports System.Text.RegularExpressions
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Friend Class DatabaseODBC
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage receives the driver's informational messages.
    ''' Each Open replaces the object.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
    Private lOpen As Boolean = False
    Private lDataSource As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lDatabase As String = ""
    Private lErrorMessage As String = ""
    ''' <summary>
    ''' True while dbRead holds a reader from Query, so the next Query knows to close it first.
    ''' </summary>
    Private lReadOpen As Boolean = False

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Needs a prior Open, because before it dbCon is Nothing and reading this property raises an
    ''' exception.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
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
            ' With DataSource "Sales", Username "u" and the other fields empty, the string becomes
            ' "DSN=Sales;UID=u;". An empty field adds no key.
            lConn = "DSN=" & lDataSource & ";"

            If lUsername <> "" Then
                lConn = lConn & "UID=" & lUsername & ";"
            End If

            If lPassword <> "" Then
                lConn = lConn & "PWD=" & lPassword & ";"
            End If

            If lDatabase <> "" Then
                lConn = lConn & "DATABASE=" & lDatabase & ";"
            End If

            ' Close disposes the old connection and resets both flags before the new one is built.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OdbcConnection(lConn)
            dbCon.ConnectionTimeout = dbConnectTimeout

            dbCon.Open()

        Catch eX As System.Exception
            lErrorMessage = eX.Message
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Sub Close()
        ' Errors are skipped line by line, so a reader or connection that is Nothing does not stop
        ' the remaining steps.
        On Error Resume Next

        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lReadOpen = False
        lOpen = False
    End Sub

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dbCmd As OdbcCommand = New OdbcCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout

            ' Make sure the reader object is free

            If lReadOpen Then
                dbRead.Close()
            End If

            ' The pattern allows only spaces before the keyword and matches it as a
            ' case-insensitive prefix. "  Update t ..." runs without a reader, while SELECT, or
            ' any statement that starts with a tab or newline, opens a reader.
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
    ''' Returns the reader left by the last reading Query. The next Query or Close closes it, so
    ''' callers must read the rows before then.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
