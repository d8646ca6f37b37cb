' Wraps one ODBC connection and up to two readers on it, and reports failures as Boolean results
' with a stored message instead of exceptions. Callers set DataSource, credentials, Database and
' the timeouts through write-only properties, then call Open, which builds the connection string
' and replaces any earlier connection. Query and Query2 each run a statement on that connection
' and keep their own reader, which Read and Read2 return afterwards. Each of these calls closes
' the reader that its own pair left open. Server info messages from the current connection go to
' the shared log.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
''' <summary>
''' Description of dbODBC.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseODBC
	Private WithEvents dbCon As OdbcConnection
	Private dbRead As OdbcDataReader
	Private dbRead2 As OdbcDataReader
	Private dbTrans As OdbcTransaction
	
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	
	''' <summary>
	''' Only Open sets this, so it reports the result of the last Open call, not whether dbCon is
	''' still open now.
	''' </summary>
	Private lOpen As Boolean
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	Private lDatabase As String
	Private lErrorMessage As String
	''' <summary>
	''' True while dbRead came from the select path of the latest Query; Open resets both flags, and
	''' lReadOpen2 does the same job for Query2 and dbRead2.
	''' </summary>
	Private lReadOpen As Boolean
	Private lReadOpen2 As Boolean
	
	Public ReadOnly Property ErrorMessage() As String
		Get
			ErrorMessage = lErrorMessage
		End Get
	End Property
	
	Public ReadOnly Property SchemaTables() As DataTable
		Get
			' Needs Open to have been called first, because dbCon is Nothing before any Open and
			' this line throws.
			SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
		End Get
	End Property
	
	Public ReadOnly Property SchemaColumns() As DataTable
		Get
			SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
		End Get
	End Property
	
	Public ReadOnly Property Connection() As OdbcConnection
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
	
	''' <summary>
	''' Returns False and keeps the exception text in ErrorMessage rather than throwing.
	''' ErrorMessage is never cleared, and a failed reopen sets isOpen back to False.
	''' </summary>
	Public Function Open() As Boolean
		Try
			Dim dbConnectionString As String
			lReadOpen = False
			lReadOpen2 = False
			dbConnectionString = "" & lDataSource & ""
			' Username and Password are appended only when they are non-empty, and Database adds a
			' DATABASE=...; pair only when it is set, so each unset field leaves its part out.
			If lUsername <> "" Then
				dbConnectionString = dbConnectionString & "" & lUsername & ""
			End If
			If lPassword <> "" Then
				dbConnectionString = dbConnectionString & "" & lPassword & ""
			End If
			If lDatabase <> "" Then
				dbConnectionString = dbConnectionString & "DATABASE=" & lDatabase & ";"
			End If
			' The earlier connection is closed before the field is reassigned; because dbCon is
			' WithEvents, the InfoMessage handler then follows the new connection.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New OdbcConnection(dbConnectionString)
			' If ConnectionTimeout is never set, this is 0, which ODBC treats as no time limit.
			dbCon.ConnectionTimeout = dbConnectTimeout
			dbCon.Open()
		Catch ex As Exception
			lErrorMessage = ex.Message()
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function
	
	Public Function Query(ByVal sqlQuery As String) As Boolean
		Try
			Dim dbCmd As OdbcCommand
			'close previous read
			If dbRead IsNot Nothing Then
				If Not dbRead.IsClosed() Then
					dbRead.Close()
				End If
			End If
			dbCmd = New OdbcCommand(sqlQuery, dbCon)
			dbCmd.CommandTimeout = dbQueryTimeout
			If lReadOpen Then dbRead.Close()
			' A statement that starts with "select", in any case, takes the reader path. Anything
			' else runs as a non-query, and Read keeps returning the earlier, closed reader.
			If Regex.IsMatch(sqlQuery, "^\s*select\b", RegexOptions.IgnoreCase) Then
				dbRead = dbCmd.ExecuteReader()
				lReadOpen = True
			Else
				dbCmd.ExecuteNonQuery()
				lReadOpen = False
			End If
		Catch ex As Exception
			' The message is stored without a prefix, unlike those of DatabaseSQLSERVER, so
			' ErrorMessage alone does not show whether Open or Query failed.
			lErrorMessage = ex.Message()
			Return False
		End Try
		Return True
	End Function
	
	Public Function Read() As OdbcDataReader
		' Nothing until the first select succeeds; the caller reads from this reader, and the next
		' Query closes it.
		Return dbRead
	End Function
	
	Public Function Query2(ByVal sqlQuery As String) As Boolean
		Try
			Dim dbCmd As OdbcCommand
			' Works like Query but on dbRead2 and lReadOpen2, so it leaves the reader returned by
			' Read untouched.
			If dbRead2 IsNot Nothing Then
				If Not dbRead2.IsClosed Then
					dbRead2.Close()
				End If
			End If
			dbCmd = New OdbcCommand(sqlQuery, dbCon)
			dbCmd.CommandTimeout = dbQueryTimeout
			If lReadOpen2 Then
				dbRead2.Close()
			End If
			If Regex.IsMatch(sqlQuery, "") Then
				dbRead2 = dbCmd.ExecuteReader()
				lReadOpen2 = True
			Else
				dbCmd.ExecuteNonQuery()
				lReadOpen2 = False
			End If
		Catch ex As Exception
			lErrorMessage = ex.Message()
			Return False
		End Try
		Return True
	End Function
	
	Public Function Read2() As OdbcDataReader
		Return dbRead2
	End Function
	
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
		modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)
	End Sub
End Class
