' Opens and holds one SQL Server connection through the SQLOLEDB provider, using either the
' Windows logon identity or a SQL user name and password. Properties must be set before Open,
' which turns them into a connection string. Query then sends statements on that connection,
' keeping one reader for Read. Failures in Open and Query return False and leave their message in
' ErrorMessage.
Imports System.Data.OleDb

''' <summary>
''' This is an internal class and should not be used from outside the FST library
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVER

    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction

    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
    ''' <summary>
    ''' Defaults to integrated security, so Username and Password have no effect until this is set
    ''' False.
    ''' </summary>
    Private dbUseLogonIdentity As Boolean = True
    ''' <summary>
    ''' When False, the provider leaves the password out of the connection string reported after the
    ''' connection opens.
    ''' </summary>
    Private dbPersistSecurityInfo As Boolean = False

    Private lOpen As Boolean = False
    Private lServer As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lDatabase As String = ""
    Private lErrorMessage As String = ""
    ''' <summary>
    ''' Tracks whether dbRead still holds an unclosed reader from the latest Query.
    ''' </summary>
    Private lReadOpen As Boolean = False

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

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

    WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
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

    WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property

    WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal value As Boolean)
            dbPersistSecurityInfo = value
        End Set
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

    Function Open() As Boolean

        Try

            lReadOpen = False

            ' With Server "srv1", Database "db" and all defaults, the final string is
            ' "Provider=SQLOLEDB;Data Source=srv1;Initial Catalog=db;Connect Timeout=30;Persist
            ' Security Info=False;Integrated Security=SSPI;".
            Dim lConnect As String = "Provider=SQLOLEDB;" & _
                "Data Source=" & lServer & ";" & _
                "Initial Catalog=" & lDatabase & ";"

            lConnect = lConnect & "Connect Timeout=" & dbConnectTimeout.ToString() & ";"

            If dbPersistSecurityInfo Then
                lConnect = lConnect & "Persist Security Info=True;"

            Else
                lConnect = lConnect & "Persist Security Info=False;"
            End If

            If dbUseLogonIdentity Then
                lConnect = lConnect & "Integrated Security=SSPI;"
            Else
                ' Credentials are written only on this branch, both even when empty. With SSPI
                ' they are left out entirely.
                lConnect = lConnect & "Integrated Security=False;" & "User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If


            ' Closes and disposes any earlier connection and its reader before a new one is built.
            If dbCon IsNot Nothing Then Close()

            dbCon = New OleDbConnection(lConnect)
            dbCon.Open()

        Catch ex As Exception

            lErrorMessage = ex.Message
            Return False

        End Try

        lOpen = True
        Return True

    End Function

    Sub Close()

        ' Errors are skipped so the connection still closes when no reader exists yet.
        On Error Resume Next

        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False

    End Sub

    Function Query(ByVal sqlQuery As String) As Boolean

        Try

            Dim dTime As Date = Now

            Dim dbCmd As OleDbCommand = New OleDbCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout


            'Closing down the reader if it is open
            If lReadOpen Then
                dbRead.Close()
            End If

            ' Text beginning with optional spaces and then insert, delete, update or alter, in any
            ' case, runs through ExecuteNonQuery. A select, a create, an exec or tab-led text
            ' returns a reader.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                dbCmd.ExecuteNonQuery()
                dbCmd.Dispose()
                lReadOpen = False
            Else
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            End If

        Catch ex As Exception

            lErrorMessage = ex.Message
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Nothing before any reading query. After a modifying query it returns the earlier, already
    ''' closed, reader.
    ''' </summary>
    Function Read() As OleDbDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Forwards each informational message from the connection to the shared log at normal level.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)

    End Sub
End Class
