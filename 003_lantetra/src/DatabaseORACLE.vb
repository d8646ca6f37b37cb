' Wraps one Oracle connection: callers set the data source, credentials and timeouts, call Open,
' then run SQL text through Query or stored procedures through RunStoredProcedure. Most operations
' catch their own exceptions, store the message for ErrorMessage and return a Boolean.
' CommitTransaction is the exception: it rethrows. Query keeps its filled DataSet for ReadDataset,
' and each call records the row count, the elapsed milliseconds and whether the statement was a
' non-query, all exposed as read-only properties. Query attaches the transaction from
' BeginTransaction to its commands, so BeginTransaction must follow Open and come before the
' statements it should cover.
Imports esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports System.Text.RegularExpressions

''' <summary>
''' ComVisible(False) keeps this class out of the COM type information even if the assembly is
''' exposed to COM.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE
    ''' <summary>
    ''' Because of WithEvents, dbCon_InfoMessage follows whatever connection is assigned here.
    ''' Reassigning it in Open moves the handler to the new connection.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection
    Private dbTrans As OracleTransaction
    Private dbAdapter As OracleDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Holds the row count of the first table from the last fill, or the ExecuteNonQuery result. A
    ''' failed call leaves the previous value in place.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Reset to 0 at the start of Open, Query and RunStoredProcedure, and set only after the main
    ''' database call returns.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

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

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon is Nothing until then.
            Return dbCon.GetSchema(eacsfnmlb(6484))
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(eacsfnmlb(6500))
            End If
            ' The table name goes in the second restriction slot; slots left as Nothing do not
            ' filter.
            Return dbCon.GetSchema(eacsfnmlb(6518), New String() {Nothing, tableName, Nothing})
        End Get
    End Property

    Public ReadOnly Property Connection() As OracleConnection
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal lData As String)
            lDataSource = lData
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal lData As String)
            lUsername = lData
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal lData As String)
            lPassword = lData
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal lData As Integer)
            dbConnectTimeout = lData
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal lData As Integer)
            dbQueryTimeout = lData
        End Set
    End Property

    ''' <summary>
    ''' A failure here is recorded rather than thrown, and leaves lTransaction False.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch eException As Exception
            lErrorMessage = eException.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch eException As Exception
            lErrorMessage = eException.Message
            Throw
        End Try
        ' A failed commit is passed to the caller; the flag is cleared only after a successful
        ' one.
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch eException As Exception
            lErrorMessage = eException.Message
        End Try
        ' Cleared even when the rollback throws, since that exception is swallowed above.
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim tStart As Date
        Dim tDuration As TimeSpan

        Try
            lLastTimeDuration = 0

            tStart = Now
            ' Closing the previous connection first lets Open be called again to reconnect with
            ' changed settings.
            If dbCon IsNot Nothing Then dbCon.Close()
            ' ConnectionTimeout must be set before this line to take effect. If it is never set,
            ' the field's default of 0 goes into the string.
            dbCon = New OracleConnection(eacsfnmlb(6536) & lDataSource & eacsfnmlb(6564) & lUsername & eacsfnmlb(6586) & lPassword & eacsfnmlb(6610) & dbConnectTimeout.ToString & eacsfnmlb(6654))
            dbCon.Open()
            tDuration = Now.Subtract(tStart)
            ' Elapsed time in whole milliseconds; a span of 2 min 3.045 s gives 123045.
            lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
        Catch eException As Exception
            ' On failure lOpen is set back to False and LastDuration stays 0.
            lErrorMessage = eacsfnmlb(6660) & eException.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        lOpen = True
        Open = True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim tStart As Date
        Dim tDuration As TimeSpan

        Try
            lLastTimeDuration = 0

            tStart = Now
            dbAdapter = New OracleDataAdapter
            ' The regex test on the SQL text chooses the path. A match fills a new DataSet through
            ' the adapter, and anything else runs ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, eacsfnmlb(6678)) Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' When no transaction has been begun, dbTrans is Nothing and the command runs
                ' outside any transaction.
                dbAdapter.SelectCommand.Transaction = dbTrans
                ' A new DataSet replaces the one ReadDataset returns. A non-query leaves the
                ' previous DataSet untouched.
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                ' For example, a fill returning three rows gives AffectedRecords 3. If the fill
                ' produces no tables, the old count remains.
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            Else
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If
            ' Negative counts, such as the -1 ExecuteNonQuery gives for statements without a row
            ' count, are reported as 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            tDuration = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
        Catch eException As Exception
            lErrorMessage = eacsfnmlb(6728) & eException.Message
            Query = False
            Exit Function
        End Try

        Query = True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = eacsfnmlb(6748)
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and indexed by position. colName's length drives the input loop and
    ''' colDirection's length drives the output loop, so a shorter array throws an index exception,
    ''' which the Catch turns into a False result.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbCmd As OracleCommand
        Dim tStart As Date
        Dim tDuration As TimeSpan

        Try
            lLastTimeDuration = 0
            tStart = Now
            dbCmd = New OracleCommand(colSPname, dbCon)
            dbCmd.CommandType = CommandType.StoredProcedure
            For i As Integer = 0 To colName.Length - 1
                Dim lType As OracleDbType
                If colType(i) = eacsfnmlb(6838) Then
                    lType = OracleDbType.Int32
                Else
                    ' Any other type text must be an exact OracleDbType member name. Enum.Parse
                    ' throws on an unknown name, and the call fails through the Catch.
                    lType = CType(System.Enum.Parse(GetType(OracleDbType), colType(i)), OracleDbType)
                End If
                ' Convert.ToInt32 throws on non-numeric size text. The direction text below is
                ' parsed by ParameterDirection name in the same way.
                dbCmd.Parameters.Add(colName(i), lType, Convert.ToInt32(colSize(i)))
                dbCmd.Parameters(colName(i)).Direction = DirectCast([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                ' Only parameters whose direction text matches this value receive colValue. The
                ' text is converted according to colType, and a type matching none of the cases
                ' leaves Value unset.
                If colDirection(i) = eacsfnmlb(6848) Then
                    LogMessage(eacsfnmlb(6862) & colName(i) & eacsfnmlb(6894) & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    Select Case colType(i)
                        Case eacsfnmlb(6900)
                            dbCmd.Parameters(colName(i)).Value = CChar(colValue(i))
                        Case eacsfnmlb(6912)
                            dbCmd.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case eacsfnmlb(6924)
                            dbCmd.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case eacsfnmlb(6942)
                            dbCmd.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case eacsfnmlb(6958)
                            dbCmd.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case eacsfnmlb(6968)
                            dbCmd.Parameters.Item(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case eacsfnmlb(6986)
                            dbCmd.Parameters.Item(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next
            lIsNonquery = True
            ' Unlike Query, this count is not clamped, so a negative result reaches
            ' AffectedRecords unchanged.
            lAffectedRecords = dbCmd.ExecuteNonQuery()
            tDuration = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tDuration.TotalMilliseconds)

            ' Parameters whose direction matches this value are read back after execution. Each
            ' one is logged and stored as text in the user variable named by colVariable at the
            ' same index.
            For i As Integer = 0 To colDirection.Length - 1
                If colDirection(i) = eacsfnmlb(7004) Then
                    LogMessage(eacsfnmlb(7020) & colName(i) & eacsfnmlb(7058) & dbCmd.Parameters(colName(i)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), dbCmd.Parameters(colName(i)).Value.ToString())
                End If
            Next
        Catch eException As Exception
            lErrorMessage = eacsfnmlb(7064) & eException.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        RunStoredProcedure = True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server info messages are logged only while gDatabaseShowInfoMessage is set. Otherwise
        ' they are discarded.
        If gDatabaseShowInfoMessage Then LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
