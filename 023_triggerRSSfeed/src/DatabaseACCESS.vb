Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseACCESS
    Private WithEvents dbCon As OdbcConnection
    Private dbAdapter As OdbcDataAdapter
    Private dbTrans As OdbcTransaction
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean ' Connection Status
    Private lMDB As String ' ODBC dataSource
    Private lErrorMessage As String ' Last Error Message
    Private lAffectedRecords As Integer ' Last Number of Affected Records
    Private lIsNonquery As Boolean 'Last queey is a select or not.
    Private lLastTimeDuration As Integer 'Query Time Duration
    Private lTransaction As Boolean

    ' Last Query Time Duration
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    ' Last query is a select or not
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    ' Last affected records
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property
    ' Last Error Messgage
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ' All Given ODBC db tables' SchemaInfomation
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' GetSchema needs an open connection and throws otherwise.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    ' Give given table's Schema Information
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                ' An empty name returns the columns of every table.
                Return Connection.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' ODBC column restrictions are catalog, schema, table and column; only the table
                ' is filtered.
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    ' OpenDBC Connection Accessor
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
    ' Set ODBC dataSource
    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lMDB = value
        End Set
    End Property
    ' Connection Status
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    ' Set Connection Timeout
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    ' Set Query Timeout
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
    'Create a new transaction for upcommling tasks
    Public Sub BeginTransaction()
        Try
            ' Requires an open connection; on failure the message is kept and lTransaction stays
            ' False.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub
    'Commit the changes we made in the database, using current transaction
    Public Sub CommitTransaction()
        Try
            ' A failed commit is passed to the caller, and the flag below is cleared only after a
            ' successful one.
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try
        lTransaction = False
    End Sub
    'Cancel the changes we made in the database, using current transaction
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub
    ' Open ODBC Connection
    Public Function Open() As Boolean
        Try
            ' Nothing sets the duration to 0, so a failed call leaves LastDuration at 0.
            lLastTimeDuration = Nothing
            Dim t As Date = Now
            ' Builds a DSN connection string, so Database must be set before Open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection("dsn=" & lMDB & ";")
            ' Set before Open because this timeout applies to establishing the connection.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            Dim duration As TimeSpan = Now.Subtract(t)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(duration.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open Connection Failed with Error: " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function
    ' Run given query to ODBC dataSource
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            lLastTimeDuration = Nothing
            Dim t As Date = Now
            dbAdapter = New OdbcDataAdapter()
            ' The match ignores case and may occur anywhere in the text; only "select" followed by a
            ' blank, tab or line break sends the query to Fill, and everything else runs through
            ' ExecuteNonQuery.
            If Not System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "select\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                ' dbTrans is Nothing until BeginTransaction succeeds, and the command then runs
                ' without a transaction.
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                dbAdapter.Fill(dbDataset)
                ' For a select, AffectedRecords is the row count of the first result table only, or
                ' 0 without one.
                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            End If
            ' to avoid oracle's error when we non-approperiate get the value
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            Dim duration As TimeSpan = Now.Subtract(t)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open Query Failed with Error: " & ex.Message
            Return False
        End Try
        Return True
    End Function
    ' Write current database to XML
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "No Implement"
        Return False
    End Function
    ' Get the return of lastQuery
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function
    'Run Stored Procedure with given parameters
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                ByVal colName() As String, ByVal colType() As String, _
                ByVal colSize() As String, ByVal colValue() As String, _
                ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Try
            lLastTimeDuration = Nothing
            Dim t As Date = Now
            Dim dbComm As New OdbcCommand(colSPname, dbCon)
            dbComm.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbComm.Transaction = dbTrans
            ' All column arrays are parallel and indexed by colName; a shorter array raises an
            ' index error that is caught below.
            For i As Integer = 0 To colName.Length - 1
                ' The text must be an OdbcType member name, and an unknown name throws.
                Dim itemType As OdbcType = [Enum].Parse(GetType(OdbcType), colType(i))
                dbComm.Parameters.Add(colName(i), itemType, Convert.ToInt32(colSize(i)))
                ' Direction text must be a ParameterDirection name; only exactly "Input" and
                ' "InputOutput" get a value and only exactly "Output" and "InputOutput" are copied
                ' back.
                dbComm.Parameters(colName(i)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(i))
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Adding Input Parameter " & colName(i) & " Value: " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    With dbComm.Parameters(colName(i))
                        ' A type name not listed here leaves the parameter value unset.
                        Select Case colType(i)
                            Case "Char"
                                .Value = colValue(i)
                            Case "Date", "DateTime"
                                .Value = Convert.ToDateTime(colValue(i))
                            Case "Decimal", "Numeric"
                                .Value = CType(colValue(i), Decimal)
                            Case "Double"
                                .Value = CDbl(colValue(i))
                            Case "Int"
                                .Value = Convert.ToInt32(colValue(i))
                            Case "VarChar"
                                .Value = colValue(i)
                            Case "UniqueIdentifier"
                                .Value = colValue(i)
                        End Select
                    End With
                End If
            Next
            lIsNonquery = True
            lAffectedRecords = dbComm.ExecuteNonQuery
            Dim duration As TimeSpan = Now.Subtract(t)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)
            ' Output values are only available after ExecuteNonQuery, so they are read in a second
            ' pass.
            For i As Integer = 0 To colDirection.Length - 1
                If colDirection(i) = "Output" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Updating return variable '" & colName(i) & "'=" & dbComm.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    ' Each output value is stored under the user variable name given at the same
                    ' index.
                    SetUserVar(colVariable(i), Convert.ToString(dbComm.Parameters(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "Run stored procedures caused an error : " & ex.Message
            Return False
        End Try
        Return True
    End Function
    Private Sub dbCon_InfoMessage(sender As Object, e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Driver info messages are logged only when gDatabaseShowInfoMessage is set.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
