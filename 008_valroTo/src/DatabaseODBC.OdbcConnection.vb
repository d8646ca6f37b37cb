' Wraps an ODBC connection that is built from a DSN and optional credentials, and runs SQL text on
' it through two independent reader slots. Callers set the write-only properties, call Open, and
' then call Query or Query2 and take the result from Read or Read2. Open and the query methods
' catch every exception, return False and keep the message in ErrorMessage. Informational messages
' raised by the driver are passed on to LogMessage.
Imports System.IO, System.Xml
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseODBC
	'Set up the connection objects
	Private WithEvents dbCon As OdbcConnection
	''' <summary>
	''' Reader from the latest SELECT run through Query. Only Query closes or replaces it.
	''' </summary>
	Private dbRead As OdbcDataReader
	''' <summary>
	''' Second reader slot, used only by Query2 and Read2, so its result is not closed by a call to
	''' Query.
	''' </summary>
	Private dbRead2 As OdbcDataReader
	Private dbTrans As OdbcTransaction
    'Set up the properties
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String

    ''' <summary>
    ''' True while dbRead belongs to the latest Query call. Open resets both flags.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables As DataTable
        Get
            ' dbCon is assigned only in Open, so this property and SchemaColumns need Open to have
            ' been called first.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    ReadOnly Property SchemaColumns As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property


    ReadOnly Property Connection As OdbcConnection
        Get 
            Return dbCon
        End Get
    End Property

    'Set datasource over tnsname since its running from 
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

    ''' <summary>
    ''' Returns False instead of throwing, and keeps the exception text in ErrorMessage. lOpen is
    ''' set only after a successful Open, and a failed Open sets it back to False.
    ''' </summary>
    Public Function Open() As Boolean

        Try
            lReadOpen = False
            'local property for connection string
            Dim dbConstring As String
            lReadOpen2 = False

            'Now define the database connection string with variables
            dbConstring = "DSN=" & lDataSource & ";"

            ' Each optional part is appended only when it is non-empty, and an unset (Nothing)
            ' string compares equal to "" in VB. For example, DataSource "Sales" with Username
            ' "app" and nothing else gives "DSN=Sales;UID=app;".
            If lUsername <> "" Then
                dbConstring = dbConstring & "UID=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                dbConstring = dbConstring & "PWD=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                dbConstring = dbConstring & "Database=" & lDatabase & ";"
            End If

            ' Any earlier connection is closed before the field is replaced, so calling Open again
            ' does not leave the old one open.
            If Not dbCon Is Nothing Then dbCon.Close()
            'make the connection
            dbCon = New OdbcConnection(dbConstring)
            ' This is 0 unless ConnectionTimeout was set before Open.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' The previous reader is closed before a new command runs on the same connection.
            If (Not (dbRead Is Nothing)) Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            Dim sqlCom As New Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            ' This is 0 when QueryTimeout was never set, which ADO.NET treats as no time limit.
            sqlCom.CommandTimeout = dbQueryTimeout
            If (lReadOpen = True) Then
                dbRead.Close()
            End If

            ' Only text that starts with "SELECT", in any case after optional whitespace, and a
            ' space gets a reader. Any other statement runs through ExecuteNonQuery, and Read then
            ' returns the closed reader from the previous query.
            If (Regex.IsMatch(sqlQuery, "^\s*SELECT ", RegexOptions.IgnoreCase)) Then
                dbRead = sqlCom.ExecuteReader
                lReadOpen = True
            Else
                ' For example, "UPDATE t SET x = 1" lands here, and the affected-row count is
                ' discarded.
                sqlCom.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch ex As Exception
            ' A successful call does not clear this, so ErrorMessage keeps the text of the last
            ' failure.
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As Data.Odbc.OdbcDataReader
        ' Returns Nothing before the first SELECT. The caller iterates it, and the next Query call
        ' closes it.
        Return dbRead
    End Function

    ''' <summary>
    ''' Same steps as Query but on dbRead2 and lReadOpen2, so the two result sets are kept apart.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            If (Not (dbRead2 Is Nothing)) Then
                If Not dbRead2.IsClosed Then
                    dbRead2.Close()
                End If
            End If
            Dim sqlCom As Data.Odbc.OdbcCommand
            sqlCom = New Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            sqlCom.CommandTimeout = dbQueryTimeout
            If (lReadOpen2 = True) Then
                dbRead2.Close()
            End If

            ' A space is required right after SELECT, so "SELECT" followed by a tab or line break
            ' goes to ExecuteNonQuery.
            If (Regex.IsMatch(sqlQuery, "^\s*SELECT ", RegexOptions.IgnoreCase)) Then
                dbRead2 = sqlCom.ExecuteReader()
                lReadOpen2 = True
            Else
                sqlCom.ExecuteNonQuery()
                lReadOpen2 = False
            End If

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read2() As Data.Odbc.OdbcDataReader
        Return dbRead2
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Passes every driver info message to the shared logger at the normal level.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
