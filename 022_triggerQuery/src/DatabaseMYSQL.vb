' Wraps one MySQL connection: callers set server, credentials, database and timeouts through
' write-only properties, call Open, then run statements with Query or RunStoredProcedure and read
' the outcome through the read-only properties and ReadDataset. Of the methods, only
' CommitTransaction lets an exception out; the others record the text in ErrorMessage and return
' False or simply return, so callers check the result before trusting AffectedRecords or the
' DataSet. A transaction started with BeginTransaction is attached to every later Query command
' until a commit or rollback clears it. Open, Query and RunStoredProcedure each reset LastDuration
' to 0 and set it in milliseconds on success.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseMYSQL
    ''' <summary>
    ''' Replaced on every Open and Nothing before the first one, so the schema properties and
    ''' Connection depend on Open having run.
    ''' </summary>
    Private dbCon As MySqlConnection
    ''' <summary>
    ''' Nothing when no transaction is active; Query copies it onto each command, so Nothing means
    ''' the command runs outside a transaction.
    ''' </summary>
    Private dbTrans As MySqlTransaction
    Private dbAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Replaced only by SELECT queries; a later non-query leaves it untouched, so ReadDataset can
    ''' still return an earlier SELECT's rows.
    ''' </summary>
    Private dbDataset As DataSet

    ''' <summary>
    ''' Both timeouts are built into the connection string by Open, and the query timeout is also
    ''' set on each Query command.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Set by Open alone: True after a successful open, False after a failed one.
    ''' </summary>
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String

    Private lErrorMessage As String
    ''' <summary>
    ''' Holds the first result table's row count for a SELECT, or the ExecuteNonQuery count
    ''' otherwise.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer

    ''' <summary>
    ''' Set by BeginTransaction, cleared by commit, rollback and Open.
    ''' </summary>
    Private lTransaction As Boolean

    ' READ-ONLY prop's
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

    Public ReadOnly Property SchemaTables() As System.Data.DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As System.Data.DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' Only the third restriction, the table name, is filled; the Nothing entries leave
                ' catalog, schema and column unfiltered.
                Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As MySqlConnection
        Get
            ' Hands out the live connection itself, so callers share it with this class; Nothing
            ' before the first Open.
            Connection = dbCon
        End Get
    End Property


    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property

    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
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

    ' // Task 2667 (ver 7.5.9)
    Public Sub BeginTransaction()
        ' The Sub returns nothing, so a failure shows only in ErrorMessage; dbTrans then keeps
        ' whatever it held before.
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True

        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' With no active transaction dbTrans is Nothing, and the resulting exception is recorded and
    ''' rethrown just like a failed commit.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try
        ' A failed commit is passed to the caller; the flag is cleared only after a successful one.
        lTransaction = False
        dbTrans = Nothing
    End Sub

    ''' <summary>
    ''' Errors are only recorded; the state is cleared either way, so later queries run without a
    ''' transaction even after a failed rollback.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try

        lTransaction = False
        dbTrans = Nothing
    End Sub

    ''' <summary>
    ''' Builds a connection string, closes any earlier connection, and opens a new one; returns True
    ''' and sets isOpen only on success.
    ''' </summary>
    Public Function Open() As Boolean
        Dim Started As DateTime
        ' // Task 2667 (ver 7.5.9)
        lTransaction = False
        Try
            Dim conStr As String

            Dim nPort As String
            Dim nServer As String
            Dim elapsed As TimeSpan

            Started = Now()
            lLastTimeDuration = 0

            ' server must be seperated like SERVER:PORT (colon seperated)

            nPort = ""
            nServer = lServer
            ' Example: "host:3307" gives server "host" and port "3307"; with "a:b:c" only the
            ' first two parts are used.
            If lServer.Contains(":") Then
                nServer = lServer.Split(Chr(58))(0)
                nPort = lServer.Split(Chr(58))(1)
            End If

            ' The builder quotes values that contain separators, so a password holding a semicolon
            ' stays a single value.
            Dim conParts As New System.Data.Common.DbConnectionStringBuilder From {{"server", nServer}, {"user id", lUsername}, {"password", lPassword}, {"database", lDatabase}}
            ' The trailing semicolon is needed because port and timeouts are then appended by
            ' plain concatenation.
            conStr = conParts.ConnectionString & ";"
            If nPort <> "" Then
                conStr = String.Concat(conStr, "port=", nPort, ";")
            End If

            ' Five elements, indexes 0 to 4. With timeouts 15 and 30 the string ends
            ' "...;Connection Timeout=15;Default Command Timeout=30".
            Dim timeoutParts(4) As String
            timeoutParts(0) = conStr
            timeoutParts(1) = "Connection Timeout="
            timeoutParts(2) = dbConnectTimeout.ToString
            timeoutParts(3) = ";Default Command Timeout="
            timeoutParts(4) = dbQueryTimeout.ToString
            conStr = String.Concat(timeoutParts)

            ' Closing first stops a repeated Open from leaving the previous connection open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New MySqlConnection(conStr)
            dbCon.Open()
            elapsed = Now.Subtract(Started)
            ' Elapsed time in whole milliseconds, hours included; 1 h 2 min 3.5 s gives 3723500.
            lLastTimeDuration = CInt(elapsed.TotalMilliseconds)

        Catch ex As Exception
            ' Errors from both building and opening the connection end up here.
            lErrorMessage = "ConnectionString: " & ex.Message
            ' A failure after the reset above leaves LastDuration at 0.
            lOpen = False
            Open = False
            Exit Function

        End Try

        lOpen = True
        Open = True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim Started As DateTime
        Dim elapsed As TimeSpan
        Try
            lLastTimeDuration = 0

            Started = Now()
            ' Modfied 18202 - # of records found
            '   If it's a select command use a MySQLDataAdapter & Dataset
            '   else use Command & ExecuteNonQuery
            dbAdapter = New MySqlDataAdapter

            ' SELECT may be in any case, preceded only by whitespace and followed by whitespace.
            ' Other text takes the ExecuteNonQuery branch and fills no DataSet. The rest of the
            ' text may span lines.
            If Regex.IsMatch(sqlQuery, "^\s*(?i:SELECT)\s(?s:.*)$") Then
                ' for Select statements
                lIsNonquery = False
                ' The command uses the connection Open created and the timeout set per command.
                dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet
                ' Fill runs every result set of the batch, adding one table per result.
                dbAdapter.Fill(dbDataset)

                ' Only the first result table is counted when a batch returns several, and none
                ' counts 0.
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                ' /for Select statements
                ' for Non-select statements
                lIsNonquery = True

                ' make it just like the code for RunStoredProcedure
                dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' UpdateCommand only holds the command; it runs directly through ExecuteNonQuery,
                ' not through the adapter's Update.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If

            ' ExecuteNonQuery gives -1 for statements without a row count; this turns it into 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            elapsed = Now.Subtract(Started)
            ' Same millisecond formula as in Open.
            lLastTimeDuration = CInt(elapsed.TotalMilliseconds)

        Catch ex As Exception
            ' Values set before the failure remain, e.g. a failing Fill leaves isNonQuery False
            ' and AffectedRecords unchanged.
            lErrorMessage = "(Query): " & ex.Message
            Query = False
            Exit Function
        End Try

        Return True

    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails, with this message in ErrorMessage.
        lErrorMessage = "XML format not supported for Oracle Database"
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        ' Nothing until the first successful SELECT.
        Return dbDataset
    End Function

    ''' <summary>
    ''' The column arrays are parallel and read by position; the input loop runs over colName's
    ''' length and the output loop over colDirection's, so the others must be at least as long.
    ''' Sizes must be numeric text for Convert.ToInt32.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                        ByVal colName() As String, _
                                        ByVal colType() As String, _
                                        ByVal colSize() As String, _
                                        ByVal colValue() As String, _
                                        ByVal colDirection() As String, _
                                        ByVal colVariable() As String) As Boolean

        ' For data type, see http://dev.mysql.com/doc/dotnet/en/MySqlCommand.html

        '// spName  - Name of the stored procedure
        '// colname - Parameter name list
        '// coltype - Parameter data type list
        '// colsize - Parameter data size list
        '// colvalue- Parameter value, input & output list
        '// coldirection - Parameter direction list
        '//

        Dim dbCmd As MySqlCommand
        Dim I As Integer
        Dim MyDBtype As MySqlDbType
        Dim Started As DateTime
        Dim elapsed As TimeSpan

        Try
            lLastTimeDuration = 0

            Started = Now()

            dbCmd = New MySqlCommand(colSPname, dbCon)
            dbCmd.CommandType = CommandType.StoredProcedure

            ' First create the needed parameters,
            ' not much more to it than Name, Datatype and Size
            For I = 0 To colName.Length - 1
                ' determine the MySQL datatype
                Select Case colType(I)
                    ' IntType maps straight to Int32; any other name must exactly match a
                    ' MySqlDbType member, since Enum.Parse here is case-sensitive, or it throws
                    ' and the call fails.
                    Case modCommon.Datatypes.IntType
                        MyDBtype = MySqlDbType.Int32
                    Case Else
                        MyDBtype = CType([Enum].Parse(GetType(MySqlDbType), colType(I)), MySqlDbType)
                        ' -----------------------------------------------------------------------
                        ' Catches DateTime, VarChar, varbinary, int32, Float (single prec), Real, DoubleP etc...
                        ' -----------------------------------------------------------------------

                End Select
                ' Add the parameter to the command

                dbCmd.Parameters.Add(colName(I), MyDBtype, Convert.ToInt32(colSize(I)))
                ' Direction text is parsed as a ParameterDirection name such as "Input", "Output"
                ' or "InputOutput".
                dbCmd.Parameters(colName(I)).Direction = CType([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(I)), ParameterDirection)

                ' Only parameters whose direction equals ParameterDirEnum.Input get a value here;
                ' a type not listed below also leaves the value unset.
                If colDirection(I) = modCommon.ParameterDirEnum.Input Then
                    LogMessage("Stored SP " & colName(I) & " (INPUT) set to " & colValue(I), LogMessageEnum.eNormal, gAutoLog)
                    ' Bind the input value
                    Select Case colType(I)
                        Case modCommon.Datatypes.CharType
                            ' Converting a string to Char keeps its first character.
                            dbCmd.Parameters(colName(I)).Value = CType(colValue(I), Char)
                        Case modCommon.Datatypes.DateTimeType
                            dbCmd.Parameters(colName(I)).Value = Convert.ToDateTime(colValue(I))
                        Case modCommon.Datatypes.NumericType
                            dbCmd.Parameters(colName(I)).Value = CType(colValue(I), Decimal)
                        Case modCommon.Datatypes.FloatType
                            dbCmd.Parameters(colName(I)).Value = CType(colValue(I), Double)
                        Case modCommon.Datatypes.IntType
                            ' direct input value
                            dbCmd.Parameters(colName(I)).Value = Convert.ToInt32(colValue(I))
                        Case modCommon.Datatypes.VarCharType
                            dbCmd.Parameters(colName(I)).Value = colValue(I)
                        Case modCommon.Datatypes.DoublePrecType
                            ' Here the text is passed on as it is, without conversion.
                            dbCmd.Parameters(colName(I)).Value = colValue(I)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' Unlike Query, the count is stored without clamping, so a -1 result stays -1.
            lAffectedRecords = dbCmd.ExecuteNonQuery
            ' Now scroll through the parameters and check for any values we need
            Dim p As Integer
            Dim Ended As DateTime
            Ended = Now()
            elapsed = Ended.Subtract(Started)
            ' Timing stops before output values are read, so logging and SetUserVar are not
            ' counted.
            lLastTimeDuration = CInt(elapsed.TotalMilliseconds)

            For p = 0 To colDirection.Length - 1
                ' Output values are read after execution, when the command has filled them in, and
                ' each is stored as a string through SetUserVar.
                If colDirection(p) = modCommon.ParameterDirEnum.Output Then
                    LogMessage("Parameter " & colName(p) & " (OUTPUT)" & " = " & dbCmd.Parameters(colName(p)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(p), Convert.ToString(dbCmd.Parameters.Item(colName(p)).Value))
                End If
            Next

        Catch ex As Exception
            ' Bad type, direction, size or value text and execution errors all arrive here;
            ' parameters logged before the failure stay logged.
            lErrorMessage = "RunSP: " & ex.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        Return True

    End Function

End Class
