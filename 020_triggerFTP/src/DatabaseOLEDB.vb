' Wraps one OLE DB connection whose connection string comes from DataSource and which Open
' creates, closing any earlier one first. Query sends SELECT text to a DataSet, read back through
' ReadDataset, and all other text to ExecuteNonQuery. RunStoredProcedure builds a parameter list
' from parallel arrays and copies output values into user variables through modFTP.SetUserVar.
' Every command joins the transaction held in dbTrans once BeginTransaction has succeeded.
' Failures are caught and kept in ErrorMessage and reported as False, so callers must check the
' Boolean results.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text.RegularExpressions
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseOLEDB

    ''****************************
    ''** Private variables
    ''****************************
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Nothing until BeginTransaction succeeds, and commands given Nothing here run outside any
    ''' transaction.
    ''' </summary>
    Private dbTrans As OleDbTransaction
    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet
    ''' <summary>
    ''' Query copies dbQueryTimeout into CommandTimeout; left at its default of 0, ADO.NET waits
    ''' with no limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    ''' <summary>
    ''' Only Open sets this flag: True after a connect that succeeds, False after one that fails.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True only from a successful BeginTransaction until CommitTransaction or RollbackTransaction,
    ''' which clear it even when their own call fails.
    ''' </summary>
    Private lTransaction As Boolean

    ''''''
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


    ''''''
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property


    ''''''
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' The restriction array fills catalog, schema, table name and table type, so only the
            ' type slot filters and rows of type "TABLE" are returned.
            Return dbCon.GetSchema(Data.OleDb.OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    ''''''
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(Data.OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                ' Only the third slot (table name) is restricted, so columns of that table are
                ' returned from any catalog or schema.
                Return dbCon.GetSchema(Data.OleDb.OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property


    ''''''
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    ''''''
    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            ' Replace compares case-sensitively by default, so only this exact uppercase provider
            ' token is rewritten and other spellings pass through unchanged.
            lDataSource = Replace(Value, "PROVIDER=MSDAORA", "PROVIDER=OraOLEDB.Oracle")
        End Set
    End Property

    ''''''
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    ''''''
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

    ''''''
    Public Sub BeginTransaction()
        Try
            ' Throws if the connection is not open; the catch keeps the message, and dbTrans keeps
            ' whatever it held before.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''''''
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub


    ''''''
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub


    ''''''
    Public Function Open() As Boolean
        Dim startTime As DateTime
        Try
            lLastTimeDuration = 0
            startTime = Now
            ' Assigning a new connection to the WithEvents field also moves the InfoMessage
            ' handler below onto it.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(lDataSource)
            dbCon.Open()
            Dim diff As TimeSpan = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3.456 s gives 123456.
            lLastTimeDuration = CInt(diff.TotalMilliseconds)
        Catch ex As Exception
            ' On failure LastDuration stays 0, because it was reset before the attempt.
            lErrorMessage = "Failed to open connection to database: " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function


    ''''''
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim startTime As DateTime
        Try
            lLastTimeDuration = 0
            startTime = Now
            dbAdapter = New OleDbDataAdapter()
            '/* Check if SQL Query is a SELECT statement */
            If Regex.IsMatch(sqlQuery, "^\s*SELECT", RegexOptions.IgnoreCase) = False Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery returns -1 for statements that touch no rows, such as DDL; the
                ' check below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill adds one DataTable per result set, and AffectedRecords counts only the rows
                ' of the first.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            ' A CREATE TABLE returns -1 here, so AffectedRecords becomes 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            Dim diff As TimeSpan = Now.Subtract(startTime)
            lLastTimeDuration = CInt(diff.TotalMilliseconds)
        Catch ex As Exception
            ' The error path returns before timing, so LastDuration stays 0; dbDataset is replaced
            ' only in the SELECT branch and may still hold an earlier result.
            lErrorMessage = "Query Error: " & ex.Message
            Return False
        End Try
        Return True
    End Function


    ''''''
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Hmmm. Not implemented yet."
        Return False
    End Function


    ''''''
    Public Function ReadDataset() As DataSet
        ' Returns the DataSet of the latest SELECT run through Query, or Nothing if none has run.
        Return dbDataset
    End Function


    ''''''
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        ' The arrays are parallel: index k of name, type, size, value, direction and variable
        ' describe one parameter. colName sets the count, and the others must be at least as long.
        Dim dbCommand As OleDbCommand
        Dim startTime As DateTime
        Dim counter As Integer
        Dim dataTypeParameter As OleDb.OleDbType
        Dim i As Integer
        Try
            lLastTimeDuration = 0
            '/* Initial dBase values */
            startTime = Now
            '/* Set dbCommand object and set command parameters */
            dbCommand = New OleDbCommand(colSPname, dbCon)
            dbCommand.CommandType = CommandType.StoredProcedure
            ' OLE DB binds stored procedure parameters by position rather than name, so the array
            ' order must match the procedure's parameter order.
            dbCommand.Transaction = dbTrans
            '/* Loop through array of given parameters */
            For counter = 0 To colName.Length - 1
                '/* Convert given data type parameter to OleDb data type (OleDbType) */
                If colType(counter) = Nothing Then
                    ' In VB a string equals Nothing when it is Nothing or "", so a blank type
                    ' becomes OleDbType.Integer.
                    dataTypeParameter = OleDbType.Integer
                Else
                    ' Enum.Parse accepts an OleDbType member name such as "VarChar" or its number,
                    ' matching case exactly, and throws otherwise.
                    dataTypeParameter = CType([Enum].Parse(GetType(OleDbType), colType(counter)), OleDb.OleDbType)
                End If
                ' Convert.ToInt32 turns a Nothing size into 0 but throws on text that is not a
                ' number.
                dbCommand.Parameters.Add(colName(counter), dataTypeParameter, Convert.ToInt32(colSize(counter)))
                '/* Convert given data direction parameter to parameter direction (ParameterDirection) */
                dbCommand.Parameters(colName(counter)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(counter)), ParameterDirection)

                '/* Add stored procedure input values */
                If dbCommand.Parameters(colName(counter)).Direction = ParameterDirection.Input Then
                    ' Only parameters whose direction is Input get a value; other directions are
                    ' left unset before execution.
                    LogMessage("Running proc: " & colName(counter) & " : Value -> " & colValue(counter), LogMessageEnum.eNormal, gAutoLog)
                    Select Case colType(counter)
                        Case "oraDBtypeChar"
                            dbCommand.Parameters(colName(counter)).Value = colValue(counter)
                        Case "oraDBtypeDate"
                            ' The date text is parsed with the current culture's format rules.
                            dbCommand.Parameters(colName(counter)).Value = Convert.ToDateTime(colValue(counter))
                        Case "oraDBtypeDecimal"
                            dbCommand.Parameters(colName(counter)).Value = CDec(colValue(counter))
                        Case "oraDBtypeFloat"
                            dbCommand.Parameters(colName(counter)).Value = CDbl(colValue(counter))
                        Case "oraDBtypeInteger"
                            dbCommand.Parameters(colName(counter)).Value = Convert.ToInt32(colValue(counter))
                        Case "oraDBtypeVarchar2"
                            dbCommand.Parameters(colName(counter)).Value = Convert.ToInt32(colValue(counter))
                        Case "oraDBtypeVarchar"
                            dbCommand.Parameters(colName(counter)).Value = colValue(counter)
                        Case Else
                            ' Type names not listed above pass the value on as the raw string.
                            dbCommand.Parameters(colName(counter)).Value = colValue(counter)
                    End Select
                End If
            Next counter
        Catch ex As Exception
            ' Any failure while building parameters returns here, so the procedure is never
            ' executed.
            lErrorMessage = "RunStoredProcedure Error: " & ex.Message
            Return False
        End Try

        Try
            ' Now you can run the stored procedure
            lIsNonquery = True

            ' Unlike Query, this result is not raised from -1 to 0, so AffectedRecords can read -1
            ' after a procedure call.
            lAffectedRecords = dbCommand.ExecuteNonQuery()

            Dim endTime As DateTime = Now
            Dim diff As TimeSpan = endTime.Subtract(startTime)
            lLastTimeDuration = CInt(diff.TotalMilliseconds)

            '/* Loop through array of parameters and display the values */
            For i = 0 To colDirection.Length - 1
                ' Only Output parameters are copied back, each to the user variable named at the
                ' same index in colVariable.
                If dbCommand.Parameters(colName(i)).Direction = ParameterDirection.Output Then
                    LogMessage("Returned param: " & colName(i) & " : Value -> " & dbCommand.Parameters(colName(i)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    ' A DBNull output is stored as an empty string.
                    modFTP.SetUserVar(colVariable(i), Convert.ToString(dbCommand.Parameters(colName(i)).Value))
                End If
            Next i
        Catch ex As Exception
            lErrorMessage = "RunStoredProcedure Error: " & ex.Message
            Return False
        End Try
        Return True

    End Function

    ''''''
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider info messages are logged only while the global switch in modDatabaseObjects is
        ' on.
        If modDatabaseObjects.gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
