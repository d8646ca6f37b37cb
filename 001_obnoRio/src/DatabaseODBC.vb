' Wraps one ODBC connection. Callers set a data source name, optional credentials, a database and
' the timeouts through write-only properties, then call Open, which builds a DSN connection
' string. Query sends one SQL statement on that connection and keeps at most one open reader,
' which Read returns. Open and Query catch every exception, return False and keep the message in
' ErrorMessage.
Imports System.Data.Odbc

''' <summary>
''' This is an internal class and should not be used from outside the FST library
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseODBC

    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction

    ''' <summary>
    ''' Seconds. They are read only inside Open and Query, so set them before those calls.
    ''' </summary>
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300

    Private lOpen As Boolean = False
    Private lDataSource As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lDatabase As String = ""
    ''' <summary>
    ''' Kept from the latest failed Open or Query. A later success does not clear it, so read it
    ''' only after a False return.
    ''' </summary>
    Private lErrorMessage As String = ""

    ''' <summary>
    ''' True while dbRead holds a reader from the latest Query that this class has not closed.
    ''' </summary>
    Private lReadOpen As Boolean = False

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

    Function Open() As Boolean

        Try

            lReadOpen = False

            ' Each optional key is added only when its value is non-empty: DataSource "Sales" and
            ' Username "u" alone give "DSN=Sales;UID=u;".
            Dim lConnect As String = "DSN=" & lDataSource & ";"
            If lUsername <> "" Then
                lConnect = lConnect & "UID=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                lConnect = lConnect & "PWD=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                lConnect = lConnect & "DATABASE=" & lDatabase & ";"
            End If
            ' Reopening closes and disposes the previous connection and reader, so objects taken
            ' earlier from Connection or Read stop working.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OdbcConnection(lConnect)
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

        Catch ex As Exception

            lErrorMessage = ex.Message
            Return False

        End Try

        lOpen = True
        Return True

    End Function

    Sub Close()

        ' Errors are skipped so every step still runs, e.g. while dbRead is still Nothing because
        ' no query has run.
        On Error Resume Next

        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False

    End Sub

    Function Query(ByVal sqlQuery As String) As Boolean


        Try

            Dim dbCmd As OdbcCommand = New OdbcCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' Text starting with optional spaces and then insert, delete, update or alter, in any
            ' case, runs without a reader. A select, a create or text led by a tab goes to
            ' ExecuteReader.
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
    ''' After a modifying query this is still the earlier, now closed, reader. Before any reading
    ''' query it is Nothing.
    ''' </summary>
    Function Read() As OdbcDataReader
        Return dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)

    End Sub
End Class
