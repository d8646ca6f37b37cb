' Wraps one ODBC connection with two independent reader slots, so two result sets can be held side
' by side. Callers set the DSN, credentials, database and timeouts through write-only properties,
' then call Open, which builds a new connection from them. Query/Read and Query2/Read2 then run
' statements on that shared connection, and each pair owns its own reader and open flag. Open,
' Query and Query2 never throw: they return False and leave the exception text in ErrorMessage,
' which keeps the last error until another failure overwrites it.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseODBC
    ''' <summary>
    ''' WithEvents keeps the InfoMessage handler attached even when Open assigns a new connection
    ''' object to this field.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbRead2 As OdbcDataReader

    Private dbTrans As OdbcTransaction

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Only Open sets this flag, so it reports the outcome of the last Open rather than whether the
    ''' connection is still alive.
    ''' </summary>
    Private lOpen As Boolean

    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String

    Private lErrorMessage As String
    ''' <summary>
    ''' Each flag is True only while its slot holds a reader from a matching Query or Query2 call,
    ''' and it tells that method to close the reader before running the next statement.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean
    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Both schema properties need Open to have created dbCon first; before that the field is
    ''' Nothing and the getter raises NullReferenceException.
    ''' </summary>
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

    ''' <summary>
    ''' Builds the connection string from whichever of username, password and database are
    ''' non-empty, then connects. Returns False on failure and sets isOpen to False.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim _connectionString As String

            ' Both flags are cleared because a new connection replaces the old one, and any
            ' readers already held belong to the old connection.
            lReadOpen = False

            lReadOpen2 = False

            ' Data Source
            _connectionString = "DSN=" & lDataSource & ";"

            ' Username
            If lUsername <> "" Then
                ' use username
                _connectionString &= ";UID=" & lUsername & ";"

            End If

            ' Each part carries a separator on both sides, so DSN "A" with user "u" gives
            ' "DSN=A;;UID=u;"; an empty value leaves its key out entirely.
            If lPassword <> "" Then
                _connectionString &= ";PWD=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                _connectionString &= ";DATABASE=" & lDatabase & ";"
            End If

            ' Any previous connection is closed before the field is overwritten; otherwise it
            ' would stay open with no reference left to close it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(_connectionString)
            ' Setting Connection Timeout, Default is 15 second(s)
            dbCon.ConnectionTimeout = dbConnectTimeout

            ' A ConnectionTimeout that was never set leaves the field at 0, which ADO.NET treats
            ' as waiting with no limit.
            dbCon.Open()

            lOpen = True
            Return True

        Catch ex As Exception
            ' On failure dbCon may still hold the new, unopened connection, so later calls through
            ' it fail until Open succeeds.
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbCom As OdbcCommand

        Try

            If dbRead IsNot Nothing Then
                If Not dbRead.IsClosed Then
                    ' to make compatible with SqlDataReader, close dbread if not closed
                    dbRead.Close()
                End If
            End If

            dbCom = New OdbcCommand(sqlQuery, dbCon)
            dbCom.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If


            ' The statement text is matched case-sensitively, anywhere in it, against a fixed
            ' pattern built from character codes; a match keeps a reader in dbRead, and anything
            ' else runs as a non-query whose affected-row count is discarded.
            If Regex.IsMatch(sqlQuery, Chr(83) & Chr(69) & Chr(76) & Chr(69) & Chr(67) & Chr(84)) Then
                dbRead = dbCom.ExecuteReader()
                lReadOpen = True
            Else
                dbCom.ExecuteNonQuery()
                lReadOpen = False
            End If

            Return True

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the slot as it is, with no check: Nothing before any reader query, and a closed
    ''' reader once a later Query has run.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead

    End Function

    ''' <summary>
    ''' Works like Query but uses only dbRead2 and lReadOpen2, so it neither closes nor replaces the
    ''' reader that Query left in dbRead.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Dim dbCom As OdbcCommand

        Try

            If dbRead2 IsNot Nothing Then
                If Not dbRead2.IsClosed Then
                    ' to make compatible with SqlDataReader, close dbread if not closed
                    dbRead2.Close()
                End If
            End If

            dbCom = New OdbcCommand(sqlQuery, dbCon)
            dbCom.CommandTimeout = dbQueryTimeout

            If lReadOpen2 Then
                dbRead2.Close()
            End If


            If Regex.IsMatch(sqlQuery, Chr(83) & Chr(69) & Chr(76) & Chr(69) & Chr(67) & Chr(84)) Then
                dbRead2 = dbCom.ExecuteReader()
                lReadOpen2 = True
            Else
                dbCom.ExecuteNonQuery()
                lReadOpen2 = False
            End If

            Return True

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Like Read, returns dbRead2 unchecked; it changes only when Query2 runs.
    ''' </summary>
    Public Function Read2() As OdbcDataReader
        Return dbRead2

    End Function

    ''' <summary>
    ''' Informational messages from the driver are passed to the program log at normal level rather
    ''' than raised as errors.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub

End Class
