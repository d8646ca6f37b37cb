Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Text.RegularExpressions

''' <summary>
''' OLE DB counterpart of DatabaseORACLE with a single reader, an optional trusted login and default
''' timeouts set in the constructor.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEoledb
	
	Private WithEvents dbCon As OleDbConnection
	Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction

    'timeout in seconds
    Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	
	'ConnectionState seems to have issues
	Private lOpen As Boolean 'True if connection is open
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	''' <summary>
	''' Holds the last failure only; a later success does not clear it, and the message is stored
	''' without a prefix.
	''' </summary>
	Private lErrorMessage As String
	Private lTrusted As Boolean
	Private lReadOpen As Boolean
	
	''' <summary>
	''' Must be set before Open; it only changes the connection string built there.
	''' </summary>
	Public WriteOnly Property TrustedConnection() As Boolean
		Set(ByVal Value As Boolean)
			
			lTrusted = Value
			
		End Set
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
			' Returns columns for all tables; this class takes no table filter.
			SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property
	
	Public ReadOnly Property Connection() As OleDbConnection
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
	
	Public Sub New()
		
		MyBase.New()
		
		' Defaults: 30 seconds to connect, 300 seconds per command.
		dbConnectTimeout = 30
		dbQueryTimeout = 300
		lOpen = False
		
		lDataSource = ""
		lUsername = ""
		lPassword = ""
		
		lErrorMessage = ""
		
		lTrusted = False
		lReadOpen = False
		
	End Sub
	
	Public Function Open() As Boolean
		
		Dim cString As String
		
		Try
			lReadOpen = False
			
			''Persist security info to prevent MSAS error message...
			'''the data source error may occur if the "Persist Security Info" property is set to False'
			cString = "Provider=MSDAORA.1;Persist Security Info=True;Connection Timeout=" & dbConnectTimeout.ToString & ";"
			cString = cString & "Data Source=" & lDataSource & ";"
			
			''Trusted connection
			If lTrusted Then
				''No password for Trusted connection
				cString = cString & "User Id=/;"
				
			Else
				''Non-trusted
				cString = cString & "User Id=" & lUsername & ";Password=" & lPassword & ";"
			End If
			
			If Not dbCon Is Nothing Then dbCon.Close()
			' With TrustedConnection, "User Id=/" asks Oracle for an operating-system login, and
			' Username and Password are not used.
			dbCon = New OleDbConnection(cString)
			
			dbCon.Open()
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			lOpen = False
			Open = False
			Exit Function
		End Try
		
		' Set only on success; a failed Open sets the flag back to False.
		lOpen = True
		
		Open = True
	End Function
	
	Public Function Query(ByVal sqlQuery As String) As Boolean
		
        Dim dbComm As OleDbCommand

		Try
	        ''Close Select statements.  I.E. the type of query that return data-set
	        If Not (dbRead Is Nothing) Then
	            If Not dbRead.IsClosed Then
	                dbRead.Close()
	            End If
	        End If

	        dbComm = New OleDbCommand(sqlQuery, dbCon)

	        dbComm.CommandTimeout = dbQueryTimeout

	        ' The statement test below is case-sensitive and anchored at the start, so "insert" or
	        ' " Insert" takes the other branch.
	        If lReadOpen Then
	            dbRead.Close()
	        End If

	        ''If true, then it's something like an update query or the like.
	        ''If false, then an Execute statement that returns data.
			If Regex.IsMatch(sqlQuery, "^Insert|^Update|^Delete|^Create|^Drop") Then
				dbComm.ExecuteNonQuery()
				
				lReadOpen = False
			Else
				dbRead = dbComm.ExecuteReader
				
				lReadOpen = True
			End If
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			Query = False
			Exit Function
		End Try
		
		Query = True
	End Function
	
	''' <summary>
	''' Returns Nothing before any reader was created.
	''' </summary>
	Public Function Read() As OleDbDataReader
		
		Read = dbRead
		
	End Function

    ''' <summary>
    ''' Provider notices are logged at normal level and do not touch ErrorMessage.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage

        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub
	
End Class
