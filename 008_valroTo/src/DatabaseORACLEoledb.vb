' Opens an Oracle database through the OraOLEDB OLE DB provider and runs SQL text on it through a
' single reader slot. The login uses either Windows integrated security or a user id and password.
' Callers set the write-only properties, call Open, then call Query and read the result with Read.
' Failures are caught, reported as False, and their message is kept in ErrorMessage. Provider info
' messages are written to LogMessage.
Imports System.IO, System.Xml
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEoledb
	'Set up the connection objects
	Private WithEvents dbCon As OleDbConnection
	Private dbRead As OleDbDataReader
	Private dbTrans As OleDbTransaction
    'Set up the properties
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' When True, Open uses Integrated Security=SSPI, and Username and Password are ignored.
    ''' </summary>
    Private lTrusted As Boolean

    ''' <summary>
    ''' True while dbRead holds the reader from the latest Query call. Open resets it.
    ''' </summary>
    Private lReadOpen As Boolean

    WriteOnly Property TrustedConnection As Boolean
        Set(value As Boolean)
            lTrusted = value
        End Set
    End Property

    ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables As DataTable
        Get
            ' dbCon exists only after Open, so the schema properties must not be read before it.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    ReadOnly Property SchemaColumns As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property


    ReadOnly Property Connection As OleDbConnection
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
    ''' Failures do not throw. The message goes to ErrorMessage and isOpen turns False.
    ''' </summary>
    Public Function Open() As Boolean

        Try
            lReadOpen = False
            'local property for connection string
            Dim dbConstring As String

            'Now define the database connection string with variables
            dbConstring = "Connection Timeout=" & dbConnectTimeout.ToString & ";"
            dbConstring = dbConstring & "Provider=OraOLEDB.Oracle;"
            dbConstring = dbConstring & "Data Source=" & lDataSource & ";"

            If (lTrusted) Then
                dbConstring &= "Integrated Security=SSPI;"
            Else
                ' Unlike the ODBC class, User Id and Password are always written here, even when
                ' empty. String.Concat turns Nothing into an empty string.
                dbConstring = String.Concat(dbConstring, "User Id=", lUsername, ";Password=", lPassword, ";")
            End If

            ' Closes the previous connection before a new one replaces it on a repeated Open.
            If Not dbCon Is Nothing Then dbCon.Close()
            'make the connection
            dbCon = New OleDbConnection(dbConstring)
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
            ' The old reader is closed first so that the next command can run on the connection.
            If Not (dbRead Is Nothing) Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            Dim sqlCom As New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
            ' This is 0 if QueryTimeout was never set, which means no time limit for an
            ' OleDbCommand.
            sqlCom.CommandTimeout = dbQueryTimeout
            If (lReadOpen = True) Then
                dbRead.Close()
            End If

            ' Only text that starts with "SELECT", in any case and after optional whitespace, and a
            ' space or line break returns a reader. Everything else runs as a non-query, and Read
            ' then returns the closed reader from the previous call.
            If (Regex.IsMatch(sqlQuery, "^\s*SELECT\s", RegexOptions.IgnoreCase)) Then
                dbRead = sqlCom.ExecuteReader
                lReadOpen = True
            Else
                sqlCom.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            ' ErrorMessage is only overwritten on failure, never cleared, so it can hold an error
            ' from an earlier call.
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As OleDbDataReader
        ' Returns Nothing until a SELECT has run. The reader stays valid only until the next Query
        ' call.
        Return dbRead
    End Function


    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Passes each provider info message to the shared logger at the normal level.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
