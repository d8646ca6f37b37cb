' Wraps an ODBC connection to an Access database file behind a stateful API. A caller sets the
' file path and timeouts, calls Open, may begin a transaction, then runs SQL through Query or
' procedures through RunStoredProcedure. Each of these records elapsed milliseconds, a row count
' and the latest error text in fields that the read-only properties expose. Open, Query and
' RunStoredProcedure report failure by returning False instead of throwing. Query sends text
' starting with SELECT into a DataSet that ReadDataset returns, and all other text to
' ExecuteNonQuery.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Data
Imports System.Data.Odbc

Imports Microsoft.VisualBasic

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseACCESS

    Private dbAdapter As OdbcDataAdapter
    ''' <summary>
    ''' Set by BeginTransaction. Query attaches it to every command it builds, while
    ''' RunStoredProcedure attaches it only when lTransaction is True.
    ''' </summary>
    Private dbTrans As OdbcTransaction
    Private dbDataset As DataSet

    ''' <summary>
    ''' Both timeouts are in seconds, as ADO.NET defines them. They are read only when Open or a
    ''' command runs, so they must be set before those calls.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lMDB As String

    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    ''' <summary>
    ''' True after a non-SELECT Query or RunStoredProcedure, and False after a SELECT Query.
    ''' </summary>
    Private lIsNonquery As Boolean

    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

    ''' <summary>
    ''' WithEvents lets dbCon_InfoMessage receive driver messages from whichever connection Open
    ''' last created.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection

    ReadOnly Property LastDuration() As Integer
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
            ' Needs an open connection, since dbCon is created only by Open.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            End If

            ' The ODBC Columns restrictions are ordered catalog, schema, table, column. Only the
            ' table slot is filled, so every column of tableName is returned.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property Database() As String
        Set(ByVal Value As String)
            ' Becomes the DBQ value of the connection string, so it must be set before Open.
            lMDB = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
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

    ''' <summary>
    ''' A failure does not throw. It leaves lTransaction False and puts the reason in ErrorMessage,
    ''' so callers must check that.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try

    End Sub

    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
            Throw
        End Try
        ' A failed commit is passed to the caller, and the flag is cleared only after a successful
        ' one.
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Unlike a commit, a failed rollback is swallowed and the flag is still cleared.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False

    End Sub

    Public Function Open() As Boolean
        Dim lStartTime As Date
        Dim lEndTime As Date

        Try
            lLastTimeDuration = 0

            lStartTime = Now
            ' Closes any earlier connection before dbCon is replaced, so opening again with
            ' another path does not leave the old one open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection("DRIVER={Microsoft Access Driver (*.mdb, *.accdb)};DBQ=" & lMDB & ";")
            ' Set before dbCon.Open because the timeout applies to the open attempt itself.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            lEndTime = Now
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt((lEndTime.Subtract(lStartTime)).TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "DatabaseACCESS::Open> " & e.Message
            lOpen = False
            Return False
        End Try

        ' lOpen is set only after a successful Open.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim lStartTime As Date

        Try
            lLastTimeDuration = 0

            lStartTime = Now
            dbAdapter = New OdbcDataAdapter

            ' Leading whitespace is allowed, case is ignored, and whitespace must follow the
            ' keyword. "  select * from t" goes to Fill, but "SELECT* FROM t" or "(SELECT ...)"
            ' goes to ExecuteNonQuery.
            If Not Regex.IsMatch(sqlQuery, "^\s*SELECT\s", RegexOptions.IgnoreCase) Then

                lIsNonquery = True

                ' UpdateCommand only holds the command here. It is executed directly, not through
                ' the adapter's Update.
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False

                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                ' A fresh DataSet for each SELECT means ReadDataset returns only the latest
                ' result. A non-query leaves the previous one in place.
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                lAffectedRecords = 0
                ' Only the first table counts. A SELECT returning 3 rows gives AffectedRecords 3.
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            End If

            ' ExecuteNonQuery returns -1 for statements that report no row count, so negatives are
            ' stored as 0. When Fill yields no table, the count is 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            Dim lEndTime As Date = Now
            Dim oTS As TimeSpan = lEndTime.Subtract(lStartTime)
            lLastTimeDuration = CInt(oTS.TotalMilliseconds)

        Catch e As Exception
            ' lLastTimeDuration stays 0 after a failure, while lAffectedRecords may still hold the
            ' previous call's count.
            lErrorMessage = "DatabaseACCESS::Query> " & e.Message
            Return False
        End Try

        Return True
    End Function

    Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "DatabaseACCESS::XMLoutput> not implement"
        Return False
    End Function

    Function ReadDataset() As DataSet

        ' Nothing until a SELECT has succeeded.
        Return dbDataset
    End Function

''' <summary>
''' The arrays are parallel, and colName drives the loop, so each other array needs at least as many
''' elements. Type and direction strings are OdbcType and ParameterDirection member names, e.g.
''' "VarChar" and "Input".
''' </summary>
Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
    Dim lCommand as OdbcCommand
    Dim lStartTime as Date

    Try
        Dim i as Integer
        Dim j as Integer
        Dim lType as OdbcType
        Dim lTimeSpan as TimeSpan
        lLastTimeDuration = 0

            Dim lEndTime As Date

            lStartTime = Now
            lCommand = New OdbcCommand(colSPname, dbCon)
            lCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then lCommand.Transaction = dbTrans

            For i = 0 To colName.Length - 1

                ' Enum.Parse is case-sensitive here and throws on an unknown name. The Catch below
                ' turns that into a False result.
                lType = CType([Enum].Parse(GetType(OdbcType), colType(i)), OdbcType)
                ' The size text goes through Convert.ToInt32, so a non-numeric size fails the
                ' whole call.
                lCommand.Parameters.Add(colName(i), lType, Convert.ToInt32(colSize(i)))
                lCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                ' Only parameters marked exactly "Input" or "InputOutput" get a value, and each
                ' value is logged before it is converted.
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then

                    modCommon.LogMessage("DatabaseACCESS.RunStoredProcedure parameter " & colName(i) & " = " & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' Matches the exact type string. Other OdbcType names still add the parameter
                    ' but get no value from this block.
                    Select Case colType(i)

                        Case "Char"
                            lCommand.Parameters(colName(i)).Value = colValue(i)
                        Case "Date", "DateTime"
                            lCommand.Parameters.Item(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal", "Numeric"
                            lCommand.Parameters.Item(colName(i)).Value = CType(colValue(i), Decimal)
                        Case "Double"
                            lCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "Int"
                            lCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "SmallInt"
                            ' SmallInt values are converted through Int32 like Int.
                            lCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VarChar"
                            lCommand.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next
            lIsNonquery = True
            ' Runs inside the transaction only when BeginTransaction succeeded.
            lAffectedRecords = lCommand.ExecuteNonQuery()

            lEndTime = Now
            lTimeSpan = lEndTime.Subtract(lStartTime)
            lLastTimeDuration = CInt(lTimeSpan.TotalMilliseconds)

            ' Output values are read only after ExecuteNonQuery. Each one is stored as text in the
            ' user variable named by colVariable at the same index, e.g. an output of 42 stores
            ' "42".
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
                    modCommon.LogMessage("DatabaseACCESS.RunStoredProcedure output parameter " & colName(j) & " = " & lCommand.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    modQuery.SetUserVar(colVariable(j), Convert.ToString(lCommand.Parameters(colName(j)).Value))
                End If
            Next

    Catch e As Exception
        lErrorMessage = "DatabaseACCESS::RunStoredProcedure> " & e.Message
        ' Exit Function skips the True assignment below, so any exception, whether from parsing,
        ' conversion or execution, yields False.
        RunStoredProcedure = False
        Exit Function
    End Try

    RunStoredProcedure = True
End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage

        ' Driver info messages are logged only while gDatabaseShowInfoMessage is True. Otherwise
        ' they are dropped.
        If gDatabaseShowInfoMessage = True Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If

    End Sub

End Class
