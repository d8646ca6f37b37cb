Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' Class-level DefaultMember makes SchemaColumns the default property, so db("Orders") returns the
''' column list of table Orders.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
<System.Reflection.DefaultMember("SchemaColumns")> _
Friend Class DatabaseOLEDB

    '''<summary>Creazione proprietà per la connessione al DB</summary>
    Private WithEvents dbCon As OleDbConnection
    '''<summary>Connessione in transazione per update massive</summary>
    Private dbTrans As OleDbTransaction
    '''<summary>Adattatore per acquisire i dati da query di selezione</summary>
    Private dbAdapter As OleDbDataAdapter
    '''<summary>Tabella (dataset) contenente i dati della query di selezione</summary>
    Private dbDataset As DataSet
    '''<summary>Timeout per la connessione</summary>
    Private dbConnectTimeout As Integer
    '''<summary>Timeout per l'esecuzione di query</summary>
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    '''<summary>Messaggio di errore</summary>
    Private lErrorMessage As String
    '''<summary>Numero dei record ricevuti dall'ultima query</summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    '''<summary>Tempo di esecuzione dell'ultimo comando</summary>
    Private lLastTimeDuration As Integer
    '''<summary>Proprietà per sapere se sono in transazione</summary>
    Private lTransaction As Boolean

    ''' <summary>
    ''' Durata dell'ultima query / sp [ms]
    ''' </summary>
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    ''' <summary>
    ''' Ritorno se l'ultima query è una query di modifica (true) oppure di selezione (false)
    ''' </summary>
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ''' <summary>
    ''' Numero dei record ricevuti dall'ultima query
    ''' </summary>
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ''' <summary>
    ''' Messaggio di errore
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Tabelle disponibili
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The restriction slots are catalog, schema, table name and table type; "TABLE" leaves
            ' out views and system tables.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    ''' <summary>
    ''' Elenco delle colonne della tabella indicata
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' With an empty name, the columns of every table are returned.
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            Else
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ''' <summary>
    ''' Indica la connessione al database
    ''' </summary>
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    ''' <summary>
    ''' Path del database
    ''' </summary>
    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            ' Every occurrence of the text is rewritten before Open uses the string as the
            ' connection string, so "Provider=Jet OLEDB:4.0" becomes
            ' "Provider=Microsoft.Jet.OLEDB.4.0".
            lDataSource = Replace(value, "Jet OLEDB:", "Microsoft.Jet.OLEDB.")
        End Set
    End Property

    ''' <summary>
    ''' Proprietà che ci dice se la connessione è aperta oppure no 
    ''' </summary>
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    ''' <summary>
    ''' Timeout di connessione
    ''' </summary>
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Timeout di esecuzione per la query
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Inizio della transazione (tutto quello che viene eseguito nella transazione
    ''' viene fatto commit assieme alla fine della transazione.
    ''' Se ci fosse un errore porta a RollBack.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            ' This needs an open connection; on failure the flag stays False and the reason is
            ' kept in ErrorMessage.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' Comando di commit della transazione
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try
        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Comando per finire con una rollback la transazione in atto 
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Apertura della connessione al database
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim StartTime As DateTime
            Dim EndTime As TimeSpan

            lLastTimeDuration = 0
            StartTime = Now
            ' Each call builds a new connection object from the current DataSource.
            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If
            dbCon = New OleDbConnection(lDataSource)
            dbCon.Open()
            EndTime = Now.Subtract(StartTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(EndTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Apertura connessione:" + ex.Message
            lOpen = False
            Return False
        End Try

        'Connessione aperta
        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Esecuzione di una query SQL (selezione o comando di modifica)
    ''' </summary>
    ''' <param name="sqlQuery">Query SQL da eseguire</param>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim StartTime As DateTime
            Dim EndTime As TimeSpan

            lLastTimeDuration = 0
            StartTime = Now

            'Creo l'adapter e lo associo all'oggetto della query da eseguire
            dbAdapter = New OleDbDataAdapter

            'Valuto il tipo di comando
            If Not Regex.IsMatch(sqlQuery, "(?in)^\s*\(*\s*(SELECT|WITH|TRANSFORM)\b") Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' With a pending transaction, ADO.NET refuses commands on that connection unless
                ' they carry it; dbTrans is Nothing otherwise.
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                'Select query
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                'Creo il dataset in cui importare i dati
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            ' ExecuteNonQuery returns -1 for statements that report no row count; that is shown as
            ' 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            'Query eseguita, riporto il tempo impiegato
            EndTime = Now.Subtract(StartTime)
            lLastTimeDuration = CInt(EndTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Errore di esecuzione query:" & vbCrLf & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Ritorno le informazioni delle query in un file strutturato XML
    ''' </summary>
    ''' <param name="XMLfile">Nome del file di output</param>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        ' This method always fails and only sets the message.
        lErrorMessage = "Metodo non disponibile"
        Return False

    End Function

    ''' <summary>
    ''' Leggo il dataset
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' Esecuzione di una stored procedure sul DB con impostazione dei parametri
    ''' ed acquisizione successiva dei parametri di output
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                            ByVal colName() As String, _
                            ByVal colType() As String, _
                            ByVal colSize() As String, _
                            ByVal colValue() As String, _
                            ByVal colDirection() As String, _
                            ByVal colVariable() As String _
                        ) As Boolean
        Try
            Dim SpCommand As OleDbCommand
            Dim StartTime As DateTime
            Dim EndTime As TimeSpan

            lLastTimeDuration = 0
            StartTime = Now
            SpCommand = New OleDbCommand(colSPname, dbCon)
            SpCommand.CommandType = CommandType.StoredProcedure
            SpCommand.Transaction = dbTrans

            ' The arrays are read in parallel by position, and colName sets the count, so the
            ' other arrays must be at least as long.
            For index As Integer = 0 To colName.Length - 1
                Dim dataType As OleDbType

                'Acquisizione della tipologia per ogni parametro
                If colType(index) = "OBJECT" Then
                    ' "OBJECT" is not an OleDbType name and is sent as Integer.
                    dataType = OleDbType.Integer
                ElseIf colType(index) = "String" Then
                    dataType = OleDbType.VarChar
                ElseIf colType(index) = "Float" Then
                    dataType = OleDbType.Double
                ElseIf colType(index) = "DateTime" Then
                    dataType = OleDbType.DBTimeStamp
                ElseIf colType(index) = "LARGEINT" Then
                    dataType = OleDbType.BigInt
                Else
                    ' Enum.Parse is case-sensitive; an unknown name throws, and the whole call
                    ' then returns False.
                    dataType = DirectCast([Enum].Parse(GetType(OleDbType), colType(index)), OleDbType)
                End If

                'Creazione di ogni parametro sulla pila
                SpCommand.Parameters.Add(colName(index), dataType, Convert.ToInt32(colSize(index)))
                ' Directions must be ParameterDirection names: Input, Output, InputOutput or
                ' ReturnValue.
                SpCommand.Parameters.Item(colName(index)).Direction = DirectCast([Enum].Parse(GetType(ParameterDirection), colDirection(index)), ParameterDirection)

                'Per i parametri in INPUT
                If colDirection(index) = "Input" Then
                    LogMessage("Definizione parametro sp: """ + colName(index) + """Valore [" + colValue(index), LogMessageEnum.eNormal, gAutoLog)

                    'Preparo le variabili per assegnare i valori ai parametri
                    ' A type name not listed here leaves the parameter without a value.
                    Select Case colType(index)
                        Case "Char"
                            SpCommand.Parameters.Item(colName(index)).Value = colValue(index)
                        Case "DateTime"
                            SpCommand.Parameters.Item(colName(index)).Value = Convert.ToDateTime(colValue(index))
                        Case "VarChar"
                            SpCommand.Parameters.Item(colName(index)).Value = colValue(index)
                        Case "Float"
                            SpCommand.Parameters.Item(colName(index)).Value = CDbl(colValue(index))
                        Case "Integer"
                            SpCommand.Parameters.Item(colName(index)).Value = Convert.ToInt32(colValue(index))
                        Case "LARGEINT"
                            SpCommand.Parameters.Item(colName(index)).Value = Convert.ToInt32(colValue(index))
                        Case "String"
                            SpCommand.Parameters.Item(colName(index)).Value = colValue(index)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' A stored procedure is always reported as a non-query, and output values are filled
            ' only after it runs.
            lAffectedRecords = SpCommand.ExecuteNonQuery()
            EndTime = Now.Subtract(StartTime)
            lLastTimeDuration = CInt(EndTime.TotalMilliseconds)

            'Acquisizione dei parametri di output
            For index As Integer = 0 To colDirection.Length - 1
                ' Only "Output" parameters are copied, and InputOutput and ReturnValue are not;
                ' each goes to the user variable named at the same position in colVariable.
                If colDirection(index) = "Output" Then
                    LogMessage("Lettura parametro sp: """ + colName(index) + """ Valore: " + SpCommand.Parameters.Item(colName(index)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(index), Convert.ToString(SpCommand.Parameters.Item(colName(index)).Value))
                End If
            Next

        Catch ex As Exception
            lErrorMessage = "Errore nell'esecuzione della stored procedure" + ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Acquisisce da parte del server SQL informazioni 
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server info messages are logged only when the global flag is set.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
