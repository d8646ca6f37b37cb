' Wraps one Oracle connection opened through the OraOLEDB provider and runs SQL text and stored
' procedures on it, keeping the outcome of the last call in fields that callers read afterwards.
' The expected order is to set DataSource, the credentials or TrustedConnection, and the timeouts,
' then call Open. Query, RunStoredProcedure, the schema properties and the two table checks all
' use dbCon and assume it is open. Query leaves a reader in dbRead for Read to hand out, and the
' next Query or RunStoredProcedure closes it first. Most failures are not raised but return False,
' with the text in ErrorMessage.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEoledb
	
	'-
	'Private l_
	'---
	
	Dim WithEvents dbCon As OleDbConnection
	''' <summary>
	''' Reader from the last Query that was not DML; it stays open until the next Query,
	''' RunStoredProcedure or Close.
	''' </summary>
	Dim dbRead As OleDbDataReader
	Dim dbTrans As OleDbTransaction
	''' <summary>
	''' Seconds, passed to the provider as Connect Timeout when Open builds the connection string.
	''' </summary>
	Dim dbConnectTimeout As Integer = 30
	''' <summary>
	''' Seconds, set as CommandTimeout on each command Query creates; RunStoredProcedure leaves its
	''' command at the provider default.
	''' </summary>
	Dim dbQueryTimeout As Integer = 300
	
	'-
	'Private variable
	'---
	
	Dim lOpen As Boolean = False
	Dim lDataSource As String = ""
	Dim lUsername As String = ""
	Dim lPassword As String = ""
	''' <summary>
	''' Holds the message of the most recent failure; successful calls do not clear it, so it is
	''' meaningful only right after a call returns False.
	''' </summary>
	Dim lErrorMessage As String = ""
	''' <summary>
	''' Set only by ExecuteNonQuery calls, so a reader query leaves the previous count in place.
	''' </summary>
	Dim lAffectedRecords As Integer = 0
	Dim lIsNonquery As Boolean
	''' <summary>
	''' When True, Open sends OSAuthent=1 instead of User ID and Password.
	''' </summary>
	Dim lTrusted As Boolean = False
	Dim lLastTimeDuration As Integer ' in miliseconds
	Dim lTransaction As Boolean = False
	Dim lReadOpen As Boolean = False ' kalo ada read yang belum ditutup...
	
	'-
	'Property
	'--
	Public ReadOnly Property LastDuration() As Integer
		Get
			LastDuration = lLastTimeDuration
		End Get
	End Property
	
	'-
	' Trusted Connection (Local Login)
	'---
	
	Public WriteOnly Property TrustedConnection() As Boolean
		Set(ByVal Value As Boolean)
			lTrusted = Value
		End Set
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
	
	'-
	'Property to get the information about all tables in the server
	'(Only the query user with limited access)
	'---
	
	Public ReadOnly Property SchemaTables() As System.Data.DataTable
		Get
			' Needs an open connection; dbCon is Nothing before the first Open, and this would
			' then throw instead of setting ErrorMessage.
			SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
		End Get
	End Property
	
	'-
	'Property to get the information about all columns in the server
	'(Only the query user with limited access)
	'---
	
	Public ReadOnly Property SchemaColumns() As System.Data.DataTable
		Get
			SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property
	
	Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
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
	''' Query and RunStoredProcedure attach dbTrans to their commands while lTransaction is True.
	''' </summary>
	Public Sub BeginTransaction()
		On Error Resume Next
		dbTrans = dbCon.BeginTransaction
		' On Error Resume Next captures the failure instead of raising it, and the flag is True
		' only when BeginTransaction succeeded, so later commands never get a transaction from a
		' failed call.
		lTransaction = (Err.Number = 0)
		If Not lTransaction Then lErrorMessage = Err.Description
	End Sub
	
	Public Sub CommitTransaction()
		Try
			dbTrans.Commit()
		Catch ex As Exception
			lErrorMessage = ex.Message
			Throw
		Finally
			' The flag is cleared whether or not Commit succeeded, so later commands run outside
			' the transaction; the exception is still rethrown to the caller.
			lTransaction = False
		End Try
	End Sub
	
	Public Sub RollbackTransaction()
		On Error Resume Next
		' Errors from Rollback, including dbTrans being Nothing, are ignored, and the flag is
		' cleared anyway.
		dbTrans.Rollback()
		lTransaction = False
	End Sub
	
	'-
	'Open connection to database
	'---
	Public Function Open() As Boolean
		
		Try
			' Resetting the flag keeps Query from closing a reader that belonged to the previous
			' connection.
			lReadOpen = False
			lLastTimeDuration = 0
			
			Dim timeBegin As Date
			timeBegin = Now
			
			Dim sConn As String
			sConn = "Provider=OraOLEDB.Oracle;"
			sConn = sConn & "Data Source=" & lDataSource & ";Connect Timeout=" & dbConnectTimeout.ToString & ";"
			If lTrusted Then
				sConn = sConn & "OSAuthent=1;"
			Else
				' Example: data source ORCL, timeout 30 and user app give
				' "Provider=OraOLEDB.Oracle;Data Source=ORCL;Connect Timeout=30;User
				' ID=app;Password=...;".
				sConn = sConn & "User ID=" & lUsername & ";Password=" & lPassword & ";"
			End If
			
			' Because dbCon is declared WithEvents, assigning the new object below also moves the
			' InfoMessage handler to it.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New OleDbConnection(sConn)
			dbCon.Open()
			
			Dim timeEnd As System.TimeSpan
			timeEnd = Now.Subtract(timeBegin)
			' Elapsed time in whole milliseconds, hours included, e.g. 1 min 2 s 345 ms gives 62345.
			lLastTimeDuration = CInt(timeEnd.TotalMilliseconds)
			
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			' On failure lOpen stays False and lLastTimeDuration stays 0.
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function
	
	'-
	'Close connection to database
	'---
	
	Public Sub Close()
		' Each step runs even when an earlier one fails, for example when dbRead is still Nothing
		' because no reader query ran.
		On Error Resume Next
		dbRead.Close()
		dbCon.Close()
		dbCon.Dispose()
		lOpen = False
	End Sub
	
	'-
	'Run nonquery : INSERT, UPDATE, DELETE and read QUERY
	'---
	
	Public Function Query(ByVal sqlQuery As String) As Boolean
		Try
			'sys var
			
			lLastTimeDuration = 0
			
			Dim timeBegin As Date
			timeBegin = Now
			
			'run dis sheeit!
			Dim dbComm As OleDbCommand
			dbComm = New OleDbCommand(sqlQuery, dbCon)
			dbComm.CommandTimeout = dbQueryTimeout
			If lTransaction Then dbComm.Transaction = dbTrans
			
			' Closing the previous reader before executing frees the connection for the new
			' command.
			If lReadOpen Then
				dbRead.Close()
			End If
			
			' Only leading spaces are skipped, and matching ignores case. "  Update t set x=1"
			' runs ExecuteNonQuery, while "SELECT ...", "CREATE TABLE ..." or "DROP TABLE ..." go
			' to ExecuteReader, leaving a reader open and AffectedRecords unchanged.
			If Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
				lIsNonquery = True
				lAffectedRecords = dbComm.ExecuteNonQuery()
				lReadOpen = False
			Else
				lIsNonquery = False
				' The reader is not consumed here; callers fetch it with Read and step through the
				' rows themselves.
				dbRead = dbComm.ExecuteReader()
				lReadOpen = True
			End If
			
			Dim timeEnd As System.TimeSpan
			timeEnd = Now.Subtract(timeBegin)
			lLastTimeDuration = CInt(timeEnd.TotalMilliseconds)
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			Return False
		End Try
		
		Return True
	End Function
	
	'-
	'Get the value of read result
	'---
	
	Public Function Read() As OleDbDataReader
		' Returns whatever reader the last Query left, which may already be closed if a later call
		' ran DML or a stored procedure.
		Return dbRead
	End Function
	
	'-
	'Run stored procedure
	'---
	
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
		' The seven arrays are parallel, and entry i of each describes one parameter. The loop
		' length comes from colName, so a shorter array raises an index error that is caught and
		' returns False. colVariable names the user variable that receives an Output or
		' InputOutput value.
		Try
			'sys var
			Dim i As Integer
			
			lLastTimeDuration = 0
			
			Dim timeBegin As Date
			timeBegin = Now
			
			'   create cmd for stored procedure
			Dim dbComm As OleDbCommand
			dbComm = New OleDbCommand(colSPname, dbCon)
			dbComm.CommandType = CommandType.StoredProcedure
			If lTransaction Then dbComm.Transaction = dbTrans
			If lReadOpen Then
				dbRead.Close()
				lReadOpen = False
			End If
			
			Dim dbtData As OleDbType
			For i = 0 To colName.Length - 1
				Select Case colType(i)
					' "Int" is handled separately because it is not a member name of OleDbType.
					' Every other type string must match a member name exactly, such as "VarChar"
					' or "Decimal", or Enum.Parse throws and the call returns False.
					Case "Int"
						dbtData = OleDbType.Integer
					Case Else
						dbtData = [Enum].Parse(GetType(OleDbType), colType(i))
				End Select
				dbComm.Parameters.Add(colName(i), dbtData, Convert.ToInt32(colSize(i)))
				' Direction strings are parsed the same way, so they must be ParameterDirection
				' names: Input, Output, InputOutput or ReturnValue.
				dbComm.Parameters(colName(i)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(i))
				' Only parameters marked exactly "Input" or "InputOutput" get a value. A type missing
				' from the list below leaves Value unset.
				If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
					modManagerCommon.LogMessage("add parameter " & colName(i) & "=" & colValue(i), modCommonAll.LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
					Select Case colType(i)
						Case "Char"
							dbComm.Parameters(colName(i)).Value = colValue(i)
						Case "Date"
							dbComm.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
						Case "Decimal"
							dbComm.Parameters(colName(i)).Value = CDec(colValue(i))
						Case "Double"
							dbComm.Parameters(colName(i)).Value = CDbl(colValue(i))
						Case "Int"
							dbComm.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
						Case "Numeric"
							dbComm.Parameters(colName(i)).Value = Convert.ToDecimal(colValue(i))
						Case "VarChar"
							dbComm.Parameters(colName(i)).Value = colValue(i)
					End Select
				End If
			Next
			
			lIsNonquery = True
			' The procedure always runs as a non-query, so dbRead is not replaced and
			' AffectedRecords takes the provider's count.
			lAffectedRecords = dbComm.ExecuteNonQuery()
			
			Dim timeEnd As System.TimeSpan
			timeEnd = Now.Subtract(timeBegin)
			lLastTimeDuration = CInt(timeEnd.TotalMilliseconds)
			
			'   check for return parameters of stored procedure
			For i = 0 To colDirection.Length - 1
				If colDirection(i) = "Output" OrElse colDirection(i) = "InputOutput" Then
					modManagerCommon.LogMessage("output parameter " & colName(i) & "=" & dbComm.Parameters(colName(i)).Value.ToString, modCommonAll.LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
					modManagerCommon.SetUserVar(colVariable(i), Convert.ToString(dbComm.Parameters(colName(i)).Value))
				End If
			Next
		Catch ex As Exception
			lErrorMessage = ex.Message
			Return False
		End Try
		
		Return True
	End Function
	
	''' <summary>
	''' Ensures strTable exists with STRSERVER and STRINSTANCE columns. dRow(2) and dRow(3) are
	''' TABLE_NAME and COLUMN_NAME in the OLE DB columns schema; table names compare exactly and
	''' column names ignore case. If the table has STRSERVER only, it is dropped and recreated
	''' empty. If the table is missing, CREATE runs alone. If both columns exist, it returns True
	''' untouched.
	''' </summary>
	Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
		On Error GoTo CheckCreatePartnerTable_Error
		Dim strParts() As String
		Dim dColumns As System.Data.DataTable
		Dim dRow As System.Data.DataRow
		Dim blnFound As Boolean = False
		
		strParts = "STRSERVER_STRINSTANCE".Split("_")
		dColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		
		'   check we have all fields?
		For Each dRow In dColumns.Rows
			If dRow(2).ToString = strTable Then
				blnFound = True
				Exit For
			End If
		Next 
		
		'   we have table [PARTNER_OUR] !
		'   we have a problem if we have table and one of this column: 'strHash', 'strServer', 'strInstance'
		'   ok lets complete our list
		Dim strOurTable As String
		' blnTable remembers whether the table existed, because blnFound is reused for the
		' per-column search below.
		Dim blnTable As Boolean = blnFound
		If blnFound Then
			For Each strOurTable In strParts
				blnFound = False
				For Each dRow In dColumns.Rows
					If dRow(2).ToString = strTable AndAlso dRow(3).ToString.ToUpper = strOurTable.ToUpper Then
						blnFound = True
						Exit For
					End If
				Next 
				If Not blnFound Then
					Exit For
				End If
			Next
		End If
		
		If Not blnFound Then
			' A failed DROP returns False without trying CREATE; Query has already stored the
			' reason in ErrorMessage.
			If Not blnTable OrElse Query("DROP TABLE " & strTable) Then
				If Query("CREATE TABLE " & strTable & " (strServer VarChar(50), strInstance VarChar(2))") Then
					CheckCreatePartnerTable = True
					' log message
					modManagerCommon.LogMessage(">>> Created Pairing Partner table [" & strTable & "]", modCommonAll.LogMessageEnum.eSystemNormal, True)
				Else
					CheckCreatePartnerTable = False
				End If
			Else
				CheckCreatePartnerTable = False
			End If
		Else
			CheckCreatePartnerTable = True
		End If
		Exit Function
		
