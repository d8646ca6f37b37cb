Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseSQLSERVER


	' ** vars
	Dim WithEvents dbCon As OleDbConnection
	Dim dbRead As OleDbDataReader
	Dim dbTrans As System.Data.OleDb.OleDbTransaction

	' ** settings
	Dim dbConnectTimeout As Integer = 30
	Dim dbQueryTimeout As Integer = 300
	Dim dbUseLogonIdentity As Boolean = True
	Dim dbPersistSecurityInfo As Boolean = False

	' ** status vars
	Dim lOpen As Boolean = False
	Dim lServer As String = ""
	Dim lUsername As String = ""
	Dim lPassword As String = ""
	Dim lDatabase As String = ""
	Dim lErrorMessage As String = ""
	Dim lAffectedRecords As Integer = 0
	Dim lIsNonquery As Boolean
	Dim lLastTimeDuration As Integer
	Dim lTransaction As Boolean = False
	Dim lReadOpen As Boolean = False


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
			SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
		End Get
	End Property


	Public ReadOnly Property SchemaColumns() As DataTable
		Get
			SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property


	Public ReadOnly Property Connection() As OleDbConnection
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


	Public WriteOnly Property UseLogonIdentity() As Boolean
		Set(ByVal Value As Boolean)
			dbUseLogonIdentity = Value
		End Set
	End Property


	Public WriteOnly Property PersisSecurityInfo() As Boolean
		Set(ByVal Value As Boolean)
			dbPersistSecurityInfo = Value
		End Set
	End Property


	''' <summary>
	''' Value in seconds, written into the connection string as Connect Timeout, so changing it
	''' affects only the next Open.
	''' </summary>
	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(ByVal Value As Integer)
			dbConnectTimeout = Value
		End Set
	End Property


	''' <summary>
	''' Value in seconds, copied to CommandTimeout on each command that Query and RunStoredProcedure
	''' create.
	''' </summary>
	Public WriteOnly Property QueryTimeout() As Integer
		Set(ByVal Value As Integer)
			dbQueryTimeout = Value
		End Set
	End Property


	''' <summary>
	''' When this succeeds, Query and RunStoredProcedure attach dbTrans to their commands until
	''' CommitTransaction or RollbackTransaction clears the flag.
	''' </summary>
	Public Sub BeginTransaction()

		' ** begin the transaction
		On Error Resume Next

		dbTrans = dbCon.BeginTransaction()
		' The flag is raised only if BeginTransaction raised no error, so a failed begin leaves
		' later commands outside any transaction.
		lTransaction = (Err.Number = 0)

	End Sub


	Public Sub CommitTransaction()

		' ** commit the transaction
		On Error Resume Next

		dbTrans.Commit()
		' The flag is cleared even if Commit failed, so later commands run without the
		' transaction.
		lTransaction = False

	End Sub


	Public Sub RollbackTransaction()

		' ** Rollback the transaction
		On Error Resume Next

		dbTrans.Rollback()
		lTransaction = False

	End Sub


	''' <summary>
	''' Builds a SQLOLEDB connection string from the stored settings, replaces any previous
	''' connection and records how long the connect took in milliseconds; on failure it stores the
	''' exception message in lErrorMessage, clears lOpen and returns False.
	''' </summary>
	Public Function Open() As Boolean

		Try

			lReadOpen = False
			lTransaction = False
			lLastTimeDuration = 0
			Dim lStartTime As Date = Now
			Dim lString As String

			' ** make an ADO connection string for SQL server
			lString = "Provider=SQLOLEDB;Data Source=" & lServer & ";Initial Catalog=" & lDatabase & ";"
			lString = lString & "Connect Timeout=" & dbConnectTimeout.ToString & ";"
			If dbPersistSecurityInfo Then
				lString = lString & "Persist Security Info=True;"
			Else
				lString = lString & "Persist Security Info=False;"
			End If
			' Integrated security ignores Username and Password; otherwise both are placed in the
			' string as given.
			If dbUseLogonIdentity Then
				lString = lString & "Integrated Security=SSPI;"
			Else
				lString = lString & "Integrated Security=False;User ID=" & lUsername & ";Password=" & lPassword & ";"
			End If

			' ** create connection
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New OleDbConnection(lString)
			dbCon.Open()

			Dim lDuration As TimeSpan = Now.Subtract(lStartTime)
			lLastTimeDuration = CInt(lDuration.TotalMilliseconds)

		Catch ex As Exception

			' ** error
			lErrorMessage = ex.Message
			lOpen = False
			Return False

		End Try

		lOpen = True

		Return True

	End Function


	''' <summary>
	''' On Error Resume Next lets each step run even if an earlier one fails, for example when no
	''' reader was ever created.
	''' </summary>
	Public Sub Close()

		' ** close connection
		On Error Resume Next

		dbRead.Close()
		dbCon.Close()
		dbCon.Dispose()
		lOpen = False

	End Sub


	''' <summary>
	''' Picks how to run the text by its first word: statements matching the pattern store a row
	''' count, and all others leave dbRead open for Read. Returns False with lErrorMessage set on
	''' any exception.
	''' </summary>
	Public Function Query(ByVal sqlQuery As String) As Boolean

		Try

			lLastTimeDuration = 0
			Dim lStartTime As Date = Now

			' ** create command
			Dim dbCommand As New OleDbCommand(sqlQuery, dbCon)
			dbCommand.CommandTimeout = dbQueryTimeout

			If lTransaction Then
				dbCommand.Transaction = dbTrans
			End If
			' Closes the previous reader first, because the connection's open reader has to be
			' closed before the next command runs.
			If lReadOpen Then
				dbRead.Close()
			End If

			' ** run query
			If Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then

				' ** run a query against database
				lIsNonquery = True
				lAffectedRecords = dbCommand.ExecuteNonQuery()

				' ** close command
				lReadOpen = False

			Else

				' ** run a query against the database
				lIsNonquery = False
				' AffectedRecords is not updated on this path and keeps the value of the previous
				' non-query.
				dbRead = dbCommand.ExecuteReader()

				' ** leave open
				lReadOpen = True

			End If

			Dim lDuration As TimeSpan = Now.Subtract(lStartTime)
			lLastTimeDuration = CInt(lDuration.TotalMilliseconds)

		Catch ex As Exception

			' ** error
			lErrorMessage = ex.Message
			Return False

		End Try

		Return True

	End Function


	''' <summary>
	''' Returns the reader left by the last Query that took the reader path; it stays usable only
	''' until the next Query, RunStoredProcedure or Close.
	''' </summary>
	Public Function Read() As OleDbDataReader

		Return dbRead

	End Function


	''' <summary>
	''' The seven arrays are parallel, one entry per parameter at the same index, and colName's
	''' length sets the count. Output values are copied into user variables after execution.
	''' </summary>
	Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

		' ** run a stored procedure
		Try

			lLastTimeDuration = 0
			Dim lStartTime As Date = Now
			Dim lIndex As Integer

			' ** create command
			Dim CommandStoredProcedure As New OleDbCommand(colSPname, dbCon)
			CommandStoredProcedure.CommandType = CommandType.StoredProcedure
			If lTransaction Then
				CommandStoredProcedure.Transaction = dbTrans
			End If

			' ** add inputs and outputs
			For innerloop = 0 To colName.Length - 1
				Dim sqlType As OleDbType
				' "Int" is not an OleDbType name, so it is mapped by hand; every other type string
				' must be an exact OleDbType member name such as "VarChar" or "Decimal".
				If colType(innerloop) = "Int" Then
					sqlType = OleDbType.[Integer]
				Else
					sqlType = System.[Enum].Parse(GetType(OleDbType), colType(innerloop))
				End If
				CommandStoredProcedure.Parameters.Add(colName(innerloop), sqlType, Convert.ToInt32(colSize(innerloop)))
				' Direction strings must be ParameterDirection names such as "Input", "Output",
				' "InputOutput" or "ReturnValue".
				CommandStoredProcedure.Parameters(colName(innerloop)).Direction = DirectCast(System.[Enum].Parse(GetType(ParameterDirection), colDirection(innerloop)), ParameterDirection)

				If colDirection(innerloop) = "Input" Then

					' ** add parameters
					LogMessage("add parameter " & colName(innerloop) & "=" & colValue(innerloop), LogMessageEnum.eNormal, gAutoLog)

					' Types not listed here, and parameters that are not "Input", get no value.
					Select Case colType(innerloop)
						Case "Char"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = colValue(innerloop)
						Case "Date"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = Convert.ToDateTime(colValue(innerloop))
						Case "Decimal"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = CDec(colValue(innerloop))
						Case "Double"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = CDbl(colValue(innerloop))
						Case "Int"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = Convert.ToInt32(colValue(innerloop))
						Case "Numeric"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = Convert.ToDecimal(colValue(innerloop))
						Case "VarChar"
							CommandStoredProcedure.Parameters(colName(innerloop)).Value = colValue(innerloop)
					End Select

				End If
			Next

			' ** run stored procedure
			If lReadOpen Then
				dbRead.Close()
				lReadOpen = False
			End If
			lIsNonquery = True
			lAffectedRecords = CommandStoredProcedure.ExecuteNonQuery()

			Dim lDuration As TimeSpan = Now.Subtract(lStartTime)
			lLastTimeDuration = CInt(lDuration.TotalMilliseconds)

			' ** set output variables
			For lIndex = 0 To colDirection.Length - 1
				If colDirection(lIndex) = "Output" Then
					LogMessage("output parameter " & colName(lIndex) & "=" & CommandStoredProcedure.Parameters(colName(lIndex)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
					SetUserVar(colVariable(lIndex), If(IsDBNull(CommandStoredProcedure.Parameters(colName(lIndex)).Value), "", CStr(CommandStoredProcedure.Parameters(colName(lIndex)).Value)))
				End If
			Next

		Catch ex As Exception

			' ** error
			lErrorMessage = ex.Message
			Return False

		End Try

		Return True

	End Function


	''' <summary>
	''' Makes sure strTable exists with columns strServer and strInstance. If the table is missing,
	''' it is created; if it exists but lacks either column, it is dropped and recreated, losing its
	''' rows. Returns True when the table was already complete or was created.
	''' </summary>
	Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean

		' ** check for pairing partner
		On Error GoTo CreatePartnerTable_Error

		Dim lstrSplit() As String
		Dim ls As String
		' The split gives the required column names "STRSERVER" and "STRINSTANCE".
		lstrSplit = "STRSERVER_STRINSTANCE".Split("_")

		' ** create a table containing database and instance possibilities, to check against
		Dim dt As DataTable = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		Dim ro As DataRow

		Dim blnServeR As Boolean = False
		For Each ro In dt.Rows
			' In the OLE DB Columns schema, item 2 is the table name and item 3 the column name;
			' the table name is compared case-sensitively.
			If ro(2).ToString = strTable Then
				blnServeR = True
				Exit For
			End If
		Next
		Dim blnTable As Boolean = blnServeR
		If blnServeR Then
			For Each ls In lstrSplit
				' Each required column resets the flag, so it ends True only if every name was
				' found; for example, a table holding only strServer ends False and is rebuilt.
				blnServeR = False
				For Each ro In dt.Rows
					If ro(2).ToString = strTable AndAlso ro(3).ToString.ToUpper = ls.ToUpper Then
						blnServeR = True
						Exit For
					End If
				Next
				If Not blnServeR Then
					Exit For
				End If
			Next
		End If

		If Not blnServeR Then
			' DROP and CREATE do not match Query's non-query pattern, so they run through
			' ExecuteReader and leave the reader marked open.
			If Not blnTable OrElse Query("DROP TABLE " & strTable) Then
				If Query("CREATE TABLE " & strTable & " (strServer VarChar(50), strInstance VarChar(2))") Then
					LogMessage(">>> Created Pairing Partner table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
					Return True
				Else
					Return False
				End If
			Else
				Return False
			End If
		Else
			Return True
		End If

CreatePartnerTable_Error:

		LogMessage(">>> ERROR in CheckCreatePartnerTable: " & Err.Description, LogMessageEnum.eSystemError, True)
		Return False

	End Function


	''' <summary>
	''' Same check-and-rebuild as CheckCreatePartnerTable, but requires strHash, strServer and
	''' strInstance.
	''' </summary>
	Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean

		' ** check for hash table
		On Error GoTo CreateHashingTable_Error

		Dim lstrSplit() As String
		Dim ls As String
		lstrSplit = "STRHASH_STRSERVER_STRINSTANCE".Split("_")

		' ** create a table containing database and instance possibilities, to check against
		Dim dt As DataTable = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		Dim ro As DataRow

		Dim blnServeR As Boolean = False
		For Each ro In dt.Rows
			If ro(2).ToString = strTable Then
				blnServeR = True
				Exit For
			End If
		Next
		Dim blnTable As Boolean = blnServeR
		If blnServeR Then
			For Each ls In lstrSplit
				blnServeR = False
				For Each ro In dt.Rows
					If ro(2).ToString = strTable AndAlso ro(3).ToString.ToUpper = ls.ToUpper Then
						blnServeR = True
						Exit For
					End If
				Next
				If Not blnServeR Then
					Exit For
				End If
			Next
		End If

		If Not blnServeR Then
			If Not blnTable OrElse Query("DROP TABLE " & strTable) Then
				If Query("CREATE TABLE " & strTable & " (strHash VarChar(50), strServer VarChar(50), strInstance VarChar(2))") Then
					LogMessage(">>> Created Pairing Hashing table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
					Return True
				Else
					Return False
				End If
			Else
				Return False
			End If
		Else
			Return True
		End If

CreateHashingTable_Error:

		LogMessage(">>> ERROR in CheckCreateHashingTable: " & Err.Description, LogMessageEnum.eSystemError, True)
		Return False

	End Function


	''' <summary>
	''' Relays informational messages that the server sends on this connection to the log.
	''' </summary>
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
	End Sub

End Class
