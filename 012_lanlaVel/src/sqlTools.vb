' Two wrapper classes run SQL text through ADO.NET: one opens an Oracle database through an OLE DB
' provider, the other opens an ODBC data source by DSN. Settings go in through write-only
' properties and are only read when Open builds a connection string and replaces any previous
' connection. Query needs that open connection: text containing SELECT, INSERT, DELETE or UPDATE
' gets a data reader that the object holds and Read returns, and any other text runs as a
' non-query. Errors are caught, their text is kept in ErrorMessage, and the method returns False.
' Provider info messages on the live connection go to LogMessage.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient
Imports System
Imports System.Security.Cryptography


''' <summary>
''' Without a constructor, both timeout fields start at 0, so Open writes "Connect Timeout=0" and
''' every command gets CommandTimeout 0, which ADO.NET treats as no limit, until the setters are
''' used.
''' </summary>
<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Class DatabaseORACLEoledb

    ''' <summary>
    ''' WithEvents makes VB reattach dbCon_InfoMessage whenever Open assigns a new connection to
    ''' this field.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lTrusted As Boolean
    ''' <summary>
    ''' Tells Query whether dbRead was left open by an earlier reading statement; Open clears it
    ''' because a new connection replaces the old one.
    ''' </summary>
    Private lReadOpen As Boolean

    WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Asks the provider for table metadata on every read, so Open must have assigned dbCon first.
    ''' </summary>
    ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property
    WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property
    WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    ''' <summary>
    ''' Read only when Open builds the connection string, so a change affects the next Open, not the
    ''' current connection.
    ''' </summary>
    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied onto each command that Query creates, as a value in seconds.
    ''' </summary>
    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only after the connection opens. On failure, Nothing converts to False and the
    ''' exception text is kept in ErrorMessage; lOpen is set back to False.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False

            Dim connection_str As String
            ' For example, timeout 15, source "db1", user "u" and password "p" give
            ' "Provider=OraOLEDB.Oracle;Connect Timeout=15;Data Source=db1;User Id=u;Password=p;".
            connection_str = "Provider=OraOLEDB.Oracle;Connect Timeout=" & dbConnectTimeout.ToString & ";"
            connection_str = connection_str & "Data Source=" & lDataSource & ";"
            ' The trusted branch leaves out User Id and Password entirely, so the Username and
            ' Password values are ignored.
            If lTrusted = True Then
                connection_str &= "Integrated Security=True"
            Else
                connection_str = connection_str & "User Id=" & lUsername & ";Password=" & lPassword & ";"
            End If
            ' The old connection is closed before it is replaced, which also ends any reader still
            ' open on it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(connection_str)
            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return Nothing
        End Try
        ' Only reached when dbCon.Open succeeded; a failed Open sets lOpen back to False.
        lOpen = True

        Return True
    End Function

    ''' <summary>
    ''' Runs the statement on the connection from the last Open and returns True on success; on
    ''' failure, Nothing becomes False and ErrorMessage holds the exception text.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            'close previous reader
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()

                End If
            End If

            'open new reader
            Dim cmd As OleDbCommand
            cmd = New OleDbCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then

                dbRead.Close()
            End If
            ' The match ignores case and looks anywhere in the text. INSERT, DELETE and UPDATE get
            ' a reader that stays open until the next Query.
            If Regex.IsMatch(sqlQuery, "(?<operation>SELECT|INSERT|DELETE|UPDATE)", RegexOptions.IgnoreCase) = True Then

                ' Because the match looks for substrings, "CREATE TABLE t (selected INT)" also
                ' takes this path, while "CREATE INDEX i ON t(c)" runs through ExecuteNonQuery.
                dbRead = cmd.ExecuteReader
                lReadOpen = True
            Else

                ' The affected-row count is discarded, and dbRead still refers to the reader
                ' closed above, so Read returns that closed reader.
                cmd.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return Nothing
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the reader from the most recent reading Query, or Nothing before any. The caller
    ''' reads it in place, and the next Query closes it.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead

    End Function

    ''' <summary>
    ''' Provider warnings and notices on the current connection are logged at normal level, using
    ''' the global gAutoLog setting.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
''' <summary>
''' Holds two independent reader slots, Query/Read and Query2/Read2, on one ODBC connection, with
''' default timeouts set in the constructor.
''' </summary>
<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Class DatabaseODBC

    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbRead2 As OdbcDataReader
    Private dbTrans As OdbcTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public Sub New()

        ' Defaults are 30 seconds to connect and 300 seconds per command, unless the setters
        ' change them.
        dbConnectTimeout = 30
        dbQueryTimeout = 300
        lOpen = False
        lDataSource = ""
        lUsername = ""
        lPassword = ""
        lDatabase = ""
        lErrorMessage = ""
        lReadOpen = False
        lReadOpen2 = False
    End Sub

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)

        End Get
    End Property

    ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
    WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property
    WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property
    WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    Public Function Open() As Boolean
        Try
            lReadOpen = False

            Dim connection_string As String

            ' Both reader flags are cleared because Open discards the connection that any earlier
            ' reader belonged to.
            lReadOpen2 = False
            ' Empty settings leave their key out. For example, DSN "sales", user "u", an empty
            ' password and database "main" give "DSN=sales;Uid=u;Database=main;".
            connection_string = "DSN=" & lDataSource & ";"
            If lUsername <> "" Then
                connection_string &= "Uid=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                connection_string &= "Pwd=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                connection_string &= "Database=" & lDatabase & ";"
            End If

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(connection_string)
            ' The timeout is set on the connection object before Open, so it limits the login
            ' wait, not the commands.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return Nothing
        End Try
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            'close previous reader
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    dbRead.Close()
                End If
            End If

            'open new reader
            Dim cmd As OdbcCommand
            cmd = New OdbcCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout
            ' The block above has already closed any open dbRead, so this flag check only guards
            ' the same reader again.
            If lReadOpen = True Then
                dbRead.Close()
            End If
            ' The same case-insensitive substring test as Query2 decides between a held reader and
            ' ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "(?<operation>SELECT|INSERT|DELETE|UPDATE)", RegexOptions.IgnoreCase) = True Then

                dbRead = cmd.ExecuteReader
                lReadOpen = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return Nothing
        End Try

        Return True
    End Function
    Public Function Read() As OdbcDataReader
        Return dbRead

    End Function

    ''' <summary>
    ''' This mirrors Query but uses only dbRead2 and lReadOpen2, so a reader opened by Query is not
    ''' closed here. Whether two readers can be open on one connection at the same time depends on
    ''' the ODBC driver.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            'close previous reader
            If Not dbRead2 Is Nothing Then

                If dbRead2.IsClosed = False Then
                    dbRead2.Close()
                End If
            End If

            'open new reader
            Dim cmd As OdbcCommand
            cmd = New OdbcCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen2 = True Then
                dbRead2.Close()
            End If
            If Regex.IsMatch(sqlQuery, "(?<operation>SELECT|INSERT|DELETE|UPDATE)", RegexOptions.IgnoreCase) = True Then
                dbRead2 = cmd.ExecuteReader
                lReadOpen2 = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen2 = False

            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return Nothing
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the reader from the last reading Query2, or Nothing if Query2 has not opened one.
    ''' </summary>
    Public Function Read2() As OdbcDataReader
        Return dbRead2
    End Function
    ''' <summary>
    ''' The same logging path as the OLE DB class, fed by OdbcConnection's InfoMessage event.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