' Errors jump here and are logged, and the function returns whatever value was assigned before, or
' False if none was.
CheckCreatePartnerTable_Error: 
		' log message
		modManagerCommon.LogMessage(">>> ERROR in CheckCreatePartnerTable: " & Err.Description, modCommonAll.LogMessageEnum.eSystemError, True)
	End Function
	
	''' <summary>
	''' Same check as CheckCreatePartnerTable but with a third required column, STRHASH; a table
	''' missing any of the three is dropped, with its rows, and created again.
	''' </summary>
	Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
		On Error GoTo CheckCreateHashingTable_Error
		Dim strParts() As String
		Dim dColumns As System.Data.DataTable
		Dim dRow As System.Data.DataRow
		Dim blnFound As Boolean = False
		
		strParts = "STRHASH_STRSERVER_STRINSTANCE".Split("_")
		
		dColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		
		'   check we have all fields?
		For Each dRow In dColumns.Rows
			If dRow(2).ToString = strTable Then
				blnFound = True
				Exit For
			End If
		Next 
		
		'   we have table [PARTNER_OUR] !
		'   we have a problem if we have table and one of this column: 'strHash', 'strServer', 'strInstance'
		'   ok lets complete our list
		Dim strOurTable As String
		Dim blnTable As Boolean = blnFound
		If blnFound Then
			For Each strOurTable In strParts
				blnFound = False
				For Each dRow In dColumns.Rows
					If dRow(2).ToString = strTable AndAlso dRow(3).ToString.ToUpper = strOurTable.ToUpper Then
						blnFound = True
						Exit For
					End If
				Next 
				If Not blnFound Then
					Exit For
				End If
				
			Next 
		End If
		
		If Not blnFound Then
			If Not blnTable OrElse Query("DROP TABLE " & strTable) Then 
				If Query("CREATE TABLE " & strTable & " (strHash VarChar(50), strServer VarChar(50), strInstance VarChar(2))") Then 
					CheckCreateHashingTable = True
					' log message
					modManagerCommon.LogMessage(">>> Created Pairing Hashing table [" & strTable & "]", modCommonAll.LogMessageEnum.eSystemNormal, True)
				Else
					CheckCreateHashingTable = False
				End If
			Else
				CheckCreateHashingTable = False
			End If
		Else
			CheckCreateHashingTable = True
		End If
		Exit Function
		
CheckCreateHashingTable_Error: 
		' log message
		modManagerCommon.LogMessage(">>> ERROR in CheckCreateHashingTable: " & Err.Description, modCommonAll.LogMessageEnum.eSystemError, True)
	End Function
	
	''' <summary>
	''' Informational messages from the provider on the current connection are written to the log at
	''' normal level.
	''' </summary>
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		modManagerCommon.LogMessage(e.Message, modCommonAll.LogMessageEnum.eNormal, modManagerCommon.gAutoLog)
	End Sub
End Class
