' Wraps one ODBC connection to a database file and runs SQL text or stored procedures on it,
' reporting results through properties rather than exceptions. Callers set Database and the
' timeouts, call Open, optionally BeginTransaction, then Query or RunStoredProcedure, and finish
' with CommitTransaction or RollbackTransaction. Each run resets and then records LastDuration,
' AffectedRecords and isNonQuery, and Query keeps the latest SELECT result for ReadDataset.
' Failures return False and leave their text in ErrorMessage; only CommitTransaction rethrows.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseACCESS
    Inherits System.Object

    'database objects...
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Replaced with a new adapter on every Query call, so no command objects carry over between
    ''' queries.
    ''' </summary>
    Private dbAdapter As OdbcDataAdapter
    ''' <summary>
    ''' Query attaches whatever this holds, including Nothing when no transaction was begun;
    ''' RunStoredProcedure attaches it only while lTransaction is set.
    ''' </summary>
    Private dbTrans As OdbcTransaction
    ''' <summary>
    ''' Replaced only by the SELECT path, so after a non-query ReadDataset still returns the
    ''' previous SELECT's data.
    ''' </summary>
    Private dbDataset As DataSet

    ''' <summary>
    ''' Both timeouts stay 0 unless set before Open or Query, which ADO.NET treats as no time limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lMDB As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Set to 0 at the start of Open, Query and RunStoredProcedure, so a failed call leaves 0
    ''' rather than a stale figure.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True only between a successful BeginTransaction and a commit or rollback; RunStoredProcedure
    ''' uses it to decide whether to enlist.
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

    ''' <summary>
    ''' Needs a connection created by Open; the schema is read live from the driver on each access.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' The four restriction slots are catalog, schema, table and column; only the table
                ' slot is filled, so columns of every catalog and schema with that table name are
                ' returned.
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lMDB = Value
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

    ''' <summary>
    ''' A failure here is recorded in ErrorMessage but not thrown, and leaves lTransaction False.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch Err As Exception
            lErrorMessage = Err.Message
            lTransaction = False
        End Try
    End Sub
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch Err As Exception
            lErrorMessage = Err.Message
            Throw
        End Try
        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
    End Sub
    ''' <summary>
    ''' Rollback errors are swallowed into ErrorMessage, and the flag is cleared whether or not the
    ''' rollback succeeded.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch Err As Exception
            lErrorMessage = Err.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean

        Dim StartDate As Date
        Dim DurationTime As TimeSpan

        Try
            lLastTimeDuration = 0
            StartDate = Now

            ' Closes any earlier connection before replacing it, so calling Open twice does not
            ' leave the first connection open.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' The connection string carries only the DBQ key with the path from Database; the
            ' driver must be resolvable from that alone.
            dbCon = New OdbcConnection("DBQ=" & lMDB & ";")

            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

            DurationTime = Now.Subtract(StartDate)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(DurationTime.TotalMilliseconds)
            lOpen = True

        Catch Err As Exception
            lErrorMessage = "Database was not opened by: " & Err.Message
            lOpen = False
            Return False
        End Try
        Return True

    End Function
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Dim StartDate As Date
        Dim DurationTime As TimeSpan

        Try
            lLastTimeDuration = 0
            StartDate = Now
            ' Sends anything else through ExecuteNonQuery. The match can be anywhere, so "INSERT
            ' INTO t SELECT * FROM s" takes the SELECT path.
            dbAdapter = New OdbcDataAdapter

            ' Only text containing "SELECT" in any letter case, followed by a blank, tab or line
            ' break, is filled into a DataSet. Anything else runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "SELECT\s", RegexOptions.IgnoreCase) Then

                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet()
                dbAdapter.Fill(dbDataset)
                lAffectedRecords = 0
                ' Only the first result table is counted; a batch returning several tables reports
                ' the rows of the first one.
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If

            Else

                lIsNonquery = True
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery can return -1 when the statement reports no row count; the check
                ' below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()

            End If

            If lAffectedRecords < 0 Then

                lAffectedRecords = 0

            End If

            DurationTime = Now.Subtract(StartDate)
            ' Duration covers command execution and, for SELECT, filling the DataSet.
            lLastTimeDuration = CInt(DurationTime.TotalMilliseconds)

        Catch Err As Exception
            lErrorMessage = "Database could not be queried: " & Err.Message
            Return False
        End Try

        Return True

    End Function
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "Not implemented"
        Return False

    End Function
    ''' <summary>
    ''' Returns Nothing until a SELECT has succeeded on this instance.
    ''' </summary>
    Public Function ReadDataset() As DataSet

        Return dbDataset

    End Function
    ''' <summary>
    ''' The six arrays are parallel, one entry per parameter in the same position. The first loop
    ''' runs over colName's length, the second over colDirection's, so both must be at least as long
    ''' as colName.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Dim dbParameters As OdbcCommand
        Dim rParameter As Integer
        Dim sParameter As Integer
        Dim dbDirection As OdbcType
        Dim StartDate As Date
        Dim DurationTime As TimeSpan

        Try
            lLastTimeDuration = 0
            StartDate = Now
            dbParameters = New OdbcCommand(colSPname, dbCon)
            dbParameters.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbParameters.Transaction = dbTrans

            For rParameter = 0 To colName.Length - 1

                ' Enum.Parse needs an exact OdbcType member name such as "Int" or "VarChar"; an
                ' unknown name throws, and the Catch below turns that into a False result.
                dbDirection = System.Enum.Parse(GetType(OdbcType), colType(rParameter))
                ' colSize is text converted with Convert.ToInt32, so a non-numeric size also ends
                ' in the Catch.
                dbParameters.Parameters.Add(colName(rParameter), dbDirection, Convert.ToInt32(colSize(rParameter)))
                ' The direction text must name a ParameterDirection member, for example "Input",
                ' "Output", "InputOutput" or "ReturnValue".
                dbParameters.Parameters(colName(rParameter)).Direction = System.Enum.Parse(GetType(ParameterDirection), colDirection(rParameter))

                ' Only the exact directions "Input" and "InputOutput" get a value assigned. Types
                ' not listed below leave the value unset.
                If colDirection(rParameter) = "Input" OrElse colDirection(rParameter) = "InputOutput" Then
                    LogMessage("Database with parameter [ " & colName(rParameter) & " ] = " & colValue(rParameter), LogMessageEnum.eNormal, gAutoLog)

                    Select Case colType(rParameter)
                        Case "Bit"
                            ' CBool reads "1" or "True" as True and "0" or "False" as False.
                            dbParameters.Parameters(colName(rParameter)).Value = CBool(colValue(rParameter))
                        Case "Date", "DateTime"
                            ' Convert.ToDateTime parses with the current culture, so "03/04/2024"
                            ' reads as March or April depending on the machine's settings.
                            dbParameters.Parameters(colName(rParameter)).Value = Convert.ToDateTime(colValue(rParameter))
                        Case "Decimal", "Numeric"
                            dbParameters.Parameters(colName(rParameter)).Value = CDec(colValue(rParameter))
                        Case "Double"
                            dbParameters.Parameters(colName(rParameter)).Value = CDbl(colValue(rParameter))
                        Case "BigInt"
                            dbParameters.Parameters(colName(rParameter)).Value = Convert.ToInt64(colValue(rParameter))
                        Case "Int"
                            dbParameters.Parameters(colName(rParameter)).Value = Convert.ToInt32(colValue(rParameter))
                        Case "Char", "VarChar"
                            dbParameters.Parameters(colName(rParameter)).Value = colValue(rParameter)
                    End Select

                End If

            Next

            lIsNonquery = True
            ' The count comes from ExecuteNonQuery and, unlike Query, is not clamped, so -1 can
            ' appear in AffectedRecords.
            lAffectedRecords = dbParameters.ExecuteNonQuery
            DurationTime = Now.Subtract(StartDate)
            lLastTimeDuration = CInt(DurationTime.TotalMilliseconds)

            ' Output values exist only after execution, so they are read back in a second pass.
            ' Only the exact directions "Output" and "InputOutput" are copied into user variables.
            For sParameter = 0 To colDirection.Length - 1
                If colDirection(sParameter) = "Output" OrElse colDirection(sParameter) = "InputOutput" Then

                    LogMessage("Database got output parameter [ " & colName(sParameter) & " ] = " & dbParameters.Parameters(colName(sParameter)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' The value is passed to SetUserVar as text, keyed by the colVariable entry at
                    ' the same position.
                    SetUserVar(colVariable(sParameter), Convert.ToString(dbParameters.Parameters(colName(sParameter)).Value))

                End If
            Next

        Catch Err As Exception
            lErrorMessage = "Stored procedure failed: " & Err.Message
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Driver info messages arrive through WithEvents on dbCon; they are logged only while
    ''' gDatabaseShowInfoMessage is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
