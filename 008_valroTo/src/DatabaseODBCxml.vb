Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
Imports System.Xml
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Friend Class DatabaseODBCxml

#Region "Variabili di classe"

    '"Oggetto database" fisico che verra' utilizzato dalla classe
    Private dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbReadIndex() As OdbcDataReader
    Private dbTrans As OdbcTransaction

    'Booleana che indica lo stato di "connessione attiva" della classe
    '(mantenuta a false fino al lancio del metodo Open() sul db)
    Private lOpen As Boolean

    'Varibili params per la connessione in *.xml serializzato
    '(dataSource -> percorso del db)
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String

    'Utilizzata per aver da appoggio per la restituzione dell'errore in senso di classe
    Private lErrorMessage As String

    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer

    Private lTransaction As Boolean
    Private lReadOpen As Boolean
    Private lReadOpen2() As Boolean

    ''' <summary>
    ''' Timeouts are in seconds, as ADO.NET ODBC uses them; defaults are 30 and 300.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

#End Region

#Region "Costruttore e distruttore della classe"

    Public Sub New()
        ' This runs before the fields below are set, so it sees them at their default values.
        Call ClearErrorMessage()

        dbConnectTimeout = 30
        dbQueryTimeout = 300

        'Inizializzazione del flag (lo stato interno del db e' "OFF")
        lOpen = False

        'Connessione all'xml nella variabile dbCon
        lDataSource = ""
        lUsername = ""
        lPassword = ""
        lDatabase = ""

        lErrorMessage = ""

        lAffectedRecords = 0
        lTransaction = False
        lReadOpen = False

    End Sub

#End Region


    'Proprieta' della classe pr poter scrivere e/o leggere dal database
    'vdb necessita di un'override delle proprieta'
