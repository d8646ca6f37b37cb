' Wraps one ODP.NET Oracle connection for the host program. Open builds a non-pooled connection
' from the DataSource, Username, Password and ConnectionTimeout values, so those setters must run
' first. Query, RunStoredProcedure and the transaction methods then all use that connection. No
' public operation throws: each catches the exception, stores its text for ErrorMessage and
' returns False or simply returns. Callers read LastDuration, AffectedRecords, isNonQuery and
' ReadDataset right after a call, because the next call overwrites them.
Option Strict Off
Option Explicit On

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE

    'Connection Object
    Dim WithEvents dbCon As Oracle.DataAccess.Client.OracleConnection

    'Transaction Object
    Dim dbTrans As Oracle.DataAccess.Client.OracleTransaction

    'Data Adapter Object
    Dim dbAdapter As Oracle.DataAccess.Client.OracleDataAdapter

    'Datatable Object
    Dim dbDataset As System.Data.DataSet

    'Connection Timeout Value
    Dim dbConnectTimeout As Integer

    'Query Timeout Value
    Dim dbQueryTimeout As Integer

    'Local copy of open state
    Dim lOpen As Boolean

    'Local copy of datasource
    Dim lDataSource As String

    'Local copy of username
    Dim lUsername As String

    'Local copy of password
    Dim lPassword As String

    'Last error message
    Dim lErrorMessage As String

    'Last amount of affectedd records
    Dim lAffectedRecords As Integer

    'This is a non query if TRUE
    Dim lIsNonquery As Boolean

    'Last duration in milliseconds
    Dim lLastTimeDuration As Integer

    'Transaction started
    Dim lTransaction As Boolean

    Public ReadOnly Property LastDuration() As Integer
        Get
            ' This is reset to 0 at the start of each timed call, so after a failure it reads 0
            ' rather than a stale value.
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
            ' Negative counts are stored as 0. After a select that returns no table, this keeps
            ' the previous call's value.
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
            ' Before the first Open, dbCon is Nothing, so reading this property raises an
            ' exception instead of returning a table.
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                ' The Columns restriction array is owner, table name, column name. Only the table
                ' slot is filled, so columns of that table in every schema are returned.
                Return dbCon.GetSchema("Columns", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property


    Public ReadOnly Property Connection() As Oracle.DataAccess.Client.OracleConnection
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

    ''' <summary>
    ''' This becomes True only after a successful Open, and False again when an Open fails.
    ''' </summary>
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
            ' When this fails, dbTrans keeps whatever object it held before, and only the error
            ' text records the failure.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch excErr As Exception
            lErrorMessage = excErr.Message
            lTransaction = False
        End Try

    End Sub

    Public Sub CommitTransaction()
        Try
            ' Calling this with no transaction ever begun fails on the Nothing reference, and the
            ' error ends up in ErrorMessage.
            dbTrans.Commit()
        Catch excErr As Exception
            lErrorMessage = excErr.Message
        End Try
        ' The flag is cleared whether or not the commit succeeded.
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch excErr As Exception
            lErrorMessage = excErr.Message
        End Try
        ' As with commit, the flag is cleared even if the rollback raised an error.
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim dtStartTime As Date
        Dim dtEndTime As Date
        Dim tTimeDiff As System.TimeSpan


        Try
            lLastTimeDuration = 0

            dtStartTime = Now()
            ' Any earlier connection is closed before being replaced, so calling Open twice leaves
            ' only one physical connection.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Connect Timeout is in seconds and stays 0 unless ConnectionTimeout was set. With
            ' pooling off, every Open creates a fresh server session.
            dbCon = New Oracle.DataAccess.Client.OracleConnection("data source=" & lDataSource & ";user id=" & lUsername & ";password=" & lPassword & "; Connect Timeout=" & dbConnectTimeout.ToString & "; pooling=false")
            dbCon.Open()
            dtEndTime = Now()

            'Determine the connection's duration and calculate the difference between starting- and ending time
            tTimeDiff = dtEndTime.Subtract(dtStartTime)
            ' Example: a start at 10:00:00.000 and an end at 10:00:01.250 give a TimeSpan of 1.25
            ' s, which is stored as 1250.
            lLastTimeDuration = CInt(tTimeDiff.TotalMilliseconds)
        Catch excErr As Exception
            lErrorMessage = "Error in connection: " & excErr.Message
            lOpen = False
            ' lOpen goes False here but is not touched by any close, so it only reflects the
            ' outcome of the latest Open.
            Open = False
            Exit Function
        End Try

        ' This is reached only when the connection opened.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dtStartTime As Date
        Dim tTimeDiff As TimeSpan


        Try
            lLastTimeDuration = 0

            dtStartTime = Now()

            dbAdapter = New Oracle.DataAccess.Client.OracleDataAdapter
            ' The plain words only match in lower case, anywhere in the text; the inline (?i:)
            ' group adds case-insensitive "insert into" and "delete from". So "DELETE FROM t" is a
            ' non-query, and "select * from t" is filled into a DataSet.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "update|insert|delete|create|(?i:insert into|delete from)") = False Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' If no transaction was begun, dbTrans is Nothing and the command runs outside any
                ' transaction.
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New System.Data.DataSet
                ' A fresh DataSet is built on each select, so ReadDataset returns only the latest
                ' select's result. Non-query calls leave it unchanged.
                dbAdapter.Fill(dbDataset)

                If dbDataset.Tables.Count > 0 Then 'OK, result has been returned
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                dbAdapter.UpdateCommand = New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' The adapter only serves as a holder here; the statement runs directly through
                ' ExecuteNonQuery, whose row count goes into AffectedRecords.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If
            ' ExecuteNonQuery reports -1 for statements with no row count, such as DDL, and this
            ' turns that into 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            'Determine the query's duration and calculate the difference between starting- and ending time
            tTimeDiff = Now.Subtract(dtStartTime)
            lLastTimeDuration = CInt(tTimeDiff.TotalMilliseconds)

        Catch excErr As Exception
            lErrorMessage = "Error executing query: " & excErr.Message
            Query = False
            Exit Function
        End Try

        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails: the file argument is ignored, and the message is the only result.
        lErrorMessage = "Not supported in .NET"
        XMLoutput = False

    End Function

    Public Function ReadDataset() As Data.DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The seven arrays are parallel, one entry per parameter, and each index is read from every
    ''' array. Names are matched exactly as written for types and directions. The loop length comes
    ''' from colName, so shorter companion arrays raise an index error, which is caught.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbStoredPRoc As Oracle.DataAccess.Client.OracleCommand
        Dim dbCounter As Integer
        Dim dbType As Oracle.DataAccess.Client.OracleDbType
        Dim dtStartTime As Date
        Dim tTimeDiff As TimeSpan
        Dim dCount As Integer


        Try
            lLastTimeDuration = 0

            dtStartTime = Now()
            dbStoredPRoc = New Oracle.DataAccess.Client.OracleCommand(colSPname, dbCon)
            dbStoredPRoc.CommandType = System.Data.CommandType.StoredProcedure

            For dbCounter = 0 To colName.Length - 1
                Select Case colType(dbCounter)
                    ' "Boolean" has no OracleDbType of that name, so it is sent as Int32. Since it
                    ' has no case in the value Select below, an input Boolean gets no value.
                    Case "Boolean" : dbType = Oracle.DataAccess.Client.OracleDbType.Int32
                    ' Enum.Parse returns Object; Option Strict Off allows the implicit conversion
                    ' to OracleDbType. An unknown name raises an exception that ends the whole
                    ' call.
                    Case Else : dbType = System.Enum.Parse(GetType(Oracle.DataAccess.Client.OracleDbType), colType(dbCounter))
                End Select

                ' The size string must be numeric. For example, "50" becomes 50, while "abc"
                ' throws and is caught below.
                dbStoredPRoc.Parameters.Add(colName(dbCounter), dbType, Convert.ToInt32(colSize(dbCounter)))
                ' The direction text must be a ParameterDirection name: Input, Output, InputOutput
                ' or ReturnValue.
                dbStoredPRoc.Parameters(colName(dbCounter)).Direction = System.Enum.Parse(GetType(System.Data.ParameterDirection), colDirection(dbCounter))

                ' Only exact "Input" parameters receive values; InputOutput parameters are
                ' declared but left without a value.
                If colDirection(dbCounter) = "Input" Then
                    LogMessage("Param '" & colName(dbCounter) & "' set to '" & colValue(dbCounter), LogMessageEnum.eNormal, gAutoLog)

                    Select Case colType(dbCounter)
                        Case "Char" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = colValue(dbCounter)
                        Case "Date" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = Convert.ToDateTime(colValue(dbCounter))
                        Case "Decimal" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = CDec(colValue(dbCounter))
                        Case "Double" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = CDbl(colValue(dbCounter))
                        Case "Int32" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = Convert.ToInt32(colValue(dbCounter))
                        ' "LongInt" values pass through Convert.ToInt32, so numbers beyond the
                        ' Int32 range throw.
                        Case "LongInt" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = Convert.ToInt32(colValue(dbCounter))
                        Case "VarChar2" : dbStoredPRoc.Parameters(colName(dbCounter)).Value = colValue(dbCounter)
                    End Select
                End If

            Next

            lIsNonquery = True
            lAffectedRecords = dbStoredPRoc.ExecuteNonQuery

            'Determine the query's duration and calculate the difference between starting- and ending time
            Dim dtEndTime As Date = Now()
            tTimeDiff = dtEndTime.Subtract(dtStartTime)
            lLastTimeDuration = CInt(tTimeDiff.TotalMilliseconds)

            ' Only "Output" parameters are copied back through SetUserVar, in array order. If one
            ' fails, variables set earlier in this loop remain set even though the call returns
            ' False.
            For dCount = 0 To colDirection.Length - 1
                If colDirection(dCount) = "Output" Then
                    LogMessage("Param '" & colName(dCount) & "' set to '" & dbStoredPRoc.Parameters(colName(dCount)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(dCount), dbStoredPRoc.Parameters(colName(dCount)).Value.ToString())
                End If
            Next

        Catch excErr As Exception
            lErrorMessage = "Error executing query: " & excErr.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        Return True

    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' The server message is passed to LogMessage only while the global
        ' gDatabaseShowInfoMessage is True; otherwise it is dropped.
        If gDatabaseShowInfoMessage = True Then LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
