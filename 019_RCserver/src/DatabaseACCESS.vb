' Wraps one ODBC connection to an Access database file: it opens the file path set beforehand,
' runs SQL text or stored procedures on it, and records each outcome in fields that the properties
' expose. Callers set Database, and optionally the timeouts, then call Open, which replaces any
' earlier connection; Query, RunStoredProcedure, the schema properties and the transaction methods
' all use that connection. Open, Query and RunStoredProcedure return False and keep the error text
' in ErrorMessage rather than throwing. A SELECT leaves its rows in a DataSet that ReadDataset
' hands back, and each timed call stores its elapsed milliseconds for LastDuration.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseACCESS

	''' <summary>
	''' Declared WithEvents so driver info messages reach dbCon_InfoMessage; it is replaced on every
	''' Open.
	''' </summary>
	Private WithEvents dbCon As OdbcConnection
	Private dbAdapter As OdbcDataAdapter
	''' <summary>
	''' Query attaches this to every command it builds, while RunStoredProcedure attaches it only
	''' while lTransaction is True.
	''' </summary>
	Private dbTrans As OdbcTransaction
	Private dbDataset As DataSet

	''' <summary>
	''' Read only inside Open, so a new value takes effect at the next Open.
	''' </summary>
	Private dbConnectTimeout As Integer ' ... in seconds
	''' <summary>
	''' Copied onto each command as it is built, so a change applies to the next Query or
	''' RunStoredProcedure.
	''' </summary>
	Private dbQueryTimeout As Integer ' ... in seconds (I think we need to set the Query Timeout for Each SQL Command)

	' Non Public variables
	Private lOpen As Boolean
	Private lMDB As String
	Private lErrorMessage As String
	Private lAffectedRecords As Integer
	Private lIsNonquery As Boolean
	''' <summary>
	''' Reset to 0 at the start of Open, Query and RunStoredProcedure, so a failed call leaves 0.
	''' </summary>
	Private lLastTimeDuration As Integer ' ... Not for Public View
	Private lTransaction As Boolean

	' Public properties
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
			' dbCon is Nothing until Open has run, so reading this earlier throws.
			SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
		End Get
	End Property

	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
			Else
				' The ODBC Columns restrictions are catalog, schema, table and column, so only the
				' table name filters here; an empty name returns columns of every table.
				SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
			End If
		End Get
	End Property

	Public ReadOnly Property Connection() As System.Data.Odbc.OdbcConnection
		Get
			Connection = dbCon
		End Get
	End Property

	Public WriteOnly Property Database() As String
		Set(ByVal Value As String)
			' Used only by Open, where it is placed after Dbq= in the connection string.
			lMDB = Value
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

	Public Sub New()
		dbConnectTimeout = 30
		dbQueryTimeout = 300
		lOpen = False
		lMDB = ""
		lErrorMessage = ""
		lAffectedRecords = 0
		lTransaction = False
	End Sub

	''' <summary>
	''' A failure here is not thrown: the flag stays False and only ErrorMessage shows why.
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
		' A failed commit is passed to the caller; cleared only after a successful one.
		lTransaction = False
	End Sub

	''' <summary>
	''' Unlike a commit, a failed rollback is swallowed and the flag is cleared either way.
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
		Dim TimeDuration As Date
		Dim lLastDuration As TimeSpan

		Try

			lLastTimeDuration = 0
			TimeDuration = Now
			' Closes the previous connection before it is replaced, so repeated Open calls do not
			' leave it open.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New OdbcConnection("Driver={Microsoft Access Driver (*.mdb, *.accdb)};Dbq=" & lMDB & ";")
			dbCon.ConnectionTimeout = dbConnectTimeout
			dbCon.Open()
			' Timing covers only a successful open; on failure the duration stays 0.
			lLastDuration = Now.Subtract(TimeDuration)
			lLastTimeDuration = CInt(lLastDuration.TotalMilliseconds)
		Catch ex As Exception
			lErrorMessage = "Open: " & ex.Message
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean
		Dim StartTimeDuration As Date
		Dim lLastDuration As TimeSpan
		Dim EndTimeDuration As Date

		Try

			lLastTimeDuration = 0

			StartTimeDuration = Now
			' A new adapter for each call, so no command carries over between queries.
			dbAdapter = New OdbcDataAdapter

			' Only text starting with optional whitespace and then SELECT, in any case, is filled
			' into a DataSet. Any other statement runs as a non-query instead.
			If Not Regex.IsMatch(sqlQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then

				lIsNonquery = True

				dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
				dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
				dbAdapter.UpdateCommand.Transaction = dbTrans

				' ExecuteNonQuery returns -1 for statements that report no row count; the check
				' below turns that into 0.
				lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()

			Else

				lIsNonquery = False

				dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
				dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
				dbAdapter.SelectCommand.Transaction = dbTrans

				' A new DataSet is made only for a SELECT, so after a non-query ReadDataset still
				' returns the last SELECT's rows.
				dbDataset = New DataSet

				dbAdapter.Fill(dbDataset)

				lAffectedRecords = 0
				' Only the first result table is counted; a SELECT returning 12 rows gives
				' AffectedRecords 12.
				If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
			End If

			If lAffectedRecords < 0 Then lAffectedRecords = 0
			EndTimeDuration = Now

			lLastDuration = EndTimeDuration.Subtract(StartTimeDuration)
			' Elapsed time in whole milliseconds, hours included; 2 min 3.004 s gives 123004.
			lLastTimeDuration = CInt(lLastDuration.TotalMilliseconds)

		Catch ex As Exception
			lErrorMessage = "Query: " & ex.Message
			' On failure isNonQuery and AffectedRecords may still hold values from this call or an
			' earlier one.
			Return False
		End Try

		Return True
	End Function

	Public Function XMLoutput(ByVal XMLfile As String) As Boolean

		lErrorMessage = "No data in the current Dataset. "
		Return False
	End Function

	Public Function ReadDataset() As System.Data.DataSet
		' Nothing until a SELECT has run.
		Return dbDataset
	End Function

	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
		Dim tSQLcommand As OdbcCommand = Nothing
		Dim lStartDate As Date = Nothing
		Dim ii As Integer
		Dim lEndDate As Date = Nothing

		' ... Setup the return variables from the call to this command / procedure
		Try
			lLastTimeDuration = 0
			lStartDate = Now
			tSQLcommand = New OdbcCommand(colSPname, dbCon)
			tSQLcommand.CommandType = CommandType.StoredProcedure
			If lTransaction Then tSQLcommand.Transaction = dbTrans

			' ... Add the paramters to the stored procedure
			Dim odbcParamType As Odbc.OdbcType
			For ii = 0 To colName.Length - 1

				' ... For each parameter in the list
				odbcParamType = [Enum].Parse(GetType(OdbcType), colType(ii))
				' The type text must match an OdbcType member name exactly, or Enum.Parse throws
				' and the call returns False.
				tSQLcommand.Parameters.Add(colName(ii), odbcParamType, Convert.ToInt32(colSize(ii)))

				' ... Set the direction of the parameter being passed (Default is Input only, also need to set oleDirection.INPUT for variables that we want updated)
				tSQLcommand.Parameters(colName(ii)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(ii))

				' Values are bound only when the direction text is exactly "Input" or "InputOutput".
				' Any type not listed below leaves the value unset.
				If colDirection(ii) = "Input" OrElse colDirection(ii) = "InputOutput" Then
					LogMessage("STORED PROCEDURE: Binding Variable " & colName(ii) & " with value " & colValue(ii), LogMessageEnum.eNormal, gAutoLog)
					Select Case colType(ii)
						Case "Char"
							tSQLcommand.Parameters(colName(ii)).Value = colValue(ii)
						Case "Date"
							tSQLcommand.Parameters(colName(ii)).Value = Convert.ToDateTime(colValue(ii))
						Case "Decimal", "Numeric"
							tSQLcommand.Parameters(colName(ii)).Value = CDec(colValue(ii))
						Case "Double"
							tSQLcommand.Parameters(colName(ii)).Value = CDbl(colValue(ii))
						Case "Integer", "Int"
							tSQLcommand.Parameters(colName(ii)).Value = Convert.ToInt32(colValue(ii))
						Case "Long"
							tSQLcommand.Parameters(colName(ii)).Value = Convert.ToInt32(colValue(ii))
						Case "BigInt"
							tSQLcommand.Parameters(colName(ii)).Value = Convert.ToInt64(colValue(ii))
						Case "String", "VarChar", "NVarChar", "Text", "NText"
							tSQLcommand.Parameters(colName(ii)).Value = colValue(ii)
					End Select
				End If
			Next

			lIsNonquery = True
			' isNonQuery is set before running, so it stays True even if execution fails.
			lAffectedRecords = tSQLcommand.ExecuteNonQuery()
			lEndDate = Now

			Dim tTimeDuration As TimeSpan
			tTimeDuration = lEndDate.Subtract(lStartDate)
			lLastTimeDuration = CInt(tTimeDuration.TotalMilliseconds)
			' ... Retrieve the return values and set the corresponding variables
			For ii = 0 To colDirection.Length - 1
				If colDirection(ii) = "Output" OrElse colDirection(ii) = "InputOutput" Then LogMessage("  " & colName(ii) & " = " & Convert.ToString(tSQLcommand.Parameters(colName(ii)).Value), LogMessageEnum.eNormal, gAutoLog) : SetUserVar(colVariable(ii), Convert.ToString(tSQLcommand.Parameters(colName(ii)).Value)) ' Write out the output returned
			Next

		Catch ex As Exception
			lErrorMessage = "RunStoredProcedure: " & ex.Message
			Return False
		Finally
			' Runs on both success and failure, so the command is always disposed.
			If tSQLcommand IsNot Nothing Then tSQLcommand.Dispose()
		End Try

		Return True
	End Function

	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Driver info messages are logged only while the global flag is set; otherwise they are
		' dropped.
		If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)

	End Sub

End Class
