' Wraps one SQL Server connection and a single reader, and reports failures as Boolean results
' with a prefixed message instead of exceptions. Callers set server, database, credentials,
' timeouts and security flags through write-only properties, then call Open. Open assembles the
' connection string, replaces any earlier connection and records how long this took. Query then
' runs one statement and either leaves a reader for Read or records the affected row count and
' sets isNonQuery. Server info messages from the current connection go to the shared log.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
''' <summary>
''' Description of dbSQLSERVER.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseSQLSERVER
	Private WithEvents dbCon As SqlConnection
	Private dbTrans As SqlTransaction
	Private dbRead As SqlDataReader
	Private dbDataset As DataSet
	
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	Private dbUseLogonIdentity As Boolean
	Private dbPersistSecurityInfo As Boolean
	
	Private lOpen As Boolean
	Private lServer As String
	Private lUsername As String
	Private lPassword As String
	Private lDatabase As String
	Private lErrorMessage As String
	''' <summary>
	''' Only the non-query path of Query updates this, so after a select it still holds the previous
	''' count; SqlClient reports -1 for statement types that do not count rows.
	''' </summary>
	Private lAffectedRecords As Integer
	Private lIsNonquery As Boolean
	
	Private lLastTimeDuration As Integer 'to be assigned after connection is open
	Private lReadOpen As Boolean
	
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
			SchemaTables = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
		End Get
	End Property
	
	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			Dim resResult As DataTable
			' An empty name returns the columns of every table; otherwise the third restriction,
			' which is the table name in the SqlClient Columns collection, narrows the result to
			' that table across all catalogs and owners.
			If tableName = "" Then
				resResult = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
			Else
				resResult = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String(3) {Nothing, Nothing, tableName, Nothing})
			End If
			SchemaColumns = resResult
		End Get
	End Property
	
	Public ReadOnly Property Connection() As SqlConnection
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
			' This reflects only the result of the last Open; closing the object returned by
			' Connection does not change it.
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
	''' Returns False on failure, with the message prefixed "SqlConnection: " in ErrorMessage.
	''' A failed Open sets isOpen back to False.
	''' </summary>
	Public Function Open() As Boolean
		Dim dblTimeStart As Date
		Dim connectionString As String
		Dim arrCon() As String
		Dim tsDuration As TimeSpan
		Try
			' Reset first so that a failure anywhere below leaves LastDuration at 0.
			lLastTimeDuration = 0
			dblTimeStart = Now
			' Integrated Security=SSPI always leads the string; Connect Timeout comes from
			' ConnectionTimeout, and an unset 0 makes SqlClient wait without limit.
			arrCon = New String(6) {"Integrated Security=SSPI;Connect Timeout=", dbConnectTimeout.ToString(), ";Server=", lServer, ";Initial Catalog=", lDatabase, ";"}
			connectionString = String.Concat(arrCon)
			If dbPersistSecurityInfo Then
				connectionString = connectionString & "Persist Security Info=True;"
			Else
				connectionString = connectionString & "Persist Security Info=False;"
			End If
			' With UseLogonIdentity set, only the Log on Identity keyword is added; otherwise
			' Username and Password are appended, even when they are empty.
			If dbUseLogonIdentity Then
				connectionString = connectionString & "Log on Identity;"
			Else
				arrCon = New String(5) {connectionString, "", lUsername, ";Password=", lPassword, ";"}
				connectionString = String.Concat(arrCon)
			End If
			' The earlier connection is closed inside the timed span, so its cost counts in
			' LastDuration; WithEvents moves the InfoMessage handler to the new connection.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New SqlConnection(connectionString)
			dbCon.Open()
			tsDuration = Now.Subtract(dblTimeStart)
			' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
			lLastTimeDuration = CInt(tsDuration.TotalMilliseconds)
		Catch ex As Exception
			lErrorMessage = "SqlConnection: " & ex.Message()
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function
	
	Public Function Query(ByVal sqlQuery As String) As Boolean
		Try
			If dbRead IsNot Nothing Then
				If Not dbRead.IsClosed Then
					'close this reader
					dbRead.Close()
				End If
			End If
			
			Dim transaction As SqlCommand
			transaction = New SqlCommand(sqlQuery, dbCon)
			' If QueryTimeout is never set, this stays 0, which means no command time limit.
			transaction.CommandTimeout = dbQueryTimeout
			If lReadOpen Then dbRead.Close()
			
			' A statement that starts with "select", in any case, yields a reader. Other statements
			' run as non-queries.
			If Regex.IsMatch(sqlQuery, "^\s*select\b", RegexOptions.IgnoreCase) Then
				dbRead = transaction.ExecuteReader()
				lReadOpen = True
				lIsNonquery = False
			Else
				lAffectedRecords = transaction.ExecuteNonQuery()
				lReadOpen = False
				' After a successful call, isNonQuery tells the caller whether to use
				' AffectedRecords or Read; a failed statement leaves both flags as they were.
				lIsNonquery = True
			End If
			
		Catch ex As Exception
			' The prefix lets ErrorMessage show whether Query or Open, with its "SqlConnection: "
			' prefix, failed.
			lErrorMessage = "Query: " & ex.Message()
			Return False
		End Try
		Return True
	End Function
	
	Public Function Read() As SqlDataReader
		' Nothing before the first select; after a non-query this is the earlier reader, which is
		' already closed.
		Return dbRead
	End Function
	
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
		modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)
	End Sub
End Class