#Region "Proprieta'"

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

    ''' <summary>
    ''' Needs a successful Open first; dbCon is Nothing until then and the access throws.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(ByVal sRestrictions() As String) As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, sRestrictions)
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property

    ''' <summary>
    ''' These values are read only when Open builds the connection string, so set them before
    ''' calling Open.
    ''' </summary>
    Public WriteOnly Property DataSource() As String
        Set(ByVal sDatasource As String)
            lDataSource = sDatasource
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal sUsername As String)
            lUsername = sUsername
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal sPassword As String)
            lPassword = sPassword
        End Set
    End Property

    Public WriteOnly Property Database() As String
        Set(ByVal sDatabase As String)
            lDatabase = sDatabase
        End Set
    End Property

  
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    ''' <summary>
    ''' Takes effect at the next Open, not on a connection that is already open.
    ''' </summary>
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Applied to each command created after it is set.
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

#End Region


    'Metodi che gestiscono le varie attivita'  sul database xml
#Region "Metodi"

    ''' <summary>
    ''' Returns False and stores the exception message on failure. A success does not clear
    ''' ErrorMessage, so check the return value rather than the message.
    ''' </summary>
    Public Function Open() As Boolean

        Dim sConnectionString As String
        Dim tStart As Date
        Dim tStop As TimeSpan

        Try
            lReadOpen = False

            'Reset della durata dell'ultima query
            lLastTimeDuration = 0
            tStart = Now

            'Creo la stringa di connessione
            sConnectionString = "DSN=" & lDataSource & ";"

            ' Empty values are left out of the string, so the driver or data source defaults
            ' apply.
            If lUsername <> "" Then sConnectionString = sConnectionString & "Uid=" & lUsername & ";"
            If lPassword <> "" Then sConnectionString = sConnectionString & "Pwd=" & lPassword & ";"
            If lDatabase <> "" Then sConnectionString = sConnectionString & "Database=" & lDatabase & ";"

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(sConnectionString)
            ' This must be set before dbCon.Open, because it limits the open itself.
            dbCon.ConnectionTimeout = dbConnectTimeout

            'Apro la connessione al database
            dbCon.Open()

            tStop = Now.Subtract(tStart)
            ' The value is in whole milliseconds, hours included, e.g. 2 min 3.45 s gives 123450.
            lLastTimeDuration = CInt(tStop.TotalMilliseconds)
        Catch oExcep As Exception
            lErrorMessage = oExcep.Message
            lOpen = False
            Return False
        End Try

        ' This is reached only when Open did not throw.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbCommand As OdbcCommand
        Dim tStart As Date
        Dim tStop As TimeSpan
        Try
            lLastTimeDuration = 0

            tStart = Now
            dbCommand = New OdbcCommand(sqlQuery, dbCon)

            dbCommand.CommandTimeout = dbQueryTimeout

            'Se non sono nell'anomala condizione per cui non ho aperto una connessione
            'di lettura allora... resetto la chiusura dei reader aperti, e chiudo quello
            'sbagliato ( ogni query chiude *prima* il reader precedente, e apre il nuovo -
            'se aperto ) ... ed effettuo la query
            If lTransaction Then
                dbCommand.Transaction = dbTrans
            End If

            ' The previous reader is closed before dbRead can be replaced, so it is not left open.
            If lReadOpen = True Then
                dbRead.Close()
            End If

            If Regex.IsMatch(sqlQuery, "^Select.*", RegexOptions.IgnoreCase) = False Then
                lIsNonquery = True
                lAffectedRecords = dbCommand.ExecuteNonQuery
                lReadOpen = False
            Else
                lIsNonquery = False
                dbRead = dbCommand.ExecuteReader
                lReadOpen = True
            End If

            tStop = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tStop.TotalMilliseconds)
        Catch oExcep As Exception
            lErrorMessage = oExcep.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing until a Query call has stored a reader.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' ReDim without Preserve gives intMax + 1 slots (indices 0 to intMax, e.g. 3 gives 4) and
    ''' resets all earlier slots. Call it before QueryIndex: until then both arrays are Nothing, and
    ''' QueryIndex returns False.
    ''' </summary>
    Public Sub RedimQuery(ByVal intMax As Integer)
        'max possibile e usato
        ReDim dbReadIndex(intMax)
        ReDim lReadOpen2(intMax)
    End Sub

    ''' <summary>
    ''' intIndex must be between 0 and the last RedimQuery maximum. Outside that range the access
    ''' throws, the message is stored and the function returns False.
    ''' </summary>
    Public Function QueryIndex(ByVal sqlQuery As String, ByVal intIndex As Integer) As Boolean

        Dim dbCommand As OdbcCommand
        Dim tStart As Date
        Dim tStop As TimeSpan
        Try
            lLastTimeDuration = 0

            tStart = Now
            dbCommand = New OdbcCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            'Se non sono nell'anomala condizione per cui non ho aperto una connessione
            'di lettura allora... resetto la chiusura dei reader aperti, e chiudo quello
            'sbagliato ( ogni query chiude *prima* il reader precedente, e apre il nuovo -
            'se aperto ) ... ed effettuo la query
            If lTransaction Then
                dbCommand.Transaction = dbTrans
            End If

            ' Only this slot's reader is closed; readers in other slots stay as they are.
            If lReadOpen2(intIndex) = True Then
                dbReadIndex(intIndex).Close()
            End If

            If Regex.IsMatch(sqlQuery, "^Select.*", RegexOptions.IgnoreCase) = False Then
                lIsNonquery = True
                lAffectedRecords = dbCommand.ExecuteNonQuery
                lReadOpen2(intIndex) = False
            Else
                lIsNonquery = False
                dbReadIndex(intIndex) = dbCommand.ExecuteReader
                lReadOpen2(intIndex) = True
            End If

            tStop = Now.Subtract(tStart)

            lLastTimeDuration = CInt(tStop.TotalMilliseconds)
        Catch oExcep As Exception
            lErrorMessage = oExcep.Message
            Return False
        End Try

        Return True
    End Function

    Public Function ReadIndex(ByVal intIndex As Integer) As OdbcDataReader
        Return dbReadIndex(intIndex)
    End Function

#End Region

End Class
