' Wraps one MySQL connection for the server. Callers set Server, Username, Password, Database and
' the two timeouts through write-only properties, then call Open, which builds the connection
' string and replaces any earlier connection. Query and RunStoredProcedure run on that connection
' and leave their outcome in shared fields, which are read back through AffectedRecords,
' isNonQuery, LastDuration, ErrorMessage and ReadDataset. Most failures come back as a False
' result plus ErrorMessage, not as exceptions; CommitTransaction instead rethrows. Output
' parameters of stored procedures are copied into user variables through SetUserVar.
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

''' <summary>
''' Every call shares the result fields and the next call overwrites them, so read AffectedRecords,
''' the DataSet and ErrorMessage before you issue another statement.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseMYSQL

    Private dbCon As MySqlConnection
    ''' <summary>
    ''' Stays Nothing unless BeginTransaction succeeded. Query assigns it to each command it builds,
    ''' so while it is Nothing those commands run outside any transaction.
    ''' </summary>
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    Private dbDataset As DataSet
    ''' <summary>
    ''' Both timeouts are in seconds. They only take effect at the next Open, which writes them into
    ''' the connection string, and they are 0 if never assigned. Query also copies dbQueryTimeout
    ''' onto each command it builds.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lServer, lUsername, lPassword, lDatabase As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Holds the milliseconds taken by the last Open, Query or RunStoredProcedure. Each of them
    ''' resets it to 0 at the start, so a call that fails leaves 0 here.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean


    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property


    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs an earlier Open to have assigned dbCon; before the first Open the field is
            ' Nothing.
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' The table name goes in the third restriction slot, and the Nothing entries leave
                ' the other restrictions unfiltered.
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property

    Public ReadOnly Property Connection() As MySqlConnection
        Get
            Return dbCon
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
            Return lOpen
        End Get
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


    Public Sub BeginTransaction()

        Try

            ' Needs an open connection. A failure here, including the case where dbCon is still
            ' Nothing, is recorded in ErrorMessage and not thrown, and dbTrans keeps its previous
            ' value.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True

        Catch ex As Exception

            lErrorMessage = ex.Message
            lTransaction = False

        End Try

    End Sub


    Public Sub CommitTransaction()

        Try

            ' When Commit throws, dbTrans stays set, so the caller can still call
            ' RollbackTransaction afterwards.
            dbTrans.Commit()

        Catch ex As Exception

            lErrorMessage = ex.Message
            Throw

        End Try


        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
        dbTrans = Nothing

    End Sub

    Public Sub RollbackTransaction()

        Try

            ' A rollback error is only recorded. The reference is dropped in every case, so later
            ' queries run without a transaction.
            dbTrans.Rollback()

        Catch ex As Exception

            lErrorMessage = ex.Message

        End Try

        lTransaction = False
        dbTrans = Nothing

    End Sub


    Public Function Open() As Boolean

        Dim lNow As Date
        Dim sTemp As String
        Dim ConnectionString As String
        Dim timeDiff As System.TimeSpan


        Try

            ' A new connection starts with no transaction state, whatever the previous connection
            ' had.
            lTransaction = False

            lLastTimeDuration = 0
            lNow = Now

            ' parsa il server connection string per eventuali indicazioni sulla porta
            sTemp = ""
            Dim ServerName As String = lServer
            ' A server value like "db.local:3307" gives host db.local and port 3307. Text after a
            ' second colon is ignored, and without a colon no port is appended.
            If lServer.Contains(":") = True Then
                ServerName = lServer.Split(":"c)(0)
                sTemp = lServer.Split(":"c)(1)
            End If

            ' valorizza la connection string
            Dim ConnectionParts As New System.Data.Common.DbConnectionStringBuilder From {{"host", ServerName}, {"user id", lUsername}, {"password", lPassword}, {"database", lDatabase}}
            ' The builder quotes values that contain separators, so a password with ';' in it
            ' stays one value. The port and the timeouts are then appended as raw text.
            ConnectionString = ConnectionParts.ConnectionString & ";"

            If sTemp <> "" Then
                ConnectionString = ConnectionString & "port=" & sTemp & ";"
            End If
            ' With the timeouts never set, the string ends in "connect timeout=0;command
            ' timeout=0".
            ConnectionString = ConnectionString & "connect timeout=" & dbConnectTimeout.ToString & ";command timeout=" & dbQueryTimeout.ToString


            ' connette al database
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(ConnectionString)
            dbCon.Open()

            timeDiff = Now.Subtract(lNow)
            ' Elapsed time in whole milliseconds, hours included; a 1 min 2.5 s connect gives 62500.
            lLastTimeDuration = CInt(timeDiff.TotalMilliseconds)

        Catch ex As Exception

            ' Any failure lands here, with the message prefixed. That includes an unset Server,
            ' because lServer.Contains throws on Nothing.
            lErrorMessage = "Errore nella connessione al database: " & ex.Message
            lOpen = False
            Return False

        End Try


        ' The flag is only raised after a successful connect; a failed attempt clears it.
        lOpen = True

        Return True


    End Function


    Public Function Query(ByVal sqlQuery As String) As Boolean


        Dim lNow As Date
        Dim timeDiff As System.TimeSpan

        Try


            lLastTimeDuration = 0
            lNow = Now

            ' connette al database
            dbAdapter = New MySqlDataAdapter

            ' effettua un controllo se lancia una storedprocedure CALL XXXX
            If Not (Regex.IsMatch(sqlQuery, "^.*CALL.*$") OrElse Regex.IsMatch(sqlQuery, "^\s*SELECT\b", RegexOptions.IgnoreCase)) Then
                ' Reached when the text has no uppercase CALL anywhere and does not start, after
                ' optional whitespace, with the word SELECT in any case. So "update t set a=1" and
                ' a lowercase "call p()" both come here, while "  select 1" and "CALL p()" take
                ' the Fill branch.
                lIsNonquery = True
                dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' This path leaves dbDataset untouched, so ReadDataset still returns the result of
                ' an earlier select-path query.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet
                ' Fill makes one table per result set, and only the first table is counted. A call
                ' returning 3 rows and then 5 rows reports 3.
                dbAdapter.Fill(dbDataset)

                ' conteggio dei records 
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            ' ExecuteNonQuery can report a negative count; it is clamped to 0 so callers only ever
            ' see counts of zero or more.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            timeDiff = Now.Subtract(lNow)
            lLastTimeDuration = CInt(timeDiff.TotalMilliseconds)

        Catch ex As Exception

            ' After a failure, isNonQuery and AffectedRecords may hold values from this call or
            ' from earlier ones. Only the False result and ErrorMessage describe this call.
            lErrorMessage = "Errore nel lancio della query: " & ex.Message
            Return False

        End Try


        Return True

    End Function


    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "valutare implementatione della Stored Procedure, eventualmente con uno status"

        Return False

    End Function


    Public Function ReadDataset() As DataSet
        ' Returns the DataSet from the latest query that took the Fill branch, or Nothing if none
        ' has yet.
        Return dbDataset
    End Function


    ''' <summary>
    ''' colName drives the parameter loop and colDirection drives the output loop. So colType,
    ''' colSize, colValue and colDirection must be at least as long as colName, and colName and
    ''' colVariable at least as long as colDirection. An index past a shorter array throws, and the
    ''' method returns False.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Dim dbAdoCmd As MySqlCommand
        Dim lNow As Date
        Dim x As Integer
        Dim paramCount As Integer

        Dim lTipoStringa As String
        Dim lType As MySql.Data.MySqlClient.MySqlDbType

        Dim timeDiff As System.TimeSpan

        Try

            lLastTimeDuration = 0

            lNow = Now


            ' connette al database
            dbAdoCmd = New MySqlCommand(colSPname, dbCon)
            dbAdoCmd.CommandType = CommandType.StoredProcedure


            ' procedura di assegnazione parametri 
            For paramCount = 0 To colName.Length - 1

                lTipoStringa = colType(paramCount)

                'valorizza il tipo
                If lTipoStringa = "STRING" Then
                    lType = MySql.Data.MySqlClient.MySqlDbType.VarChar
                Else
                    ' Any other type text is matched against MySqlDbType member names, ignoring
                    ' case. An unknown name throws and ends the call with False.
                    lType = CType(MySqlDbType.Parse(GetType(MySqlDbType), colType(paramCount), True), MySqlDbType)
                End If

                ' assegna il tipo
                dbAdoCmd.Parameters.Add(colName(paramCount), lType, Convert.ToInt32(colSize(paramCount)))

                ' The direction text is parsed case-sensitively, so it must be exactly a
                ' ParameterDirection member name such as "Input" or "Output".
                dbAdoCmd.Parameters.Item(colName(paramCount)).Direction = CType(ParameterDirection.Parse(GetType(ParameterDirection), colDirection(paramCount)), ParameterDirection)

                ' Only parameters whose direction is exactly "Input" or "InputOutput" receive a
                ' value from colValue; a type outside the listed cases gets none.
                If colDirection(paramCount) = "Input" OrElse colDirection(paramCount) = "InputOutput" Then
                    LogMessage("Settaggio valore di ingresso parametro <" & colName(paramCount) & ">=<" & colValue(paramCount), LogMessageEnum.eNormal, gAutoLog)

                    Select Case colType(paramCount)
                        Case "CHAR"
                            ' CChar keeps only the first character of the text.
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = CChar(colValue(paramCount))
                        Case "DATA"
                            ' Dates are parsed with the current culture's format, so "01/02/2020"
                            ' means different days under different cultures.
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = Convert.ToDateTime(colValue(paramCount))
                        Case "DECIMAL"
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = CDec(colValue(paramCount))
                        Case "DOUBLE"
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = CDbl(colValue(paramCount))
                        Case "INT"
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = Convert.ToInt32(colValue(paramCount))
                        Case "INTEGER"
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = Convert.ToInt32(colValue(paramCount))
                        Case "CARSTRING"
                            dbAdoCmd.Parameters.Item(colName(paramCount)).Value = colValue(paramCount)
                    End Select

                End If

            Next

            lIsNonquery = True
            ' The procedure always runs as a non-query, so any rows it returns are not captured.
            ' Only output parameters carry results back.
            lAffectedRecords = dbAdoCmd.ExecuteNonQuery()

            timeDiff = Now.Subtract(lNow)
            lLastTimeDuration = CInt(timeDiff.TotalMilliseconds)

            For x = 0 To colDirection.Length - 1


                If colDirection(x) = "Output" OrElse colDirection(x) = "InputOutput" Then
                    LogMessage("Lettura valore di uscita parametro <" & colName(x) & ">=<" & dbAdoCmd.Parameters(colName(x)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)

                    ' Each output value is read after the procedure has finished, converted to
                    ' text, and stored in the user variable at the same index. A DBNull value
                    ' becomes an empty string.
                    SetUserVar(colVariable(x), Convert.ToString(dbAdoCmd.Parameters(colName(x)).Value))
                End If

            Next


        Catch ex As Exception

            ' A failure after ExecuteNonQuery, for example in SetUserVar, still returns False even
            ' though the procedure has already run.
            lErrorMessage = "Errore nel lancio della Store Procedure: " & ex.Message
            Return False

        End Try


        Return True

    End Function


End Class
