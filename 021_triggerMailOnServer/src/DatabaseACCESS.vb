' Wraps an ODBC connection to a named DSN that runs SQL text and stored procedures, keeping the
' outcome of the last call in fields that the properties read back. Open must succeed before any
' query, procedure, transaction or schema call, because all of them use dbCon. Query chooses
' between filling a DataSet and running a non-query based on the SQL text, and ReadDataset hands
' back the last filled set. Failures are reported by returning False and leaving text in
' ErrorMessage; CommitTransaction is the only method that rethrows. BeginTransaction stores
' dbTrans, which later commands attach to.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)>
Class DatabaseACCESS
	Private WithEvents dbCon As OdbcConnection
	Private dbAdapter As OdbcDataAdapter
	Private dbTrans As OdbcTransaction
	Private dbDataset As DataSet
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer

	Private lOpen As Boolean
	Private lMDB As String
	''' <summary>
	''' Holds the text of the most recent failure; successful calls do not clear it, so it is only
	''' meaningful right after a call that reported failure.
	''' </summary>
	Private lErrorMessage As String
	Private lAffectedRecords As Integer
	Private lIsNonquery As Boolean
	Private lLastTimeDuration As Integer
	Private lTransaction As Boolean

	Public Sub New()
		' The defaults are 30 seconds to connect and 300 seconds per command, because both values
		' go to ODBC timeout properties measured in seconds.
		dbConnectTimeout = 30
		dbQueryTimeout = 300
		lOpen = False
		lMDB = ""
		lErrorMessage = ""
		lAffectedRecords = 0
		lTransaction = False
	End Sub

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
			' Throws a NullReferenceException before the first Open, because dbCon is Nothing
			' until then.
			SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
		End Get
	End Property

	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
			Else
				' The ODBC Columns restrictions are catalog, schema, table and column. Only the
				' table slot is filled here, and the Nothing entries leave the other slots
				' unfiltered.
				SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
			End If
		End Get
	End Property

	Public ReadOnly Property Connection() As OdbcConnection
		Get
			Connection = dbCon
		End Get
	End Property

	Public WriteOnly Property Database() As String
		Set(ByVal sName As String)
			lMDB = sName
		End Set
	End Property

	Public ReadOnly Property isOpen() As Boolean
		Get
			isOpen = lOpen
		End Get
	End Property

	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(ByVal iConnectTimeout As Integer)
			dbConnectTimeout = iConnectTimeout
		End Set
	End Property

	Public WriteOnly Property QueryTimeout() As Integer
		Set(ByVal iQueryTimeout As Integer)
			dbQueryTimeout = iQueryTimeout
		End Set
	End Property

	Public Sub BeginTransaction()
		Try
            ' Returns nothing to the caller, so a failure shows only as a new ErrorMessage and the
            ' transaction flag staying False.
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True
		Catch ex As Exception
			lErrorMessage = ex.Message
			lTransaction = False
		End Try
	End Sub

	Public Sub CommitTransaction()
		Try
			' A failed commit records the message and rethrows; the transaction flag is cleared
			' only after a successful commit.
			dbTrans.Commit()
		Catch ex As Exception
			lErrorMessage = ex.Message
			Throw
		End Try
		lTransaction = False
	End Sub

	Public Sub RollbackTransaction()
		Try
			' The flag is cleared below even when the rollback throws, so later procedures stop
			' attaching dbTrans.
			dbTrans.Rollback()
		Catch ex As Exception
			lErrorMessage = ex.Message
		End Try
		lTransaction = False
	End Sub

	Public Function Open() As Boolean
		Dim time_start As DateTime
		Dim time_end As DateTime

		Try
			lLastTimeDuration = 0
			time_start = Now
			' Reopening first closes the previous connection, so the elapsed time measured here
			' includes that close.
			If Not dbCon Is Nothing Then dbCon.Close()
			' The Database property supplies the DSN name, so a name of Sales gives the connection
			' string "Dsn=Sales;".
			dbCon = New OdbcConnection("Dsn=" & lMDB & ";")
			dbCon.ConnectionTimeout = dbConnectTimeout
			dbCon.Open()
			time_end = Now
			' A connect that takes 1.2 s stores 1200. On failure the value stays at the 0 set
			' above.
			lLastTimeDuration = CInt(time_end.Subtract(time_start).TotalMilliseconds)
		Catch ex As Exception
			' The "Open::" prefix marks the source of the message, because every method shares one
			' ErrorMessage field.
			lErrorMessage = "Open::" & ex.Message
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean
		Dim time_start As DateTime
		Dim time_span As TimeSpan

        Try
            lLastTimeDuration = 0
            time_start = Now
            ' Test if a SELECT or an action
            dbAdapter = New OdbcDataAdapter
            ' Only text starting with "SELECT" in any case, after optional blanks, and followed by a
            ' blank, tab or line break is filled into a DataSet; anything else runs as a non-query.
            If Regex.IsMatch(sqlQuery, "^\s*SELECT\s", RegexOptions.IgnoreCase) Then
                ' Test if a SELECT
                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New Data.DataSet
                dbAdapter.Fill(dbDataset)

                lAffectedRecords = 0
                If dbDataset.Tables.Count > 0 Then
                    ' Only the first result table is counted, so a batch that returns several
                    ' result sets reports the row count of the first one alone.
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' Statements that change no rows, such as DDL, can make the driver return -1, and
                ' the check below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            time_span = Now.Subtract(time_start)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(time_span.TotalMilliseconds)
        Catch ex As Exception
            ' The duration keeps the 0 set at the start, so a failed query never leaves an earlier
            ' query's time in LastDuration.
            lErrorMessage = "Query_" & ex.Message
            Return False
        End Try
        Return True
	End Function

	Public Function XMLoutput(ByVal XMLfile As String) As Boolean
		lErrorMessage = "Method-not-implemented"
		XMLoutput = False
	End Function

	Public Function ReadDataset() As DataSet
		' Returns Nothing before any SELECT has run. A later non-query does not replace it, so
		' this still returns the last SELECT's result.
		ReadDataset = dbDataset
	End Function

	''' <summary>
	''' Parameters come as parallel arrays indexed by position. colName sets the count, and the
	''' other arrays must be at least as long. colVariable is read only for "Output" and
	''' "InputOutput" entries.
	''' </summary>
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
		Dim msSQL As OdbcCommand

		Dim iParam1 As Integer
		Dim iParam2 As Integer
		Dim time_start As DateTime
		Dim time_end As DateTime
		Dim mType As Odbc.OdbcType

		Try

			lLastTimeDuration = 0

			time_start = Now

			msSQL = New OdbcCommand(colSPname, dbCon)
			msSQL.CommandType = CommandType.StoredProcedure
			If lTransaction Then msSQL.Transaction = dbTrans

			' First prepare commands
			For iParam1 = 0 To colName.Length - 1
                ' Enum.Parse is case-sensitive here, so a type such as "varchar" throws, and the
                ' procedure then fails before it runs.
                mType = DirectCast([Enum].Parse(GetType(OdbcType), colType(iParam1)), Odbc.OdbcType)
				' Verify direction type (possible values: Input | InputOutput | Output | ReturnValue)

				msSQL.Parameters.Add(colName(iParam1), mType, Convert.ToInt32(colSize(iParam1)))
                ' Direction text must name a ParameterDirection member exactly. The comparisons
                ' below also use exact text, so a mismatch in case throws here rather than being
                ' skipped.
                msSQL.Parameters(colName(iParam1)).Direction = DirectCast([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(iParam1)), ParameterDirection)

				' Only the exact texts "Input" and "InputOutput" get a value.
				If (colDirection(iParam1) = "Input" OrElse colDirection(iParam1) = "InputOutput") Then
					' Logs the raw text before conversion, so a value that later fails to convert
					' still appears in the log.
					LogMessage("Parameter(" & colName(iParam1) & ").Value:=" & colValue(iParam1), LogMessageEnum.eNormal, gAutoLog)
				Else
					' Only input parameters get a value
					GoTo nextParam
				End If

                ' Type names not listed here leave the parameter value unset.
                Select Case colType(iParam1)
                    ' A failed conversion, such as "Int" with "4x", throws and ends the method
                    ' with False before ExecuteNonQuery. A valid pair such as "Int" with "42"
                    ' stores 42.
                    Case "Char"
                        msSQL.Parameters(colName(iParam1)).Value = colValue(iParam1)
                    Case "Date" 'DateTime
                        msSQL.Parameters(colName(iParam1)).Value = Convert.ToDateTime(colValue(iParam1))
                    Case "Decimal", "Numeric" 'Decimal
                        msSQL.Parameters(colName(iParam1)).Value = CDec(colValue(iParam1))
                    Case "Real", "Double"
                        msSQL.Parameters(colName(iParam1)).Value = CDbl(colValue(iParam1))
                    Case "Int" ' Int32
                        msSQL.Parameters(colName(iParam1)).Value = Convert.ToInt32(colValue(iParam1))
                    Case "Float"
                        msSQL.Parameters(colName(iParam1)).Value = CDbl(colValue(iParam1))
                    Case "VarChar"
                        msSQL.Parameters(colName(iParam1)).Value = colValue(iParam1)
                End Select
nextParam:
			Next

			lIsNonquery = True

			' Execute commands
			lAffectedRecords = msSQL.ExecuteNonQuery()
			time_end = Now
			lLastTimeDuration = CInt(time_end.Subtract(time_start).TotalMilliseconds)

			' Get result command
			For iParam2 = 0 To colDirection.Length - 1
				' Verify direction type (possible values: Input | InputOutput | Output | ReturnValue)
				If (colDirection(iParam2) = "Output" OrElse colDirection(iParam2) = "InputOutput") Then
					LogMessage("Parameter(" & colName(iParam2) & ").Value:=" & msSQL.Parameters(colName(iParam2)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
					' Copies each output value as text into the user variable named at the same
					' position, which makes it visible to the rest of the program.
					SetUserVar(colVariable(iParam2), Convert.ToString(msSQL.Parameters(colName(iParam2)).Value))
				End If
			Next

		Catch ex As Exception
			' A failure at any step, whether parsing, conversion, execution or reading outputs,
			' ends up here with this prefix.
			lErrorMessage = "RunStoredProcedure>" & ex.Message
			Return False
		End Try
		Return True
	End Function

	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Driver informational messages go to the log only when this global switch is on, and are
		' dropped otherwise.
		If modDatabaseObjects.gDatabaseShowInfoMessage Then
			LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
		End If
	End Sub
End Class
