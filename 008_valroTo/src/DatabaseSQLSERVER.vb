' Wraps one SQL Server connection, the reader from its latest query, and figures from the last
' call. Open builds a connection string from the set properties, records in LastDuration how long
' the open took, and replaces any earlier connection. Query sends one statement. For SELECT or
' WITH text it keeps a reader that Read returns. For other statements it records the row count and
' sets isNonQuery. Errors in Open and Query become a False result plus ErrorMessage text, and info
' messages the server raises on the connection are passed to LogMessage.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseSQLSERVER

    ''' <summary>
    ''' WithEvents moves the InfoMessage handler onto each new SqlConnection that Open assigns here.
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
    ''' Changed only by non-query statements, so after a SELECT it still holds the count from an
    ''' earlier statement.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lReadOpen As Boolean


    Public ReadOnly Property LastDuration As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property


    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection As SqlConnection
        Get
            Return dbCon
        End Get
    End Property


    Public WriteOnly Property Server As String
        Set(value As String)
            lServer = value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property

    Public WriteOnly Property Database As String
        Set(value As String)
            lDatabase = value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property

    Public WriteOnly Property UseLogonIdentity As Boolean
        Set(value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property

    Public WriteOnly Property PersisSecurityInfo As Boolean
        Set(value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property


    Public Function Open() As Boolean
        Try

            ' Reset before anything can fail, so a failed Open leaves LastDuration at 0.
            lLastTimeDuration = 0
            Dim dtStart As Date = Now
            ' Values are inserted verbatim. With ConnectionTimeout 15, Server "sqlhost", Database
            ' "Sales" and persist off, the string starts "Connect Timeout=15;Data
            ' Source=sqlhost;Initial Catalog=Sales;Persist Security Info=false;".
            Dim dbConStr As String = "Connect Timeout=" & dbConnectTimeout.ToString & _
              ";Data Source=" & lServer & _
              ";Initial Catalog=" & lDatabase & _
              ";"
            If dbPersistSecurityInfo Then
                dbConStr &= "Persist Security Info=true;"
            Else
                dbConStr &= "Persist Security Info=false;"
            End If
            ' With logon identity, the Windows account running the process authenticates, and
            ' Username and Password are not written into the string.
            If dbUseLogonIdentity Then
                dbConStr &= "Integrated Security=true" 'Kalau memakai security, user harus mempunyai Logon Identity di Local User and Group ke database server sql!
            Else
                dbConStr &= "User ID=" & lUsername & ";" & _
                "Password=" & lPassword & ";"
            End If

            ' Closing the earlier connection before replacing it keeps repeated Open calls from
            ' leaving connections open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(dbConStr)

            dbCon.Open()
            ' The timing covers building the string and the network open, measured with the
            ' wall-clock Now.
            Dim durationTime As TimeSpan = Now.Subtract(dtStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(durationTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Database.Open Exception " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dbCmd As SqlCommand
            ' SqlConnection allows one open reader unless multiple active result sets are enabled,
            ' so any pending reader is closed before the new command.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            dbCmd = New SqlCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout 'DEFAULT waktu timeout database adalah 30 detik
            If lReadOpen Then dbRead.Close()
            ' The match ignores case and looks only at the first keyword. Only text starting with
            ' SELECT or WITH gets a reader; everything else runs as a non-query and returns no rows.
            If Regex.IsMatch(sqlQuery, "^\s*(SELECT|WITH)\b", RegexOptions.IgnoreCase) Then
                dbRead = dbCmd.ExecuteReader
                lReadOpen = True
                lIsNonquery = False
            Else
                ' ExecuteNonQuery returns the rows changed by INSERT, UPDATE or DELETE, and -1 for
                ' other statements.
                lAffectedRecords = dbCmd.ExecuteNonQuery()
                lReadOpen = False
                lIsNonquery = True
            End If
        Catch ex As Exception
            lErrorMessage = "Database.Query : " & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the reader left by the latest SELECT or WITH query. After a later non-query it is
    ''' closed but still referenced.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Server messages such as PRINT output and low-severity notices arrive here and are forwarded
    ''' as text to LogMessage.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
