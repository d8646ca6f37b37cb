' Wraps one ODBC connection, built from a DSN and optional credentials, for running SQL text,
' stored procedures and schema checks. Callers set the write-only connection properties and
' timeouts, then call Open, which replaces any earlier connection; Query, RunStoredProcedure and
' the table checks all run on that connection. Results come back as shared state rather than
' return values: each operation returns a Boolean and leaves ErrorMessage, AffectedRecords,
' isNonQuery and LastDuration for the caller to read, and ReadDataset gives the rows of the last
' select. BeginTransaction stores a transaction that later commands attach to until
' CommitTransaction or RollbackTransaction.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<ComVisibleAttribute(False)> _
Friend Class DatabaseODBC

    ''' <summary>
    ''' Declared WithEvents so the InfoMessage handler stays attached to whichever connection Open
    ''' assigns here.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Set by BeginTransaction. Query attaches it to every command, while RunStoredProcedure
    ''' attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As OdbcTransaction
    Private dbAdapter As OdbcDataAdapter
    ''' <summary>
    ''' Holds the result of the most recent select in Query. ReadDataset hands it out, and non-query
    ''' calls leave it unchanged.
    ''' </summary>
    Private dbDataset As DataSet

    'Properties
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Applied as CommandTimeout by Query only; RunStoredProcedure leaves its command's default
    ''' timeout.
    ''' </summary>
    Private dbQueryTimeout As Integer
    ''' <summary>
    ''' Set only by Open: True after a successful open, False after a failed one.
    ''' </summary>
    Private lOpen As Boolean

    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Row count of the last Query or RunStoredProcedure; Query clamps it at zero.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, Query or RunStoredProcedure. It is reset to 0 at the
    ''' start of each, so a failure before timing ends leaves 0.
    ''' </summary>
    Private lLastTimeDuration As Integer

    ''' <summary>
    ''' Set by BeginTransaction and cleared by CommitTransaction and RollbackTransaction, even when
    ''' the commit or rollback throws.
    ''' </summary>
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

    ' Return list of all tables
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Requires Open to have created dbCon first.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    ' Schema Columns
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' The restriction array follows the ODBC order of catalog, schema, table and column,
            ' so only the third slot filters. An empty name returns the columns of every table.
            Return If(tableName = "", dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns), dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing}))
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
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
            Return (lOpen)
        End Get
    End Property

    '/// <summary>
    '/// Set or Get the Connection Timeout
    '/// </summary>
    '/// <remarks>NOTE: Value must be set before the connection is opened.    </remarks>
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

    '/// <summary>
    '/// CVBEGIN
    '/// </summary>
    Public Sub BeginTransaction()
        Try
            ' Requires an open connection. On failure the message is kept and lTransaction stays
            ' False, so stored procedures then run without a transaction.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True

        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
            Exit Sub
        End Try
    End Sub

    '/// <summary>
    '/// CVCOMMIT
    '/// </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try

        ' Cleared whether or not the commit succeeded, so only ErrorMessage shows that a commit
        ' failed.
        lTransaction = False
    End Sub

    '/// <summary>
    '/// CVROLL
    '/// </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try

        lTransaction = False
    End Sub


    ''' <summary>
    ''' Builds an ODBC connection string from the DSN plus any non-empty uid, pwd and database, then
    ''' opens a fresh connection. For example, DataSource "Sales" and Username "app" with no
    ''' password or database give "DSN=Sales;uid=app;". On any failure it returns False and sets
    ''' ErrorMessage with the prefix "OPEN ".
    ''' </summary>
    Public Function Open() As Boolean
        Dim lTimeNow As Date
        Dim lTimeDiff As TimeSpan
        Dim sStr As String
        Try
            lLastTimeDuration = 0
            lTimeNow = Now

            'V 7.7.3.0- for Oracle provider get rid of the direct connection as works locally, but fails remotely
            sStr = "DSN=" & lDataSource & ";"

            If lUsername <> "" Then sStr = sStr & "uid=" & lUsername & ";"
            If lPassword <> "" Then sStr = sStr & "pwd=" & lPassword & ";"
            If lDatabase <> "" Then sStr = sStr & "database=" & lDatabase & ";"
            ' The password segment is replaced with asterisks before logging. With an empty
            ' password no pwd segment exists, so there is nothing to mask.
            LogMessage("Open " & sStr.Replace("pwd=" & lPassword & ";", "pwd=****;"), modCommon.LogMessageEnum.eNormal, True)

            ' Closes an earlier connection before the field is replaced, so calling Open again
            ' does not leave the old one open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(sStr)
            ' Must be set before dbCon.Open, because the timeout only governs the connect attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

            lTimeDiff = Now.Subtract(lTimeNow)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3.5 s gives 123500.
            lLastTimeDuration = CInt(lTimeDiff.TotalMilliseconds)
        Catch Exp As Exception
            lErrorMessage = "OPEN " & Exp.Message
            lOpen = False
            Return (False)
        End Try
        ' Reached only on success.
        lOpen = True
        Return (True)
    End Function


    ''' <summary>
    ''' Runs one SQL statement. Text starting with Create, Update, Insert, Delete, Drop or Alter, in
    ''' any letter case, runs as a non-query, and its count is the affected rows. Any other text,
    ''' including text with leading spaces, is filled into a new DataSet, and the rows of the first
    ''' table are counted. On failure it returns False and sets ErrorMessage with the prefix "Query:
    ''' ".
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim lTimeNow As Date
        Dim lTimeDiff As TimeSpan

        Try
            ' Start the Timer
            lLastTimeDuration = 0
lFromHere:
            lTimeNow = Now
            dbAdapter = New OdbcDataAdapter
            ' The pattern is anchored at the start of the text, so "  insert ..." or a statement
            ' behind a comment takes the select path.
            If Regex.IsMatch(sqlQuery, "^(Create|Update|Insert|Delete|Drop|Alter)", RegexOptions.IgnoreCase) Then
                GoTo UpdateDB
            End If
            lIsNonquery = False
            dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
            dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
            dbAdapter.SelectCommand.Transaction = dbTrans
            dbDataset = New DataSet()
            ' Fill executes the command on dbCon, so Open must have succeeded first.
            dbAdapter.Fill(dbDataset)
            ' When the command yields no table, lAffectedRecords keeps the value from the previous
            ' call.
            If dbDataset.Tables.Count > 0 Then
                lAffectedRecords = dbDataset.Tables.Item(0).Rows.Count
            End If
            GoTo FinishQuery

UpdateDB:
            lIsNonquery = True
            dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
            dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
            dbAdapter.UpdateCommand.Transaction = dbTrans
            lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
FinishQuery:
            ' ExecuteNonQuery reports -1 for statements such as CREATE or ALTER that have no row
            ' count, so the count is clamped to 0 here.
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            lTimeDiff = Now.Subtract(lTimeNow)
            lLastTimeDuration = CInt(lTimeDiff.TotalMilliseconds)

        Catch Exp As Exception
            lErrorMessage = "Query: " & Exp.Message
            Return (False)
        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Ignores its argument and always fails, leaving the reason in ErrorMessage.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XMLOUTPUT Not currently supported"
        Return False
    End Function

    ''' <summary>
    ''' Returns Nothing until a select has run through Query.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' Takes parallel arrays in which element i of each describes one parameter. colType and
    ''' colDirection must hold OdbcType and ParameterDirection member names exactly, because the
    ''' parse is case-sensitive, and colSize holds integer text. The loop is bounded by colName, so
    ''' a shorter array throws, which is caught and returned as False. After ExecuteNonQuery, the
    ''' values of InputOutput parameters are copied into the user variables named in colVariable.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                        ByVal colName() As String, _
                                        ByVal colType() As String, _
                                        ByVal colSize() As String, _
                                        ByVal colValue() As String, _
                                        ByVal colDirection() As String, _
                                        ByVal colVariable() As String) As Boolean
        Dim lTimeNow As Date
        Dim lTimeDiff As TimeSpan
        Dim cmdMyCommand As OdbcCommand

        Try
            ' Start the Timer
            lLastTimeDuration = 0
            lTimeNow = Now

            cmdMyCommand = New OdbcCommand(colSPname, dbCon)
            cmdMyCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then cmdMyCommand.Transaction = dbTrans

            Dim i As Integer
            Dim tmpOdbcType As OdbcType

            For i = 0 To colName.Length - 1
                'Need the exact variable type - so need to map the speicifed variable to the object type to 
                'define it in the constructor.
                tmpOdbcType = CType([Enum].Parse(GetType(OdbcType), colType(i)), OdbcType)
                cmdMyCommand.Parameters.Add(colName(i), tmpOdbcType, Convert.ToInt32(colSize(i)))
                ' Set the Direction of the Parameter [INPUT/OUTPUT]
                cmdMyCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                ' Input and InputOutput parameters are given a value from colValue.
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("RunStoredProcedure colVariable " & colName(i) & " " & colValue(i), modCommon.LogMessageEnum.eNormal, gAutoLog)
                    ' Only Char, Numeric, Decimal, Real, Double, DateTime and VarChar parameters
                    ' receive a value; other types are left without one. Numeric and Real text is
                    ' parsed as Int32, so "12.5" throws a FormatException and the call returns
                    ' False.
                    Select Case tmpOdbcType
                        Case Is = OdbcType.Char
                            cmdMyCommand.Parameters(colName(i)).Value = colValue(i)
                        Case Is = OdbcType.Numeric
                            cmdMyCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case Is = OdbcType.Decimal
                            cmdMyCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case Is = OdbcType.Real
                            cmdMyCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case Is = OdbcType.Double
                            cmdMyCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case Is = OdbcType.DateTime
                            cmdMyCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case Is = OdbcType.VarChar
                            cmdMyCommand.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' Unlike in Query, the count is not clamped, so a procedure that reports no row count
            ' leaves -1.
            lAffectedRecords = cmdMyCommand.ExecuteNonQuery()

            ' Stop the Timer 
            lTimeDiff = Now.Subtract(lTimeNow)
            lLastTimeDuration = CInt(lTimeDiff.TotalMilliseconds)

            ' Only InputOutput parameters are read back; Output and ReturnValue parameters are not
            ' copied. Convert.ToString turns a DBNull result into an empty string.
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "InputOutput" Then 'get your returns
                    LogMessage("Execute " & colName(i) & " " & cmdMyCommand.Parameters(colName(i)).Value.ToString, modCommon.LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), Convert.ToString(cmdMyCommand.Parameters(colName(i)).Value))
                End If
            Next

        Catch Exp As Exception
            lErrorMessage = "Stored Procedure: " & Exp.Message
            Return (False)
        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Reads the full column schema once and looks for strTable by exact, case-sensitive name in
    ''' column 2, which is TABLE_NAME. It then requires each underscore-separated part of strName,
    ''' "FILETRACKER" and "CLIENTCODE", to match one of that table's column names in column 3,
    ''' ignoring letter case. If the table or any part is missing, it runs CREATE TABLE and then
    ''' ALTER TABLE to add FILETRACKER_CLIENTCODE. It returns True when the checks pass or both
    ''' statements succeed.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Dim schemaRows As DataRow
        Dim strCol() As String
        Dim strName As String
        Dim colrows As DataTable
        Dim tableFound As Boolean
        Dim fieldName As String

        Try
            tableFound = False
            strName = "FILETRACKER_CLIENTCODE"
            strCol = strName.Split("_"c)
            colrows = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            For Each schemaRows In colrows.Rows
                If schemaRows.Item(2).ToString = strTable Then
                    tableFound = True
                    Exit For
                End If
            Next
            If tableFound Then
                For Each fieldName In strCol
                    ' Reset for each part, so the outer loop stops at the first part that has no
                    ' matching column.
                    tableFound = False
                    For Each schemaRows In colrows.Rows
                        If schemaRows.Item(2).ToString = strTable Then
                            If schemaRows.Item(3).ToString.ToUpper = fieldName.ToUpper Then
                                tableFound = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not tableFound Then Exit For
                Next
            End If
            If Not tableFound Then
                ' Doesn't exsits or needs updating
                If Query("CREATE TABLE " & strTable) Then
                    If Me.Query("ALTER TABLE " & strTable & " ADD FILETRACKER_CLIENTCODE char(255) not null") Then
                        LogMessage("Table " & strTable & " created", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            LogMessage("Partner Table Check fails " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Follows the same steps as CheckCreatePartnerTable, but with the parts "FILEIMPORTKEYHASHING"
    ''' and "FILEIMPORTTYPEID", and it adds FILEIMPORTKEYHASHING_FILEIMPORTTYPEID when the check
    ''' fails.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Dim schemaRows As DataRow
        Dim strCol() As String
        Dim strName As String
        Dim colrows As DataTable
        Dim tableFound As Boolean
        Dim fieldName As String

        Try
            tableFound = False
            strName = "FILEIMPORTKEYHASHING_FILEIMPORTTYPEID"
            strCol = strName.Split("_"c)
            colrows = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            For Each schemaRows In colrows.Rows
                If schemaRows.Item(2).ToString = strTable Then
                    tableFound = True
                    Exit For
                End If
            Next
            If tableFound Then
                For Each fieldName In strCol
                    tableFound = False
                    For Each schemaRows In colrows.Rows
                        If schemaRows.Item(2).ToString = strTable Then
                            If schemaRows.Item(3).ToString.ToUpper = fieldName.ToUpper Then
                                tableFound = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not tableFound Then Exit For
                Next
            End If
            If Not tableFound Then
                ' Doesn't exsits or needs updating
                If Query("CREATE TABLE " & strTable) Then
                    If Query("ALTER TABLE " & strTable & " ADD FILEIMPORTKEYHASHING_FILEIMPORTTYPEID char(255) not null") Then
                        LogMessage("Table " & strTable & " created", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            LogMessage("Hashing Table Check fails " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Logs provider informational messages only when gDatabaseShowInfoMessage is set. It fires for
    ''' whichever connection dbCon currently holds.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub
End Class
