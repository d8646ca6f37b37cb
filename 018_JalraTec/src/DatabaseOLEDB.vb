' Wraps one OLE DB connection that is opened from a stored connection string, runs SQL text either
' as a row-returning fill or as a non-query, and calls stored procedures whose parameters arrive
' as parallel string arrays. Every command is built on dbCon and bound to dbTrans, so Open must
' come first, and BeginTransaction then enlists later Query and RunStoredProcedure calls until
' commit or rollback. Open, Query and RunStoredProcedure catch their exceptions and return False,
' leaving the text in ErrorMessage. Timing, affected row counts and the last filled DataSet are
' kept in fields and read back through properties after each call.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports JalraTec.modManagerCommon
Imports JalraTec.modCommonAll

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseOLEDB

    ''' <summary>
    ''' Declared WithEvents so the InfoMessage handler follows whichever connection Open assigns
    ''' here.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Stays Nothing until BeginTransaction runs, and commands built with a Nothing transaction run
    ''' outside any transaction.
    ''' </summary>
    Private dbTrans As OleDbTransaction

    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Copied to CommandTimeout only on the commands built by Query; left at 0 it means the command
    ''' waits without a limit.
    ''' </summary>
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    ''' <summary>
    ''' Holds the full OLE DB connection string that Open passes to the OleDbConnection constructor.
    ''' </summary>
    Private lDataSource As String

    ''' <summary>
    ''' Successful calls leave this unchanged, so read it only after a method has returned False.
    ''' </summary>
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean

    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

    ''' <summary>
    ''' Forwards provider warnings and informational messages to the log, but only when the global
    ''' switch is True.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage = True Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

    Public Sub BeginTransaction()
        ' Begin transaction
        Try
            ' Needs a connection that Open has already opened; on failure the message is stored
            ' and no exception reaches the caller.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub
    Public Sub CommitTransaction()
        ' Commit transaction
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Cleared even when Commit throws, so callers cannot retry the commit through this flag.
        lTransaction = False
    End Sub
    Public Sub RollbackTransaction()
        ' Rolback transaction
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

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
            ' The restriction slots are catalog, schema, table name and table type, so "TABLE"
            ' keeps user tables and leaves out views and system tables.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            End If
            ' The table name fills the third slot, limiting the rows to that table's columns,
            ' while an empty name returns the columns of every table.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            ' Collapses doubled backslashes, so "Data Source=C:\\db\\a.mdb" is stored as "Data
            ' Source=C:\db\a.mdb".
            lDataSource = Replace(value, "\\", "\")
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean

        Dim startTime As Date
        Dim endTime As TimeSpan

        Try
            lLastTimeDuration = 0
            startTime = Now()
            ' Closing the previous connection first keeps a second Open from leaving the old one
            ' open, since a new connection object is built on each call.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(lDataSource)
            dbCon.Open()
            endTime = Now().Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(endTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open : " & ex.Message
            lOpen = False
            Return False
        End Try

        ' Set only after a successful open.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean

        Dim startTime As Date
        Dim endTime As TimeSpan

        Try
            lLastTimeDuration = 0

            startTime = Now()

            ' A fresh adapter on each call means the commands from earlier queries are not reused.
            dbAdapter = New OleDbDataAdapter

            ' Routing: exactly "SELECT", or text starting with "SELECT" in any case followed by
            ' whitespace, or either named routine goes through Fill. Everything else, including
            ' "INSERT ... SELECT x", runs as a non-query.
            If Regex.IsMatch(sqlQuery, "\ASELECT\Z|\A\s*(?i:SELECT)\s|calceEvolDoc|getTaskDependencies") Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' OLE DB rejects a command on a connection with a pending local transaction unless
                ' that transaction is set on the command.
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    ' A batch returning several result sets fills several tables, but only the
                    ' first table's rows are counted.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                ' UpdateCommand only holds the command, which is run directly with
                ' ExecuteNonQuery; the adapter's Update is never called.
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery reports -1 for statements without a row count, such as DDL, and that
            ' is reported here as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            endTime = Now().Subtract(startTime)
            lLastTimeDuration = CInt(endTime.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try

        Return True

    End Function


    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        ' Always fails, storing an Italian message that says XML output cannot be applied for
        ' OLEDB.
        lErrorMessage = "XMLoutput non può essere applicato per OLEDB"
        Return False

    End Function


    Public Function ReadDataset() As DataSet

        ' Returns Nothing before any routed SELECT; a later non-query does not replace it, so it
        ' still holds the last filled result.
        Return dbDataset

    End Function

    ''' <summary>
    ''' Element i of each array describes one parameter, and colName's length drives the first loop,
    ''' so the other arrays must be at least as long; colVariable is read only for output
    ''' directions.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim sdtcmd As OleDbCommand
        Dim startTime As Date
        Dim endTime As TimeSpan
        Dim i As Integer
        Dim j As Integer
        Dim tipo As OleDbType
        Dim sqlDBtype As String

        Try
            lLastTimeDuration = 0

            startTime = Now()
            sdtcmd = New OleDbCommand(colSPname, dbCon)
            sdtcmd.CommandType = CommandType.StoredProcedure
            sdtcmd.Transaction = dbTrans

            For i = 0 To colName.Length - 1
                ' The "OleDbType." prefix is optional; the name must be an OleDbType member that
                ' Enum.Parse accepts.
                If colType(i) = "OleDbType.Integer" Then
                    tipo = OleDbType.Integer
                Else
                    tipo = CType([Enum].Parse(GetType(OleDbType), Replace(colType(i), "OleDbType.", "")), OleDbType)
                End If
                ' The size arrives as text and is parsed here, so a non-numeric entry fails the
                ' whole call.
                sdtcmd.Parameters.Add(colName(i), tipo, Convert.ToInt32(colSize(i)))
                ' Direction must be a ParameterDirection member name; only "Input" and "InputOutput"
                ' get a value below.
                sdtcmd.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("RunStoredProc PARAM Input  " + colName(i) + " - Value: " + colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' Normalizes the type name so "Int32" and "OleDbType.Int32" match the same
                    ' branch; a type outside the listed ones, such as VarChar, gets its direction
                    ' but no value.
                    sqlDBtype = "OleDbType." & Replace(colType(i), "OleDbType.", "")
                    If sqlDBtype = "OleDbType.Char" Then
                        sdtcmd.Parameters(colName(i)).Value = colValue(i)
                    ElseIf sqlDBtype = "OleDbType.DateTime" Then
                        sdtcmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                    ElseIf sqlDBtype = "OleDbType.Decimal" Then
                        sdtcmd.Parameters(colName(i)).Value = CDec(colValue(i))
                    ElseIf sqlDBtype = "OleDbType.Double" Then
                        sdtcmd.Parameters(colName(i)).Value = CDbl(colValue(i))
                    ElseIf sqlDBtype = "OleDbType.Int32" Then
                        sdtcmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf sqlDBtype = "OleDbType.Integer" Then
                        sdtcmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf sqlDBtype = "OleDbType.String" Then
                        sdtcmd.Parameters(colName(i)).Value = colValue(i)
                    End If
                End If
            Next

            lIsNonquery = True

            ' Output parameter values become readable only after this execution, which is why they
            ' are collected in a second loop.
            lAffectedRecords = sdtcmd.ExecuteNonQuery()
            endTime = Now().Subtract(startTime)

            lLastTimeDuration = CInt(endTime.TotalMilliseconds)

            ' For colDirection(j) "Output" on "@id" returning 5, the log shows the value and
            ' SetUserVar receives colVariable(j) and "5"; ReturnValue parameters are not copied.
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
                    LogMessage("RunStoredProc Param    Output " + colName(j) + " - Value: " + sdtcmd.Parameters(colName(j)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    ' A null output arrives as DBNull.Value and is stored as an empty string.
                    SetUserVar(colVariable(j), Convert.ToString(sdtcmd.Parameters(colName(j)).Value))
                End If
            Next

        Catch ex As Exception
            lErrorMessage = "RunStoredProcedure: " & ex.Message
            Return False
        End Try

        Return True

    End Function


End Class
