Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseOLEDB
	
	' The database connection
	Private WithEvents dbCon As OleDbConnection
	' The transaction
	Private dbTrans As OleDbTransaction
	' The adapter between database and dataset
	Private dbAdapter As OleDbDataAdapter
	' The dataset returned when selecting with a query
	Private dbDataset As DataSet
	
	' Timeouts
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	
	
	'--- Control variables
	' Open ?
	Private lOpen As Boolean
	' Datasource string
	Private lDataSource As String
	
	' Last error encountered
	Private lErrorMessage As String
	' Number of records read
	Private lAffectedRecords As Integer
	' Last query run is a non query
	Private lIsNonquery As Boolean
	' Last query duration
	Private lLastTimeDuration As Integer
	
	'Inside transaction?
	Private lTransaction As Boolean
	
	
	' Last query duration
	Public ReadOnly Property LastDuration() As Integer
		Get
			LastDuration = lLastTimeDuration
		End Get
	End Property
	
	' Last command run was a non-query
	Public ReadOnly Property isNonQuery() As Boolean
		Get
			isNonQuery = lIsNonquery
		End Get
	End Property
	
	'Number of affected records
	Public ReadOnly Property AffectedRecords() As Integer
		Get
			AffectedRecords = lAffectedRecords
		End Get
	End Property
	
	'Error Message
	Public ReadOnly Property ErrorMessage() As String
		Get
			ErrorMessage = lErrorMessage
		End Get
	End Property
	
	' DB schema read
	Public ReadOnly Property SchemaTables() As DataTable
		Get
			' Restrictions are catalog, schema, table, type. "TABLE" leaves out views and system
			' tables.
			SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
		End Get
	End Property
	
	' DB schema read
	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
			Else
				' Restrictions are catalog, schema, table, column, so only the table name filters.
				SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
			End If
		End Get
	End Property
	
	
	' Connected to datasource object
	Public ReadOnly Property Connection() As OleDbConnection
		Get
			Connection = dbCon
		End Get
	End Property
	
	' Datasource is used to select the the database accessed
	Public WriteOnly Property DataSource() As String
		Set(ByVal Value As String)
			' Only the exact, case-sensitive text "Persist Security Info=False" is swapped. After
			' Open, the connection string read back from the connection then still holds its
			' password.
			lDataSource = Replace(Value, "Persist Security Info=False", "Persist Security Info=True")
		End Set
	End Property
	
	' Database is open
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
	
	'Begin a transaction
	Public Sub BeginTransaction()
		Try
			' Errors are stored in ErrorMessage and never thrown, so callers must check the
			' transaction state themselves.
			dbTrans = dbCon.BeginTransaction
			lTransaction = True
			Exit Sub
		Catch e As Exception
			lErrorMessage = e.Message
			lTransaction = False
			
			Exit Sub
		End Try
	End Sub
	
	'Commit a transaction
	Public Sub CommitTransaction()
		Try
			dbTrans.Commit()
		Catch e As Exception
			lErrorMessage = e.Message
		End Try
		' The flag is cleared even when Commit fails.
		lTransaction = False
	End Sub
	
	'Cancel a transaction
	Public Sub RollbackTransaction()
		Try
			dbTrans.Rollback()
		Catch e As Exception
			lErrorMessage = e.Message
		End Try
		' The flag is cleared even when Rollback fails.
		lTransaction = False
	End Sub
	
	
	' Open the database to run queries
	Public Function Open() As Boolean
		
		Try
			lLastTimeDuration = 0
			' The loop body runs once. Success reaches Exit Do, and a failure leaves through
			' Catch.
			Do
				Dim StartDate As Date
				StartDate = Now
				' Assigning to the WithEvents field moves the InfoMessage handler to the new
				' connection.
				If dbCon IsNot Nothing Then dbCon.Close()
				dbCon = New OleDbConnection(lDataSource)
				dbCon.Open()
				Dim DiffTime As TimeSpan
				DiffTime = Now.Subtract(StartDate)
				' Elapsed time in whole milliseconds, hours included; 2 min 3.5 s gives 123500.
				lLastTimeDuration = CInt(DiffTime.TotalMilliseconds)
				Exit Do
			Loop 
		Catch e As Exception
			lErrorMessage = "Error opening database: " & e.Message
			lOpen = False
			Open = False
			
			Exit Function
		End Try
		
		'Store open state
		lOpen = True
		
		Open = True
		
	End Function
	
	
	' RunQuery and puts the results in Results and Recordsets
	Public Function Query(ByVal sqlQuery As String) As Boolean
		Dim queryStart As Date
		
		Try
			'Run Query
			lLastTimeDuration = 0
			Do
				queryStart = Now
				' Create a command
				dbAdapter = New OleDbDataAdapter
				
				' Chek if it's a nonquery
				If Not Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^\s*SELECT", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
					lIsNonquery = True

					' Opera a nonquery
					dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
					' CommandTimeout is in seconds, and 0 means no limit.
					dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
					' A command on a connection with a pending transaction must carry that
					' transaction. dbTrans is Nothing until BeginTransaction succeeds.
					dbAdapter.UpdateCommand.Transaction = dbTrans
					lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
				Else
					lIsNonquery = False

					' Create a command
					dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
					dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
					dbAdapter.SelectCommand.Transaction = dbTrans

					'Fill the dataset
					dbDataset = New DataSet
					dbAdapter.Fill(dbDataset)

					'Get the number of read rows
					If dbDataset.Tables.Count > 0 Then
						' With no result table, the count from the previous call is kept.
						lAffectedRecords = dbDataset.Tables(0).Rows.Count
					End If
				End If
				Exit Do
			Loop 
			
			' ExecuteNonQuery returns -1 for statements that report no row count. That value is
			' clamped to 0.
			If lAffectedRecords < 0 Then
				lAffectedRecords = 0
			End If
			
			Dim DiffTime As TimeSpan
			DiffTime = Now.Subtract(queryStart)
			lLastTimeDuration = CInt(DiffTime.TotalMilliseconds)
		Catch e As Exception
			lErrorMessage = "Error running query: " & e.Message
			Query = False
			Exit Function
		End Try
		Query = True
		
	End Function
	
	' Runs the query is saved in XML format
	Public Function XMLoutput(ByVal XMLfile As String) As Boolean
		lErrorMessage = "Function Not Supported"
		XMLoutput = False
	End Function
	
	'Return the dataset read
	Public Function ReadDataset() As DataSet
		' A nonquery does not replace this, so it holds the dataset from the last SELECT.
		ReadDataset = dbDataset
	End Function
	
	'Run a SP
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
		
		Dim dbSP As OleDbCommand = Nothing
		
		Dim StartDate As Date
		
		Try
			
			lLastTimeDuration = 0
			
			'Begin the operation
			Do
				
				' Backup date
				StartDate = Now
				
				' Create command
				dbSP = New OleDbCommand(colSPname, dbCon)
				dbSP.CommandType = CommandType.StoredProcedure
				dbSP.Transaction = dbTrans
				
				' Add parameters
				Dim i As Integer
				Dim type As OleDbType
				' colType, colSize, colValue and colDirection are read by the same index. Each
				' must be at least as long as colName.
				For i = 0 To colName.Length - 1
					
					'convert numeric variable types
					If (colType(i) = "integer") Then
						type = OleDbType.Integer
					ElseIf (colType(i) = "datetime") Then
						type = OleDbType.DBTimeStamp
					Else
						type = CType(System.Enum.Parse(GetType(OleDbType), colType(i), True), OleDbType)
					End If
					
					'Add the parameter
					dbSP.Parameters.Add(colName(i), type, Convert.ToInt32(colSize(i)))
					
					'Establish the direction
					If colDirection(i) = "in" Then
						dbSP.Parameters(colName(i)).Direction = ParameterDirection.Input
					ElseIf colDirection(i) = "out" Then
						dbSP.Parameters(colName(i)).Direction = ParameterDirection.Output
					Else
						dbSP.Parameters(colName(i)).Direction = CType(System.Enum.Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
					End If
					
					If dbSP.Parameters(colName(i)).Direction = ParameterDirection.Input Then
						' Input variable
						LogMessage("Setting param " & colName(i) & " value to " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
						Select Case colType(i)
							Case "char" : dbSP.Parameters(colName(i)).Value = colValue(i)
							Case "datetime" : dbSP.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
							Case "integer" : dbSP.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
							Case "double" : dbSP.Parameters(colName(i)).Value = CDbl(colValue(i))
							Case "numeric" : dbSP.Parameters(colName(i)).Value = CDec(colValue(i))
							Case "single" : dbSP.Parameters(colName(i)).Value = CSng(colValue(i))
							Case "varchar" : dbSP.Parameters(colName(i)).Value = colValue(i)
						End Select
					End If
					
				Next 
				
				'Exit the loop
				Exit Do
				
			Loop 
			
			' End time duration
			lIsNonquery = True
			' Output parameter values are available only after this call completes.
			lAffectedRecords = dbSP.ExecuteNonQuery()
			
			'Add to the last time date
			Dim DiffTime As TimeSpan
			DiffTime = Now.Subtract(StartDate)
			lLastTimeDuration = CInt(DiffTime.TotalMilliseconds)
			
			Dim iParam As Integer
			' This loop runs over colDirection, so colName and colVariable must be at least that
			' long.
			For iParam = 0 To colDirection.Length - 1 'Read the output parameters
				If dbSP.Parameters(colName(iParam)).Direction = ParameterDirection.Output Then
					' Export parameters to variable
					LogMessage("Getting param " & colName(iParam) & " value to " & dbSP.Parameters(colName(iParam)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
					SetUserVar(colVariable(iParam), Convert.ToString(dbSP.Parameters(colName(iParam)).Value))
				End If
			Next 
			
		Catch e As Exception
			
			lErrorMessage = "Error running stored procedure: " & e.Message
			RunStoredProcedure = False
			
			Exit Function
		End Try
		
		RunStoredProcedure = True
		
	End Function
	
	
	' Some info message arrived from the Database
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Info messages are logged only when this flag is set.
		If gDatabaseShowInfoMessage Then
			LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
		End If
	End Sub
End Class
