' Wraps an Oracle connection for the rest of the program. A caller sets DataSource, Username,
' Password and the two timeouts, then calls Open, which builds the connection string and opens
' dbCon. After that, Query, RunStoredProcedure and the schema properties all run on dbCon, and
' BeginTransaction, CommitTransaction and RollbackTransaction manage a transaction on it. Failures
' are not thrown to the caller: each method stores the message in ErrorMessage and reports failure
' through its Boolean result, while LastDuration and AffectedRecords describe the last call.
Imports Oracle
Imports System.Data.DataTable
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess
Imports System
Imports System.Management

Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLE
    ''' <summary>
    ''' WithEvents ties dbCon_InfoMessage to whichever connection this field holds, so the new
    ''' connection that Open assigns gets the handler too.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection

    ''' <summary>
    ''' Nothing until BeginTransaction succeeds; Query attaches whatever this holds to every command
    ''' it builds, and CommitTransaction and RollbackTransaction leave the reference in place.
    ''' </summary>
    Private dbTrans As OracleTransaction
    Private dbAdapter As OracleDataAdapter
    Private dbDataset As DataSet

    ''' <summary>
    ''' Set before Open, which writes it into the connection string.
    ''' </summary>
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Copied into each Query command's CommandTimeout, which ODP.NET reads in seconds.
    ''' </summary>
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean

    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String

    ''' <summary>
    ''' Only written on failure and never cleared, so after a successful call it can still hold an
    ''' older message.
    ''' </summary>
    Private lErrorMessage As String

    ''' <summary>
    ''' Row count of the first filled table for a select, otherwise the count that ExecuteNonQuery
    ''' returns.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean

    ''' <summary>
    ''' Reset to 0 at the start of each timed call, so a call that fails before timing finishes
    ''' leaves 0.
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


    ''' <summary>
    ''' GetSchema needs an opened connection, so Open must have succeeded first.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns columns of every table; otherwise the name fills the second
    ''' restriction slot, and the first and third are left open.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OracleConnection
        Get
            Connection = dbCon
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

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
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
    ''' dbCon must be open; on failure lTransaction stays False and ErrorMessage holds the reason.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction

            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' lTransaction is cleared even when Commit throws.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Any earlier connection is closed before being replaced, so calling Open again reconnects
    ''' with the current settings.
    ''' </summary>
    Public Function Open() As Boolean
        Dim firstTime As Date
        Dim secondTime As Date

        Try
            Dim diffResult As TimeSpan

            lLastTimeDuration = 0

            firstTime = Now
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
            secondTime = Now

            diffResult = secondTime.Subtract(firstTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500 ms.
            lLastTimeDuration = CInt(diffResult.TotalMilliseconds)
        Catch ex As Exception
            ' Returns False while LastDuration keeps the 0 set above.
            lErrorMessage = "Connessione non riuscita: " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try

        ' lOpen becomes True only after a successful Open. A failure clears it, and dbCon still
        ' holds the connection object that failed.
        lOpen = True

        Open = True
    End Function

    ''' <summary>
    ''' Returns True on success; the catch leaves through Exit Function, so the result is the
    ''' default False.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim firstTime As Date
        Dim secondTime As Date

        Try
            Dim diffResult As TimeSpan

            lLastTimeDuration = 0

            firstTime = Now

            ' For example, "  SELECT * FROM t" is filled into a new DataSet, while "WITH x AS
            ' (...) SELECT ..." takes the ExecuteNonQuery branch.
            dbAdapter = New OracleDataAdapter

            ' The match ignores case and leading whitespace, so only text beginning with
            ' "select" is filled into the DataSet; anything else runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "^\s*select", RegexOptions.IgnoreCase) Then
                lIsNonquery = False

                dbAdapter.SelectCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)

                ' If the fill produces no table, AffectedRecords keeps its value from the previous
                ' call.
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                ' The UpdateCommand slot only holds the command, which is run directly below
                ' rather than through the adapter's Update.
                dbAdapter.UpdateCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If

            ' ExecuteNonQuery can return -1, so a negative count is reported as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            secondTime = Now

            diffResult = secondTime.Subtract(firstTime)
            lLastTimeDuration = CInt(diffResult.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Errore durante la query: " & ex.Message
            Exit Function
        End Try

        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Functionality coming soon!"
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the DataSet from the most recent select; a later non-select query leaves it
    ''' unchanged.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and indexed together. The loop runs over colName, so the type, size,
    ''' value and direction arrays must be at least that long; the output loop runs over
    ''' colDirection and also reads colName and colVariable.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, _
                                       ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim mySP As OracleCommand
        Dim firstTime As Date
        Dim secondTime As Date
        Dim j As Integer, k As Integer
        Dim OldParam As String

        Try
            Dim TypeParam As OracleDbType
            Dim diffResult As TimeSpan

            lLastTimeDuration = 0

            firstTime = Now

            mySP = New OracleCommand(colSPname, dbCon)
            mySP.CommandType = CommandType.StoredProcedure

            For k = 0 To colName.Length - 1
                ' Every type name other than "String", "Integer" and "Numeric" must match an
                ' OracleDbType member name exactly, or Enum.Parse throws.
                Select Case colType(k)
                    Case "String"
                        TypeParam = OracleDbType.Varchar2
                    Case "Integer"
                        TypeParam = OracleDbType.Int32
                    Case "Numeric"
                        TypeParam = OracleDbType.Decimal
                    Case Else
                        TypeParam = DirectCast([Enum].Parse(GetType(OracleDbType), colType(k)), OracleDbType)
                End Select

                mySP.Parameters.Add(colName(k), TypeParam, Convert.ToInt32(colSize(k)))
                ' Enum.Parse takes a ParameterDirection name such as "Input", "Output",
                ' "InputOutput" or "ReturnValue".
                mySP.Parameters(colName(k)).Direction = DirectCast([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(k)), System.Data.ParameterDirection)

                If colDirection(k) = "Input" Then
                    LogMessage("Aggiunto parametro: " & colName(k) & "=" & colValue(k), LogMessageEnum.eNormal, gAutoLog)

                    OldParam = colType(k)

                    ' Only the listed type names set a Value. For example, an Input parameter
                    ' typed "Varchar2" gets past the type mapping above but is sent with no value.
                    Select Case OldParam
                        Case "Char"
                            mySP.Parameters(colName(k)).Value = colValue(k)
                        Case "Date"
                            ' Convert.ToDateTime parses with the current culture, so the date text
                            ' must follow that format.
                            mySP.Parameters(colName(k)).Value = Convert.ToDateTime(colValue(k))
                        Case "Numeric"
                            mySP.Parameters(colName(k)).Value = CType(colValue(k), Decimal)
                        Case "Double"
                            mySP.Parameters(colName(k)).Value = CType(colValue(k), Double)
                        Case "Integer"
                            mySP.Parameters(colName(k)).Value = Convert.ToInt32(colValue(k))
                        Case "Long"
                            mySP.Parameters(colName(k)).Value = Convert.ToInt64(colValue(k))
                        Case "String"
                            mySP.Parameters(colName(k)).Value = colValue(k)
                    End Select
                End If
            Next k

            lIsNonquery = True

            ' This command has no Transaction set, unlike those Query builds.
            lAffectedRecords = mySP.ExecuteNonQuery

            secondTime = Now

            diffResult = secondTime.Subtract(firstTime)

            lLastTimeDuration = CInt(diffResult.TotalMilliseconds)

            ' Only parameters with direction exactly "Output" are read back into user variables;
            ' "InputOutput" and "ReturnValue" results are not copied.
            For j = 0 To colDirection.Length - 1
                If colDirection(j) = "Output" Then
                    LogMessage("Parametro restituito: " & colName(j) & "=" & mySP.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(j), mySP.Parameters(colName(j)).Value.ToString())
                End If
            Next j
        Catch ex As Exception
            ' On failure no output variables are set.
            lErrorMessage = "Errore eseguendo la stored procedure: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server info messages go to the log only while this flag is set.
        If gDatabaseShowInfoMessage Then
            LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
