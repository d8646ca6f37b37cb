' Opens and holds one connection through the Oracle OLE DB provider, using either operating-system
' authentication or a user name and password. Query sends one SQL statement, running modifying
' statements directly and keeping a reader for the others, which Read returns. Open and Query
' report failure by returning False with the message in ErrorMessage.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEoledb
	
	Private WithEvents dbCon As OleDbConnection
	Private dbRead As OleDbDataReader
	Private dbTrans As OleDbTransaction
	
	Private dbConnectTimeout As Integer = 30
	Private dbQueryTimeout As Integer = 300
	
	Private lOpen As Boolean = False
	Private lDataSource As String = ""
	Private lUsername As String = ""
	Private lPassword As String = ""
	Private lErrorMessage As String = ""
	''' <summary>
	''' When True, Open uses OSAuthent=1 and ignores Username and Password.
	''' </summary>
	Private lTrusted As Boolean = False
	
	Private lReadOpen As Boolean = False
	
	WriteOnly Property TrustedConnection() As Boolean
		Set(ByVal Value As Boolean)
			lTrusted = Value
		End Set
	End Property
	
	ReadOnly Property ErrorMessage() As String
		Get
			Return lErrorMessage
		End Get
	End Property
	
	ReadOnly Property SchemaTables() As DataTable
		Get
			Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
		End Get
	End Property
	
	ReadOnly Property SchemaColumns() As DataTable
		Get
			Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property
	
	ReadOnly Property Connection() As OleDbConnection
		Get
			Return dbCon
		End Get
	End Property
	
	WriteOnly Property DataSource() As String
		Set(ByVal Value As String)
			lDataSource = Value
		End Set
	End Property
	
	WriteOnly Property Username() As String
		Set(ByVal Value As String)
			lUsername = Value
		End Set
	End Property
	
	WriteOnly Property Password() As String
		Set(ByVal Value As String)
			lPassword = Value
		End Set
	End Property
	
	ReadOnly Property isOpen() As Boolean
		Get
			Return lOpen
		End Get
	End Property
	
	WriteOnly Property ConnectionTimeout() As Integer
		Set(ByVal Value As Integer)
			dbConnectTimeout = Value
		End Set
	End Property
	
	WriteOnly Property QueryTimeout() As Integer
		Set(ByVal Value As Integer)
			dbQueryTimeout = Value
		End Set
	End Property
	
	Function Open() As Boolean
		
		Try
			
			lReadOpen = False
			
			' With DataSource "orcl", user "u", password "p" and the defaults, the result is
			' "Provider=OraOLEDB.Oracle;Data Source=orcl;User ID=u;Password=p;Connect
			' Timeout=30;". The connect timeout is passed only in this string.
			Dim lConnect As String = "Provider=OraOLEDB.Oracle;"
			lConnect = lConnect & "Data Source=" & lDataSource & ";"
			If lTrusted Then
				lConnect = lConnect & "OSAuthent=1;"
			Else
				' Both keys are written even when empty.
				lConnect = lConnect & "User ID=" & lUsername & ";Password=" & lPassword & ";"
			End If
			
			lConnect = lConnect & "Connect Timeout=" & dbConnectTimeout & ";"
			' Closes and disposes any earlier connection and its reader before replacing it.
			If dbCon IsNot Nothing Then Close()
			dbCon = New OleDbConnection(lConnect)
			dbCon.Open()
			
		Catch ex As Exception
			
			lErrorMessage = ex.Message
			Return False
			
		End Try
		
		lOpen = True
		Return True
		
	End Function
	
	Sub Close()
		
		' Errors are skipped, so dbCon is still closed when dbRead is Nothing.
		On Error Resume Next
		
		dbRead.Close()
		dbCon.Close()
		dbCon.Dispose()
		lOpen = False
		
	End Sub
	
	Function Query(ByVal sqlQuery As String) As Boolean
		
		Try
			
			Dim dbCmd As OleDbCommand = New OleDbCommand(sqlQuery, dbCon)
			dbCmd.CommandTimeout = dbQueryTimeout
			
			If lReadOpen Then
				dbRead.Close()
			End If
			
			' Only text that opens with spaces and then insert, delete, update or alter skips the
			' reader. Everything else returns one, including an update led by a tab.
			If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
				dbCmd.ExecuteNonQuery()
				dbCmd.Dispose()
				lReadOpen = False
			Else
				dbRead = dbCmd.ExecuteReader()
				lReadOpen = True
			End If
			
		Catch ex As Exception
			
			lErrorMessage = ex.Message
			Return False
			
		End Try
		
		Return True
		
	End Function
	
	''' <summary>
	''' Nothing before the first reading query. After a modifying query it is the earlier reader,
	''' already closed.
	''' </summary>
	Function Read() As OleDbDataReader
		Return dbRead
	End Function
	
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		
		LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
		
	End Sub
End Class
