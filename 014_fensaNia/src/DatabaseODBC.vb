' Wraps one ODBC connection to a named data source and runs SQL text over it, keeping two separate
' reader slots so a second result set can be read while the first is still open. Callers set
' DataSource, the optional credentials and the timeouts through write-only properties, then call
' Open, which builds the connection string and replaces any earlier connection. Query and Query2
' each close their own previous reader, then either open a new reader, fetched through Read or
' Read2, or run the statement as a non-query. Open, Query and Query2 catch every exception, return
' False and leave the exception text in ErrorMessage.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseODBC
    ''' <summary>
    ''' Declared WithEvents so the InfoMessage handler below follows whichever connection object
    ''' Open most recently assigned.
    ''' </summary>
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
    ''' <summary>
    ''' Set False by Open and by a Query that runs as a non-query, and True after Query opens a
    ''' reader; lReadOpen2 does the same for Query2.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property


    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon stays Nothing until Open assigns it.
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property


    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property


    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property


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

    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property


    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
    Public Function Open() As Boolean
        Try
            lReadOpen = False
            lReadOpen2 = False
            Dim sCon As String
            ' An empty username, password or database is left out of the string, so with only
            ' DataSource set to Sales the result is DSN=Sales;.
            sCon = "DSN=" & lDataSource & ";"
            If lUsername <> "" Then sCon = sCon & ";UID=" & lUsername & ";"
            If lPassword <> "" Then sCon = sCon & ";PWD=" & lPassword & ";"
            If lDatabase <> "" Then sCon = sCon & ";DATABASE=" & lDatabase & ";"
            ' Closing first means the old connection is not left open once the field points at the
            ' new one.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(sCon)
            ' Must be set before Open runs, since the value is applied here, just before the
            ' connection opens.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            ' Only failures write ErrorMessage, so after a later success it still holds the
            ' previous failure text.
            lErrorMessage = ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try
        lOpen = True
        Open = True
    End Function

    ''' <summary>
    ''' Returns True when the statement ran; a reader it opens stays open until the next Query call
    ''' and is fetched through Read.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then dbRead.Close()
            End If
            ' If Open never succeeded, executing this command throws, and the message reaches the
            ' caller through ErrorMessage with False returned.
            Dim cmd As New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen Then dbRead.Close()
            ' Matching ignores case and is anywhere in the text, so an UPDATE containing a SELECT
            ' subquery opens a reader.
            If Regex.IsMatch(sqlQuery, "SELECT|EXEC|EXECUTE|SHOW", RegexOptions.IgnoreCase) Then
                dbRead = cmd.ExecuteReader
                lReadOpen = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Query = False
            Exit Function
        End Try
        Query = True
    End Function

    ''' <summary>
    ''' Hands out the shared reader itself, so a caller that closes or exhausts it changes what
    ''' later calls see; after a non-query it still refers to the last reader Query opened.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Read = dbRead
    End Function

    ''' <summary>
    ''' Same flow as Query but on the second reader slot; only SELECT or SHOW anywhere in the text,
    ''' in any case, opens a reader, so an EXEC statement sent here runs as a non-query.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead2 Is Nothing Then
                If Not dbRead2.IsClosed Then dbRead2.Close()
            End If
            Dim cmd As New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen2 Then dbRead2.Close()
            If Regex.IsMatch(sqlQuery, "SELECT|SHOW", RegexOptions.IgnoreCase) Then
                dbRead2 = cmd.ExecuteReader
                lReadOpen2 = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen2 = False
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Query2 = False
            Exit Function
        End Try
        Query2 = True
    End Function

    Public Function Read2() As OdbcDataReader
        Read2 = dbRead2
    End Function

    ''' <summary>
    ''' Messages reported on the connection are passed to LogMessage at the eNormal level together
    ''' with gAutoLog.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
