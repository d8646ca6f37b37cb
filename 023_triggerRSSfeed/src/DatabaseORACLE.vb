''' <summary>
''' Wraps a single Oracle connection for the feed code. Open builds a connection string from the
''' values given to the write-only properties, and Query, RunStoredProcedure, the schema properties
''' and the transaction methods then all run on that connection. Set DataSource, Username, Password
''' and the timeouts first, then call Open, then the other members. No member lets an exception
''' escape on purpose: failures store text in ErrorMessage and return False. Each call leaves its
''' elapsed time, row count and statement kind in fields that are read back through LastDuration,
''' AffectedRecords and isNonQuery.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLE
    '
    ' This is a generic ORACLE database class to help make your live easier to connect to a ORACLE9i or higher database.
    '
    Private WithEvents dbCon As Oracle.DataAccess.Client.OracleConnection
    ''' <summary>
    ''' Set by BeginTransaction and attached to the commands in Query; until a transaction has begun
    ''' it is Nothing.
    ''' </summary>
    Private dbTrans As Oracle.DataAccess.Client.OracleTransaction
    Private dbAdapter As Oracle.DataAccess.Client.OracleDataAdapter
    ''' <summary>
    ''' Replaced only by the select branch of Query, so non-query calls keep the previous result for
    ''' ReadDataset.
    ''' </summary>
    Private dbDataset As DataSet
    ''' <summary>
    ''' Written into the connection string as Connect Timeout at Open, so a later change has no
    ''' effect until the next Open; it is 0 when never set.
    ''' </summary>
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Copied to CommandTimeout on each Query command; it is 0 when never set.
    ''' </summary>
    Private dbQueryTimeout As Integer
    ''' <summary>
    ''' Only Open writes this flag, so it does not follow the state of the connection after that.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    ''' <summary>
    ''' Success never clears this, so it holds the last failure; Open, Query and RunStoredProcedure
    ''' prefix their text, and the transaction methods do not.
    ''' </summary>
    Private lErrorMessage As String
    ''' <summary>
    ''' If a select fills no tables, the count from the previous call stays.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Each timed call resets this to 0 first, so a call that fails reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    ''' <summary>
    ''' Query sets this before executing, so it shows the branch taken even when execution then
    ''' throws.
    ''' </summary>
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
    ''' <summary>
    ''' Reads through dbCon, which is Nothing until Open has run once.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return Me.dbCon.GetSchema("TABLES")
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return Me.dbCon.GetSchema("COLUMNS")
            Else
                ' The table name goes in the second restriction position, and the others stay
                ' unrestricted.
                Return Me.dbCon.GetSchema("COLUMNS", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    '**************************************************************************************************************************************************************
    ' Properties
    Public ReadOnly Property Connection As Oracle.DataAccess.Client.OracleConnection
        Get
            Return Me.dbCon
        End Get
    End Property
    ''' <summary>
    ''' Read only when Open builds the connection string, so a change takes effect at the next Open.
    ''' </summary>
    Public WriteOnly Property DataSource As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property
    Public WriteOnly Property Username As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
    ''' <summary>
    ''' Needs an opened connection; on failure the message is kept and dbTrans is left as it was.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub
    ''' <summary>
    ''' Without an earlier BeginTransaction, dbTrans is Nothing and the resulting exception ends up
    ''' in ErrorMessage; the flag is cleared in every case.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub
    '**************************************************************************************************************************************************************
    ' Public functions
    Public Function Open() As Boolean
        Dim ldStartTime As DateTime
        Dim ldDuration As System.TimeSpan
        Try
            lLastTimeDuration = 0
            '
            ' Create Oracle Database Connection Object
            ldStartTime = Now
            ' Closes the old connection before it is replaced, so a repeated Open does not leave
            ' it open.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Assigning the WithEvents field moves the InfoMessage handler to the new object. With
            ' DataSource "ORCL" and timeout 15 the string ends "server=ORCL;…;Connect
            ' Timeout=15;".
            dbCon = New Oracle.DataAccess.Client.OracleConnection("server=" & lDataSource & ";user id=" & lUsername & ";password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
            ' The measured time covers both creating and opening the connection.
            ldDuration = Now.Subtract(ldStartTime)
            ' Elapsed time in whole milliseconds, hours included; 1 minute 2.5 seconds gives 62500.
            lLastTimeDuration = CInt(ldDuration.TotalMilliseconds)
            '
        Catch e As Exception
            lErrorMessage = "OPEN: " & e.Message
            lOpen = False
            Return False
        End Try
        ' The flag is set only after the connection has opened; a failed Open clears it.
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' Runs one SQL text on the open connection and returns True on success; the results are read
    ''' back through AffectedRecords, isNonQuery and ReadDataset.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim ldStartTime As DateTime
        Dim ldDuration As System.TimeSpan
        Try
            lLastTimeDuration = 0
            ldStartTime = Now
            ' A new adapter is made for every call, so no command survives from an earlier query.
            dbAdapter = New Oracle.DataAccess.Client.OracleDataAdapter
            ' "insert into" and "delete from" match in any case, "update" only in lowercase. Text
            ' with them goes through ExecuteNonQuery and stores its row count; text without them
            ' is filled into a new DataSet.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(?i:insert into|delete from)|update") Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New Oracle.DataAccess.Client.OracleCommand(sqlQuery, Me.dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New Oracle.DataAccess.Client.OracleCommand(sqlQuery, Me.dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    ' Only the first table's rows are counted.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            ' ExecuteNonQuery gives -1 for statements with no row count, so this turns that into
            ' 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            ldDuration = Now.Subtract(ldStartTime)
            lLastTimeDuration = CInt(ldDuration.TotalMilliseconds)
        Catch e As Exception
            lErrorMessage = "QUERY: " & e.Message
            Return False
        End Try
        Return True
    End Function
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Not implemented currently"
        Return False
    End Function
    ''' <summary>
    ''' Returns Nothing until a select-type Query has succeeded.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function
    ''' <summary>
    ''' Calls a stored procedure from parallel arrays, where index i of every array describes one
    ''' parameter. colName's length drives the input loop and colDirection's length drives the
    ''' output loop. For example, "p_id", "INT32", "10", "42", "Input" adds an Int32 parameter of
    ''' size 10 with the value 42.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                    ByVal colName() As String, _
                                    ByVal colType() As String, _
                                    ByVal colSize() As String, _
                                    ByVal colValue() As String, _
                                    ByVal colDirection() As String, _
                                    ByVal colVariable() As String) As Boolean
        Dim oraCMD As Oracle.DataAccess.Client.OracleCommand
        Dim ldStartTime As DateTime
        Dim ldDuration As System.TimeSpan
        Dim i As Integer, n As Integer
        Try
            lLastTimeDuration = 0
            ldStartTime = Now

            oraCMD = New Oracle.DataAccess.Client.OracleCommand(colSPname, Me.dbCon)
            oraCMD.CommandType = CommandType.StoredProcedure

            ' Variables
            For i = 0 To colName.Length - 1
                ' ParamName holds the type text from colType, not a parameter name.
                Dim ParamName As String = colType(i)
                Dim ProcParam As Oracle.DataAccess.Client.OracleDbType

                If (ParamName = "DATETIME") Then
                    ProcParam = Oracle.DataAccess.Client.OracleDbType.Date
                Else
                    ' Enum.Parse needs an OracleDbType member name, in any case. Only "DATETIME" is
                    ' mapped by hand here.
                    ProcParam = CType([Enum].Parse(GetType(Oracle.DataAccess.Client.OracleDbType), colType(i), True), Oracle.DataAccess.Client.OracleDbType)
                End If
                ' The size comes from a string, so text that is not numeric throws, and the catch
                ' below reports it.
                oraCMD.Parameters.Add(colName(i), ProcParam, Convert.ToInt32(colSize(i)))
                ' Parsed without ignoring case, so the text must match a ParameterDirection name
                ' exactly, such as "Input" or "InputOutput".
                oraCMD.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                ' A value is assigned only to parameters not marked Output. Type names other than the
                ' listed uppercase ones leave the value unset.
                If colDirection(i) <> "Output" Then
                    LogMessage("CreateSP: " & colName(i) & " = " + colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    Select Case colType(i)
                        Case "CHAR" : oraCMD.Parameters(colName(i)).Value = colValue(i)
                        Case "DATETIME" : oraCMD.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                            ' More numeric stuff
                        Case "DECIMAL" : oraCMD.Parameters(colName(i)).Value = CType(colValue(i), Decimal)
                        Case "DOUBLE" : oraCMD.Parameters(colName(i)).Value = CType(colValue(i), Double)
                        Case "INT32" : oraCMD.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "INTEGER" : oraCMD.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "STRING" : oraCMD.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next

            ' A stored procedure is always reported as a non-query, and its row count comes from
            ' ExecuteNonQuery.
            lIsNonquery = True
            lAffectedRecords = oraCMD.ExecuteNonQuery()

            ' The duration is taken before the output values are handled, so it covers only
            ' parameter setup and execution.
            Dim ldEndTime As DateTime = Now
            'Duration calculation
            ldDuration = ldEndTime.Subtract(ldStartTime)
            lLastTimeDuration = CInt(ldDuration.TotalMilliseconds)

            ' Variables
            For n = 0 To colDirection.Length - 1
                ' Only the exact text "Output" is read back, so "InputOutput" and "ReturnValue"
                ' parameters are not copied.
                If ((colDirection(n) = "Output")) Then
                    LogMessage("OutputSP:" & colName(n) & " = " + oraCMD.Parameters(colName(n)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Stores the returned value as text under the user variable named at the same
                    ' index.
                    modRSSfeed.SetUserVar(colVariable(n), oraCMD.Parameters(colName(n)).Value.ToString())
                End If
            Next

            Return True
        Catch e As Exception
            lErrorMessage = "StoredProcedure: " & e.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Logs server info messages from the current connection, but only while
    ''' gDatabaseShowInfoMessage is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then
            LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub
End Class
