' Wraps one MySQL connection whose server, credentials and timeouts are set through write-only
' properties before Open builds the connection string and connects. Query sends statements that
' start with SELECT through a data adapter into a kept DataSet, which ReadDataset returns, and
' sends any other statement through ExecuteNonQuery. RunStoredProcedure builds parameters from
' parallel string arrays and copies output values into user variables. Open, Query and
' RunStoredProcedure catch their errors, store the text in ErrorMessage, record elapsed
' milliseconds in LastDuration and return a Boolean, and the commands they run join whatever
' transaction BeginTransaction left in dbTrans.
Option Explicit On
Option Strict On

Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseMYSQL
	' local objects
	Private dbCon As MySqlConnection
	''' <summary>
	''' Query and RunStoredProcedure give their commands this value, so while it is Nothing those
	''' commands run outside any transaction.
	''' </summary>
	Private dbTrans As MySqlTransaction
	Private dbAdapter As MySqlDataAdapter
	Private dbDataset As DataSet
	''' <summary>
	''' Both timeouts are read into the connection string only at Open, so they must be set before
	''' Open to take effect; if never set they stay 0.
	''' </summary>
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer

	' local variabes
	Private lOpen As Boolean
	Private lServer As String
	Private lUsername As String
	Private lPassword As String
	Private lDatabase As String
	Private lErrorMessage As String
	Private lAffectedRecords As Integer
	Private lIsNonquery As Boolean
	Private lLastTimeDuration As Integer
	Private lTransaction As Boolean

	' properties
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
			' Needs a successful Open first, because dbCon is Nothing until then and the call
			' would throw.
			SchemaTables = dbCon.GetSchema("Tables")
		End Get
	End Property

	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				SchemaColumns = dbCon.GetSchema("Columns")
			Else
				' Only the third restriction slot holds the table name, and the slots left as
				' Nothing do not narrow the result.
				SchemaColumns = dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
			End If
		End Get
	End Property

	Public ReadOnly Property Connection() As MySqlConnection
		Get
			Connection = dbCon
		End Get
	End Property

	Public WriteOnly Property Server() As String
		Set(ByVal Value As String)
			lServer = Value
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

	Public Sub BeginTransaction()
		Try
			' Needs an open connection; a failure here does not throw, it only leaves the flag
			' False and the reason in ErrorMessage.
			dbTrans = dbCon.BeginTransaction()
			lTransaction = True
		Catch e As Exception
			lErrorMessage = e.Message
			lTransaction = False
		End Try
	End Sub

	Public Sub CommitTransaction()
		Try
			' The commit error is stored and then rethrown, but Finally still clears dbTrans, so
			' later commands run outside a transaction either way.
			dbTrans.Commit()
		Catch e As Exception
			lErrorMessage = e.Message
			Throw
		Finally
			lTransaction = False
			dbTrans = Nothing
		End Try
	End Sub

	Public Sub RollbackTransaction()
		Try
			' A rollback failure is swallowed, leaving only ErrorMessage to show it.
			dbTrans.Rollback()
		Catch e As Exception
			lErrorMessage = e.Message
		End Try
		lTransaction = False
		dbTrans = Nothing
	End Sub

	Public Function Open() As Boolean
		Dim tStartTime As Date
		Dim tServer As String
		Dim tConnectionString As String
		Dim tPort As String

		' Open connection
		Try
			' No transaction yet
			lTransaction = False
			' Start timing
			lLastTimeDuration = 0
			tStartTime = Now()
			tPort = ""
			tServer = lServer
			' TCP servers have port
			If lServer.Contains(":") Then
				' Example: "db.local:3307" gives server "db.local" and port "3307"; with more
				' colons, only the first two parts are used.
				tServer = lServer.Split(CChar(":"))(0)
				tPort = lServer.Split(CChar(":"))(1)
			End If
			' Setup connection
			Dim tConnectionParts As New System.Data.Common.DbConnectionStringBuilder From {{"Server", tServer}, {"User Id", lUsername}, {"Password", lPassword}, {"Database", lDatabase}}
			tConnectionString = tConnectionParts.ConnectionString & ";"
			If tPort <> "" Then
				tConnectionString = tConnectionString & ";Port=" & tPort
			End If
			' Assign the additional info
			tConnectionString = tConnectionString & ";Connection Timeout=" & dbConnectTimeout.ToString() & ";Default Command Timeout=" & dbQueryTimeout.ToString()
			' Start connection
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New MySqlConnection(tConnectionString)
			dbCon.Open()
			' Copuute delay
			Dim tDuration As System.TimeSpan = Now.Subtract(tStartTime)
			' Elapsed milliseconds, hours included. Example: 1 min 2.345 s gives 62345.
			lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
		Catch ex As Exception
			' Return error
			lErrorMessage = "System error on connection: " & ex.Message
			' If the failure came after the old connection was closed, that connection stays
			' closed.
			lOpen = False
			' On failure lOpen turns False and the reason is kept in ErrorMessage.
			Return False
		End Try
		' Successful
		lOpen = True
		Return True
	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean
		Dim tStartTime As Date
		Dim tDuration As TimeSpan

		' Perform query
		Try
			' Start timing
			lLastTimeDuration = 0
			tStartTime = Now()
			' Create dataAdapter and dataset
			dbAdapter = New MySqlDataAdapter()
			' Example: "  select * from t" and "SELECT\n1" match, but "(select 1)" or a statement
			' starting with WITH goes to ExecuteNonQuery and leaves the previous DataSet in place.
			If Regex.IsMatch(sqlQuery, "(?i)^\s*select\s") Then
				lIsNonquery = False
				' Create the give command
				dbAdapter.SelectCommand = New MySqlCommand(sqlQuery, dbCon)
				dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
				dbAdapter.SelectCommand.Transaction = dbTrans
				' Fill dataset
				dbDataset = New DataSet()
				' Run command
				dbAdapter.Fill(dbDataset)
				' Get number of tuples
				lAffectedRecords = 0
				' Only the first result table is counted, even when the statement returns several.
				If dbDataset.Tables.Count > 0 Then
					lAffectedRecords = dbDataset.Tables.Item(0).Rows.Count
				End If
			Else
				' Create update command
				lIsNonquery = True
				' UpdateCommand only holds the command here; it is executed directly, not through
				' the adapter's Update.
				dbAdapter.UpdateCommand = New MySqlCommand(sqlQuery, dbCon)
				' Set execution timeout (seems to be ignored)
				dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
				' Set transaction
				dbAdapter.UpdateCommand.Transaction = dbTrans
				' Execute
				lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
			End If
			' No record?
			If lAffectedRecords < 0 Then lAffectedRecords = 0
			' Copuute delay
			tDuration = Now().Subtract(tStartTime)
			lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
		Catch ex As Exception
			' isNonQuery already reflects the failed statement, and after a failed SELECT the kept
			' DataSet may be a new, partly filled one.
			lErrorMessage = "Unexpected error on Query method: " & ex.Message
			' Return error
			Return False
		End Try
		' Successful
		Return True
	End Function

	Public Function XMLoutput(ByVal XMLfile As String) As Boolean
		' Not implemented
		lErrorMessage = "XML output not supporteded"
		' Always fails, so callers see False with this message in ErrorMessage.
		Return False
	End Function

	''' <summary>
	''' Returns the result of the last SELECT passed to Query, or Nothing if no SELECT has run yet.
	''' </summary>
	Public Function ReadDataset() As DataSet
		' Simply return the dataset
		ReadDataset = dbDataset
	End Function

	''' <summary>
	''' The arrays run in parallel by index, and the loop length comes from colName. A shorter array
	''' raises an index error, which is caught, so the call returns False. Example: names
	''' {"pId","pOut"}, types {"INT","VARCHAR"}, sizes {"0","50"}, directions {"Input","Output"}.
	''' </summary>
	Public Function RunStoredProcedure(ByVal colSPname As String, _
	ByVal colName() As String, _
	ByVal colType() As String, _
	ByVal colSize() As String, _
	ByVal colValue() As String, _
	ByVal colDirection() As String, _
	ByVal colVariable() As String) As Boolean

		Dim tCommand As MySqlCommand
		Dim tStartTime As Date
		Dim tType As MySqlDbType
		Dim tSQLtype As String

		' Perform SP
		Dim i As Integer
		Dim j As Integer
		Try
			' Start timing
			lLastTimeDuration = 0
			tStartTime = Now()
			tCommand = New MySqlCommand(colSPname, dbCon)
			tCommand.CommandType = CommandType.StoredProcedure
			For i = 0 To colName.Length - 1
				' "INT" is mapped by hand. Every other type name must match a MySqlDbType member
				' name in any case, or Enum.Parse throws and the call returns False.
				Select Case colType(i)
					Case "INT"
						tType = MySqlDbType.Int32
					Case Else
						tType = CType([Enum].Parse(GetType(MySqlDbType), colType(i), True), MySqlDbType)
				End Select
				tCommand.Parameters.Add(colName(i), tType, Convert.ToInt32(colSize(i)))
				' This parse is case-sensitive, so "input" throws and the call returns False.
				tCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
				' Only parameters marked exactly "Input" or "InputOutput" are logged and given a value.
				' Other directions and any type not listed below are sent with no value set.
				If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
					' The value is logged as raw text before conversion, so a value that later
					' fails to convert still shows in the log.
					LogMessage("SP " & colName(i) & " = " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
					tSQLtype = colType(i)
					Select Case tSQLtype
						Case "CHAR"
							tCommand.Parameters(colName(i)).Value = colValue(i)
						Case "DATETIME"
							tCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
						Case "DECIMAL"
							tCommand.Parameters(colName(i)).Value = CDec(colValue(i))
						Case "DOUBLE"
							tCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
						Case "INT"
							tCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
						Case "TINYINT"
							tCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
						Case "VARCHAR"
							tCommand.Parameters(colName(i)).Value = colValue(i)
					End Select
				End If
			Next i
			lIsNonquery = True
			' The affected-record count is kept as the driver returns it, with no clamping to zero
			' as in Query.
			lAffectedRecords = tCommand.ExecuteNonQuery()
			' Compute delay
			Dim tDuration As System.TimeSpan = Now().Subtract(tStartTime)
			lLastTimeDuration = CInt(tDuration.TotalMilliseconds)
			' Log parameter values
			For j = 0 To colDirection.Length - 1
				If colDirection(j) = "Output" OrElse colDirection(j) = "InputOutput" Then
					LogMessage("Assign " & colName(j) & " = " & tCommand.Parameters.Item(colName(j)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
					' Convert.ToString turns the value into text before it is stored under the
					' name given in colVariable.
					SetUserVar(colVariable(j), Convert.ToString(tCommand.Parameters.Item(colName(j)).Value))
				End If
			Next
		Catch ex As Exception
			' A failure at any step discards the command, and earlier user variables in the second
			' loop may already have been set.
			lErrorMessage = "Unexpected error in Stored Procedure: " & ex.Message
			' Return error
			Return False
		End Try
		' Successful
		Return True
	End Function
End Class
