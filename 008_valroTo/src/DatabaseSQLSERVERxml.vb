Imports System.Data.OleDb
Imports System.Text.RegularExpressions
''' <summary>
''' One connection shared by a single reader (Query/Read) and an indexed set of readers
''' (QueryIndex/ReadIndex). Failures are reported by the return value and ErrorMessage, not by
''' exceptions.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVERxml
    'declare new object that will handle the connection to SQL Server with this DLL
    Dim dbCon As OleDbConnection
    'declare a datareader
    Dim dbRead As OleDbDataReader
    'declare arrays of datareader
    Dim dbReadIndex() As OleDbDataReader
    'declare transaction
    Dim dbTrans As OleDbTransaction
    'property to set the Connection Timeout
    Dim dbConnectTimeout As Integer
    'property to set the Query Timeout
    Dim dbQueryTimeout As Integer
    'property to use the current logon identity
    Dim dbUseLogonIdentity As Boolean
    'property persist connection
    Dim dbPersistSecurityInfo As Boolean
    'flag is the connection is open
    Dim lOpen As Boolean
    'contains the server name/IP
    Dim lServer As String
    'user name
    Dim lUsername As String
    'password
    Dim lPassword As String
    'database name
    Dim lDatabase As String
    'last error message
    Dim lErrorMessage As String
    'flag if the data reader is open
    Dim lReadOpen As Boolean
    'idem but with array of data readers
    Dim lReadOpen2() As Boolean
    'last time request duration in ms
    Dim lLastTimeDuration As Integer
    'flag is in transaction status
    Dim lTransaction As Boolean
    ''' <summary>
    ''' Only QueryIndex sets this, for non-queries.
    ''' </summary>
    Dim lAffectedRecords As Integer
    ''' <summary>
    ''' Only QueryIndex sets this.
    ''' </summary>
    Dim lIsNonquery As Boolean

    'properties

    'return the last error message
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' This is not wrapped in Try, so errors, including no prior Open, reach the caller
            ' instead of ErrorMessage.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(ByVal sRestrictions As String()) As DataTable
        Get
            ' The restriction order follows the Columns collection: catalog, schema, table,
            ' column. A Nothing entry does not filter.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, sRestrictions)
        End Get
    End Property

    'return an instance of the connection with the database
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property
    'server / IP of the database
    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    'username to access the database
    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    'password
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property
    'specify the database name
    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property

    ''' <summary>
    ''' Only a successful Open sets this, and a failed Open sets it back to False.
    ''' </summary>
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    'specify if the security is based in the logon identity (if true no password and username are specified)
    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property
    'specify if the security information is persisted
    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal value As Boolean)
            dbPersistSecurityInfo = value
        End Set
    End Property
    'specify a connection timeout
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    'specify a timeout for query queries
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property


    ''' <summary>
    ''' Open the connection to the database
    ''' </summary>
    ''' <returns>True if success/false if not</returns>
    ''' <remarks>Opens the connection</remarks>
    Public Function Open() As Boolean
        Try
            'set to false the read state
            lReadOpen = False
            If Not dbCon Is Nothing Then dbCon.Close()
            'create variable for the connection String
            Dim lConString As String
' With logon identity the GoTo skips the uid/pwd part, so no credentials go into the string.
SQLSERVER_CONNECT:
            'define the connection string
            lConString = "Provider=SQLOLEDB;Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
            'add the timeout
            lConString &= "Connect Timeout=" & dbConnectTimeout.ToString & ";"
            'add security information
            If dbPersistSecurityInfo = True Then
                lConString &= "Persist Security Info=True;"
            Else
                ' With False, the password is not kept in ConnectionString once the connection is
                ' open.
                lConString &= "Persist Security Info=False;"
            End If
            'if uses the current logon identity
            If dbUseLogonIdentity = True Then
                lConString &= "Integrated Security=SSPI"
                'create a new instance of the connection
                dbCon = New OleDb.OleDbConnection(lConString)
                'open the connection
                GoTo SQLSERVER_OPEN
            End If
            'add username and password to the connectionstring
            lConString &= "uid=" & lUsername & ";pwd=" & lPassword & ""
            'create a new instance of the connection
            dbCon = New OleDb.OleDbConnection(lConString)
            'open The connection
