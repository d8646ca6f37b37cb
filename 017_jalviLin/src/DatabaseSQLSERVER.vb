' Wraps a SQL Server connection with the same Open, Query and Read sequence as the MySQL wrapper.
' Properties supply the server, database, credentials, timeouts and whether to log on with the
' current Windows account. Open builds the connection string, opens a new SqlConnection and
' records in LastDuration how long that took. A non-reading Query stores its affected row count in
' AffectedRecords and sets isNonQuery. Errors are caught and reported through ErrorMessage and a
' False return, and informational messages the server sends on the connection are passed to the
' program's log.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

<ComVisibleAttribute(False)> _
Friend Class DatabaseSQLSERVER
    ''' <summary>
    ''' WithEvents makes dbCon_InfoMessage follow whatever connection Open assigns, so a reopened
    ''' connection keeps forwarding server messages.
    ''' </summary>
    Dim WithEvents dbCon As SqlConnection
    Dim dbTrans As SqlTransaction
    Dim dbRead As SqlDataReader
    Dim dbDataset As DataSet
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    ''' <summary>
    ''' When True, Open uses integrated security and does not put Username or Password into the
    ''' string.
    ''' </summary>
    Dim dbUseLogonIdentity As Boolean
    Dim dbPersistSecurityInfo As Boolean

    'LOCAL VARIABLE yang sangat penting //jangan aneh-aneh
    Dim lOpen As Boolean
    Dim lServer As String
    Dim lUsername As String
    Dim lPassword As String
    Dim lDatabase As String
    Dim lErrorMessage As String
    ''' <summary>
    ''' Holds the result of the last ExecuteNonQuery, which is -1 for statements that report no row
    ''' count. A reading Query leaves the previous value in place.
    ''' </summary>
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds the last Open took. It is reset to 0 at the start of each Open, so a failed
    ''' Open reports 0.
    ''' </summary>
    Dim lLastTimeDuration As Integer
    Dim lReadOpen As Boolean

    ReadOnly Property LastDuration As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    ReadOnly Property isNonQuery As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables As DataTable
        Get
            ' Like the other schema properties, this needs a prior Open, because dbCon is Nothing
            ' until then.
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                ' The restrictions are catalog, schema, table and column. Only the table name is
                ' given, so same-named tables in different schemas all add rows.
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ReadOnly Property Connection As SqlConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Server As String
        Set(value As String)
            lServer = value
        End Set
    End Property

    WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property

    WriteOnly Property Database As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property

    ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property UseLogonIdentity As Boolean
        Set(value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property

    WriteOnly Property PersisSecurityInfo As Boolean
        Set(value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property

    WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        Dim tStart As Date
        Dim tStr As String()
        Dim tConnectString As String
        Dim dt As TimeSpan

        Try
            lLastTimeDuration = 0

            'Start a database connection
            tStart = Now
            ' For example, timeout 15, server srv and database db give "Connection Timeout=15;Data
            ' Source=srv;Initial Catalog=db;", followed by the security and logon pairs. Values
            ' are concatenated verbatim, and the query timeout is not in the string because Query
            ' applies it to each command.
            tStr = {"Connection Timeout=", dbConnectTimeout.ToString, ";Data Source=", lServer,
                    ";Initial Catalog=", lDatabase, ";"}
            tConnectString = String.Concat(tStr)

            If dbPersistSecurityInfo Then
                tConnectString &= "Persist Security Info=True;"
            Else
                tConnectString &= "Persist Security Info=False;"
            End If

            If dbUseLogonIdentity Then
                'Logon with windows integrated security (current user account)
                tConnectString &= "Integrated Security=SSPI"
            Else
                'Logon with username and password property
                tStr = {tConnectString, "User Id=", lUsername, ";Password=", lPassword, ";"}
                tConnectString = String.Concat(tStr)
            End If

            'Create connection object
            If Not dbCon Is Nothing Then dbCon.Close()
            ' This replaces the connection closed just above, and WithEvents moves the InfoMessage
            ' handler to the new object.
            dbCon = New SqlConnection(tConnectString)

            'Open the database and record time duration
            dbCon.Open()
            ' Timed with wall-clock Now, from before the connection string is built until Open
            ' returns.
            dt = Now.Subtract(tStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(dt.TotalMilliseconds)

        Catch ex As Exception
            ' Success never clears the message, so it stays until the next failure.
            lErrorMessage = "Connect: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(sqlQuery As String) As Boolean
        Dim cmd As SqlCommand

        Try
            ' A connection without multiple active result sets allows only one open reader, so the
            ' previous Query's reader is closed first.
            If IsNothing(dbRead) = False Then
                If Not dbRead.IsClosed = True Then dbRead.Close()
            End If

            'CREATE A NEW COMMAND OBJECT
            cmd = New SqlCommand(sqlQuery, dbCon)

            'SET DEFAULT COMMAND TIMEOUT
            cmd.CommandTimeout = dbQueryTimeout

            'CHECK IF THIS IS A NON QUERY OR IS A SELECT QUERY
            If lReadOpen = True Then
                'close prev enabled reader
                dbRead.Close()
            End If

            'BOOLEAN MATCH
            If Regex.IsMatch(sqlQuery, "^\s*(select|with)\b", RegexOptions.IgnoreCase) = False Then
                'NON QUERY
                lAffectedRecords = cmd.ExecuteNonQuery()
                ' Marks that no reader is open, so the next Query does not close one again.
                lReadOpen = False
                lIsNonquery = True
            Else
                'QUERY
                dbRead = cmd.ExecuteReader()
                ' Only text that starts, after optional whitespace, with SELECT or WITH as a whole
                ' word reaches this branch. So "  with t as (...) select ..." opens a reader,
                ' while "insert into x select ..." or "selected" runs as a non-query.
                lReadOpen = True
                ' isNonQuery tells callers whether to read AffectedRecords or call Read for this
                ' statement.
                lIsNonquery = False
            End If

        Catch ex As Exception
            ' On failure, lIsNonquery and lAffectedRecords keep their values from the last
            ' successful Query.
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try


        Return True
    End Function

    Public Function Read() As SqlDataReader
        ' Returns the reader from the most recent reading Query. After a non-query this is that
        ' older reader, already closed.
        Return dbRead
    End Function

    'INFO MESSAGE, SHOWING IN LOG
    Private Sub dbCon_InfoMessage(sender As Object, e As SqlInfoMessageEventArgs) _
        Handles dbCon.InfoMessage

        ' SqlClient raises this event for informational server output such as PRINT text, and each
        ' message is written to the log as a normal entry.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
