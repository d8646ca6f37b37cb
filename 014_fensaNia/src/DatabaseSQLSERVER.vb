' Wraps one SQL Server connection through SqlClient and runs SQL text over it with a single reader
' slot. Callers set server, database, credentials or logon identity, and the timeouts through
' write-only properties, then call Open, which builds a quoted connection string, replaces any
' earlier connection and records how long opening took. Query closes the previous reader, then
' either opens a new one for Read or runs a non-query, records its row count in AffectedRecords
' and sets isNonQuery. Open and Query catch every exception, return False and put a prefixed
' message in ErrorMessage.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVER
    ''' <summary>
    ''' WithEvents lets the InfoMessage handler below move to each new connection that Open assigns.
    ''' </summary>
    Private WithEvents dbCon As SqlConnection
    Private dbTrans As SqlTransaction
    Private dbRead As SqlDataReader
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Written only by a non-query, so a later reader query leaves the previous count in place.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, or 0 when that Open failed before the time was
    ''' measured.
    ''' </summary>
    Private lLastTimeDuration As Integer

    Private lReadOpen As Boolean

    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns columns of every table; otherwise the table name goes into the third
    ''' restriction slot, and catalog, owner and column stay unrestricted as Nothing.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                SchemaColumns = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As SqlConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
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

    ''' <summary>
    ''' When True, Open sends Trusted_Connection=yes and leaves Username and Password out of the
    ''' connection string.
    ''' </summary>
    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal Value As Boolean)
            dbUseLogonIdentity = Value
        End Set
    End Property

    ''' <summary>
    ''' Becomes Persist Security Info in the connection string; with False, SqlClient drops the
    ''' password from the connection's ConnectionString once it is open.
    ''' </summary>
    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal Value As Boolean)
            dbPersistSecurityInfo = Value
        End Set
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
    ''' <summary>
    ''' The measured time covers building the string, closing any old connection and opening the new
    ''' one.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lLastTimeDuration = 0'0 means not checked
            Dim started As Date
            If 1 Then
                started = Now
                Dim sCon As String
                ' Each value goes through QuoteValue so a semicolon inside it stays part of the
                ' value, and Server db1;x gives Data Source="db1;x". With ConnectionTimeout never
                ' set, the string carries Connect Timeout=0, which SqlClient treats as waiting
                ' without limit.
                sCon = "Connect Timeout=" & dbConnectTimeout.ToString & ";Data Source=" & QuoteValue(lServer) & ";Initial Catalog=" & QuoteValue(lDatabase) & ";"
                If dbPersistSecurityInfo Then
                    sCon = sCon & "Persist Security Info=True;"
                Else
                    sCon = sCon & "Persist Security Info=False;"
                End If
                If dbUseLogonIdentity Then
                    sCon = sCon & "Trusted_Connection=yes;"
                Else
                    sCon = sCon & "User ID=" & QuoteValue(lUsername) & ";Password=" & QuoteValue(lPassword) & ";"
                End If
                ' Closing first means the old connection is not left open once the field points at
                ' the new one.
                If Not dbCon Is Nothing Then dbCon.Close()
                dbCon = New SqlConnection(sCon)
                dbCon.Open()
                Dim ended As Date
                ended = Now
                Dim ts As TimeSpan = ended.Subtract(started)
                ' Elapsed time in whole milliseconds, hours included; 2.5 s gives 2500.
                lLastTimeDuration = CInt(ts.TotalMilliseconds)
            End If
        Catch ex As Exception
            ' lLastTimeDuration keeps the 0 set above, so LastDuration reads 0 after a failed
            ' Open.
            lErrorMessage = "Error opening: " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try
        lOpen = True
        Open = True
    End Function

    ''' <summary>
    ''' Returns True when the statement ran; ErrorMessage is written only on failure and keeps its
    ''' old text after a success.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            Dim cmd As New SqlCommand(sqlQuery, dbCon)
            ' With QueryTimeout never set the field is 0, which SqlCommand treats as no time
            ' limit.
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen Then dbRead.Close()
            ' Case-insensitive: a statement starting with "select", "exec", "EXECUTE", "show" or
            ' "with" in any case opens a reader.
            If Regex.IsMatch(sqlQuery, "^\s*(SELECT|exec|EXECUTE|SHOW|WITH)\b", RegexOptions.IgnoreCase) Then
                ' The match is anchored to the start and needs a word boundary, so an UPDATE
                ' holding a SELECT subquery takes the non-query branch, and a first word such as
                ' SELECTION does not match.
                dbRead = cmd.ExecuteReader
                lIsNonquery = False
                lReadOpen = True
            Else
                ' The affected-row count is kept, and Read returns Nothing.
                lAffectedRecords = cmd.ExecuteNonQuery()
                ' ExecuteNonQuery returns -1 for statements that report no row count, such as
                ' CREATE TABLE, so AffectedRecords can read -1.
                lIsNonquery = True
                dbRead = Nothing
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = "Error querying: " & ex.Message
            Query = False
            Exit Function
        End Try
        Query = True
    End Function

    ''' <summary>
    ''' Returns Nothing before any Query and after a non-query, so callers check for Nothing before
    ''' reading rows.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Read = dbRead
    End Function

    ''' <summary>
    ''' Wraps the value in double quotes and doubles any quote inside it, so ab"c becomes "ab""c"
    ''' and Nothing becomes an empty pair of quotes.
    ''' </summary>
    Private Function QuoteValue(ByVal value As String) As String
        If value Is Nothing Then value = ""
        Return """" & value.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Messages reported on the connection are passed to LogMessage at the eNormal level together
    ''' with gAutoLog.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub



End Class