SQLSERVER_OPEN:
            ' If this throws, lOpen is set to False and the reason is in ErrorMessage.
            dbCon.Open()
            'return the state of the connection
            Open = True
            lOpen = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Open = False
        End Try
    End Function
    ''' <summary>
    ''' Query the database using a SQL Language command
    ''' </summary>
    ''' <param name="sqlQuery">Command to execute</param>
    ''' <returns>True if success/false if not</returns>
    ''' <remarks>Query the database using a SQL Language command</remarks>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dtTimeSince As DateTime = Now
            'create new command
            Dim dbCom As OleDbCommand = New OleDbCommand(sqlQuery, dbCon)
            'set timeout
            dbCom.CommandTimeout = dbQueryTimeout
            'check if exist a datareader already open 
            If lReadOpen = True Then
                ' An open reader on this connection blocks any new command, so the previous result
                ' must be closed before executing.
                dbRead.Close()
            End If
            If Regex.IsMatch(sqlQuery, "(^[A-Z\t\n ]*INSERT |^[A-Z\t\n ]*UPDATE |^[A-Z\t\n ]*DELETE )+") = True Then
                dbCom.ExecuteNonQuery()
                'set the status to closed
                lReadOpen = False
            Else
                'query the database
                dbRead = dbCom.ExecuteReader()
                'set the status to open
                lReadOpen = True
            End If
            'return true
        Catch ex As Exception
            'return the error message
            lErrorMessage = ex.Message
            ' The error text is kept for ErrorMessage.
            Query = False
            Exit Function
        End Try
        Return True
    End Function
    'Can retrieve the result of the last query made
    Public Function Read() As OleDbDataReader
        ' Returns Nothing until a reader query succeeds. After a non-query it still returns the
        ' earlier reader, which was closed before that command ran.
        Return dbRead
    End Function

    'Redim the arrays
    Public Sub RedimQuery(ByVal intMax As Integer)
        'Redim the main array
        ReDim dbReadIndex(intMax)
        'Redim the state array
        ReDim lReadOpen2(intMax)
    End Sub

    ''' <summary>
    ''' Query the database using a SQL Language command
    ''' </summary>
    ''' <param name="sqlQuery">Command to execute</param>
    ''' <param name="intIndex">Index of the data reader to use</param>
    ''' <returns>True if success/false if not</returns>
    ''' <remarks>Query the database using a SQL Language command</remarks>
    Public Function QueryIndex(ByVal sqlQuery As String, ByVal intIndex As Integer) As Boolean

        Try
            ' Reset first, so a failed call leaves 0, because the timing at the end is skipped.
            lLastTimeDuration = 0
            Dim dtTimeSince As DateTime = Now
            'create new command
            Dim dbCom As OleDbCommand
            dbCom = New OleDbCommand(sqlQuery, dbCon)
            'set timeout
            dbCom.CommandTimeout = dbQueryTimeout
            'check transaction
            If lTransaction = True Then
                ' While a transaction is pending on the connection, every command has to be
                ' enlisted in it before it runs.
                dbCom.Transaction = dbTrans
            End If
            'check if exist a datareader already open 
            If lReadOpen2(intIndex) = True Then
                ' Only the reader at this index is closed. Readers at other indexes stay open on
                ' the same connection.
                dbReadIndex(intIndex).Close()
            End If
            ' The match is case sensitive. Anything the pattern does not match goes to
            ' ExecuteReader, and lAffectedRecords keeps its old value.
            If Regex.IsMatch(sqlQuery, "(^[A-Z\t\n ]*INSERT |^[A-Z\t\n ]*UPDATE |^[A-Z\t\n ]*DELETE |^[A-Z\t\n ]*CREATE |^[A-Z\t\n ]*DROP )+") = True Then
                'set the variable to indicate a non-query
                lIsNonquery = True
                'execute the ExecuteNonQuery method of the Command object
                'to execute your command and return the number of rows affected
                lAffectedRecords = dbCom.ExecuteNonQuery()
                lReadOpen2(intIndex) = False
            Else
                'set the variable to indicate a query
                lIsNonquery = False
                'execute your query and fill the data reader
                dbReadIndex(intIndex) = dbCom.ExecuteReader()
                'set the status to open
                lReadOpen2(intIndex) = True
            End If
            Dim dtTimeSpan As System.TimeSpan = Now.Subtract(dtTimeSince)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(dtTimeSpan.TotalMilliseconds)
            'return true
        Catch ex As Exception
            'return the error message
            lErrorMessage = ex.Message
            QueryIndex = False
            Exit Function
        End Try
        Return True
    End Function
    'Can retrieve the result of the last query made
    Public Function ReadIndex(ByVal intIndex As Integer) As OleDbDataReader
        ' The same rule as Read applies, per index.
        Return dbReadIndex(intIndex)
    End Function

End Class
