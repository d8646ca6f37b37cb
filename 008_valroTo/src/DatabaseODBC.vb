''' <summary>
''' Holds the settings for a named database, the runtime state of an opened one, and a wrapper
''' around an ODBC connection to an Access file. A module routine copies a clsDBpreset's driver,
''' server, credential and timeout values onto a wrapper object that it stores in clsDatabase.dbCON.
''' clsDatabase also keeps two DataTables with record counts and a cursor index that moves without
''' touching the tables. DatabaseACCESS needs Database and the timeouts set before Open, and Open
''' before Query. Read then returns the reader left by the last query that returns rows.
''' </summary>
Friend Class clsDBpreset
    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String
    Public dbMDB As String
    Public dbDSN As String
    Public dbUID As String
    Public dbPWD As String
    Public dbDB As String
    ''' <summary>
    ''' Copied onto the wrapper's ConnectionTimeout before it opens; for DatabaseACCESS this becomes
    ''' the OdbcConnection timeout, in seconds.
    ''' </summary>
    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer

    Public dbType As String

    Public dbUseLogonIdentity As Boolean

    Public dbPersistSecurityInfo As Boolean

    Public dbTrustedConnection As Boolean
End Class

Friend Class clsDatabase
    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    ''' <summary>
    ''' Declared as Object so any driver wrapper fits; its members are reached by late binding, so a
    ''' member the wrapper lacks fails only at run time.
    ''' </summary>
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    ''' <summary>
    ''' isEOF tests the cursor against this count alone, and nothing in this class sets it.
    ''' </summary>
    Public intNumrec As Long
    Public intNumrec2 As Long
    ''' <summary>
    ''' Zero-based cursor: MoveFirst sets it to 0, and MoveTo accepts any value without a range
    ''' check.
    ''' </summary>
    Public intCurrentRecord As Long

    Public Sub MoveNext()
        intCurrentRecord += 1
    End Sub

    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    Public Sub MoveTo(ByVal intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    Public Function isEOF() As Boolean
        ' Example: with intNumrec 3, cursor 2 gives 3 > 3, so False; cursor 3 gives True. With
        ' intNumrec 0, the result is True from the start.
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseACCESS

    Private dbCon As System.Data.Odbc.OdbcConnection
    Private dbRead As System.Data.Odbc.OdbcDataReader
    Private dbTrans As System.Data.Odbc.OdbcTransaction

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lMDB As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema(Data.Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(Data.Odbc.OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As System.Data.Odbc.OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property

    WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lMDB = Value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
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

    Public Function Open() As Boolean
        Try
            lReadOpen = False
            ' Closes any earlier connection first, so that reopening with a new Database value
            ' does not leave the old file held open.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' The file path from the Database property is placed directly after dbq= in the Access
            ' ODBC driver string.
            dbCon = New System.Data.Odbc.OdbcConnection("driver={Microsoft Access Driver (*.mdb)};dbq=" & lMDB & ";")
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
        ' lOpen is only set on success, and a failed Open sets it back to False.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Closes any still-open reader before building the new command, because an ADO.NET
            ' connection accepts only one open reader at a time.
            If dbRead Is Nothing Then GoTo cmdQuery
            If dbRead.IsClosed Then GoTo cmdQuery
            dbRead.Close()
cmdQuery:
            Dim dbCmd As New System.Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout
            If lReadOpen = True Then dbRead.Close()
            ' Statements that start with optional spaces and then select or exec, in any case, run
            ' as readers; for example "  SELECT * FROM t" does, while "update t set a=1" runs
            ' through ExecuteNonQuery.
            If System.Text.RegularExpressions.Regex.IsMatch(
                sqlQuery,
                _QUERYREG
            ) Then
                dbRead = dbCmd.ExecuteReader
                lReadOpen = True
            Else
                lReadOpen = False
                dbCmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function Read() As System.Data.Odbc.OdbcDataReader
        ' After a statement that is not a query, this is the reader from an earlier query, already
        ' closed by Query, or Nothing if no query has run.
        Return dbRead
    End Function

End Class
