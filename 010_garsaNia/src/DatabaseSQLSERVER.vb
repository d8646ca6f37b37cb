' Wraps a single SQL Server connection with one reader slot, following the same pattern as the
' ODBC class but using SqlClient. Write-only properties feed Open, which builds the connection
' string, times how long the connect takes and keeps that time in milliseconds for LastDuration.
' Query runs one statement: either it keeps a reader for Read, or it records the affected-row
' count and marks the call as a non-query. Open and Query catch exceptions, return False and store
' "ERROR : " followed by the message in ErrorMessage.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVER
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
    ''' Only the non-query path of Query writes this field, so after a reader query it still holds
    ''' the previous count.
    ''' </summary>
    Private lAffectedRecords As Integer

    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Open resets this to 0 first and sets it only after a successful connect, so a failed Open
    ''' leaves 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lReadOpen As Boolean

    ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    ''' <summary>
    ''' With no table name every column of every table is returned; otherwise the restriction array,
    ''' in catalog, owner, table, column order, filters on the table name alone.
    ''' </summary>
    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            End If

            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, _
                tableName, Nothing})
        End Get
    End Property

    ReadOnly Property Connection() As SqlConnection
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
        Set(ByVal Value As Boolean)
            dbUseLogonIdentity = Value
        End Set
    End Property

    WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal Value As Boolean)
            dbPersistSecurityInfo = Value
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

    ''' <summary>
    ''' Open can be called again at any time; each call closes the current connection and builds a
    ''' new one from the current property values.
    ''' </summary>
    Public Function Open() As Boolean
        Dim dtGetTime As DateTime
        Dim _connectionString As String
        Dim spInBuilt As TimeSpan
        Try
            lLastTimeDuration = 0

            ' mengambil waktu sebelum membuka koneksi
            dtGetTime = Now

            ' Server
            _connectionString = "Connection Timeout=" & dbConnectTimeout.ToString() & ";Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
            ' With timeout 30, server "srv", database "db" and no logon identity the string begins
            ' "Connection Timeout=30;Data Source=srv;Initial Catalog=db;Persist Security
            ' Info=false;" and then ends with the uid and pwd pair.
            If dbPersistSecurityInfo Then
                _connectionString &= "Persist Security Info=true;"
            Else
                _connectionString &= "Persist Security Info=false;"
            End If

            ' SSPI signs in with the Windows account of the running process, so Username and
            ' Password are ignored in this case.
            If dbUseLogonIdentity Then
                ' use logon Identity
                _connectionString &= "Integrated Security=SSPI;"

            Else
                ' use username
                _connectionString = _connectionString & "uid=" & lUsername & ";pwd=" & lPassword & ";"
            End If

            ' Closing the old connection first keeps it from staying open once the field points to
            ' the new one.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(_connectionString)
            dbCon.Open()

            ' mengambil selisih waktu
            spInBuilt = Now.Subtract(dtGetTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2 s 345 ms gives 62345.
            lLastTimeDuration = CInt(spInBuilt.TotalMilliseconds)

            lOpen = True
            Return True
        Catch ex As Exception
            ' lOpen is cleared here, but dbCon may still reference the unopened connection created
            ' above.
            lErrorMessage = "ERROR : " & ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbCom As SqlCommand

        Try

            ' Any earlier reader is closed first, because SqlClient allows only one open reader
            ' per connection unless multiple active result sets are enabled.
            If dbRead IsNot Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            dbCom = New SqlCommand(sqlQuery, dbCon)
            dbCom.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If


            ' The same case-sensitive pattern test as in the ODBC class chooses the path, and
            ' lIsNonquery records which path was taken so callers know whether Read or
            ' AffectedRecords applies.
            If Regex.IsMatch(sqlQuery, Chr(83) & Chr(69) & Chr(76) & Chr(69) & Chr(67) & Chr(84)) Then
                dbRead = dbCom.ExecuteReader()
                lReadOpen = True
                lIsNonquery = False
            Else
                ' SqlCommand returns the number of rows changed here, or -1 for statements such as
                ' DDL that change no rows.
                lAffectedRecords = dbCom.ExecuteNonQuery()
                lReadOpen = False
                lIsNonquery = True
            End If

            Return True
        Catch ex As Exception
            lErrorMessage = "ERROR : " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the reader with no check; it is Nothing until a reader query runs, and it is closed
    ''' once a later Query starts.
    ''' </summary>
    Public Function Read() As SqlDataReader
        Return dbRead

    End Function

    ''' <summary>
    ''' Server informational messages, such as PRINT output, are written to the program log at
    ''' normal level.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As System.Data.SqlClient.SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub

End Class
