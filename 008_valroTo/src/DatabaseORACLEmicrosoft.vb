' Wraps an Oracle connection opened through OLE DB with the OraOLEDB provider. The constructor
' sets defaults, callers then set source, credentials and timeouts and call Open, which builds the
' connection string and opens it. Query runs SQL text on that connection and keeps one reader,
' which Read hands out. Errors are caught, their text kept for ErrorMessage, and the method
' returns False. Server info messages are passed to LogMessage.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEmicrosoft

	Private WithEvents dbCon As OleDbConnection
	
	Private dbRead As OleDbDataReader
	Private dbTrans As OleDbTransaction
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	Private lOpen As Boolean
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	
	Private lErrorMessage As String
	Private lReadOpen As Boolean

    ''' <summary>
    ''' Defaults give a 30-second connect and a 300-second command timeout, used unless the setters
    ''' change them before Open or Query.
    ''' </summary>
    Public Sub New()

        dbConnectTimeout = 30
        dbQueryTimeout = 300
        lOpen = False
        lDataSource = ""
        lUsername = ""
        lPassword = ""

        lErrorMessage = ""
        lReadOpen = False

    End Sub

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
            ' Takes no table filter, so it returns the columns of every table the provider
            ' reports.
            SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property

	Public ReadOnly Property Connection() As OleDbConnection
		Get
			Connection = dbCon
		End Get
	End Property

	Public WriteOnly Property DataSource() As String
		Set(ByVal value As String)
			lDataSource = Value
		End Set
	End Property

	Public WriteOnly Property Username() As String
		Set(ByVal value As String)
			lUsername = Value
		End Set
	End Property

	Public WriteOnly Property Password() As String
		Set(ByVal value As String)
			lPassword = Value
		End Set
	End Property

	Public ReadOnly Property isOpen() As Boolean
		Get
			isOpen = lOpen
		End Get
	End Property

	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
	End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

	''' <summary>
	''' Clears the reader flag and closes any earlier connection before replacing it; the error text
	''' is stored without a prefix.
	''' </summary>
	Public Function Open() As Boolean
		Try
			lReadOpen = False
			
			If Not dbCon Is Nothing Then dbCon.Close()
			' With source "ORCL", user "app" and the default timeout the string reads
			' "Provider=OraOLEDB.Oracle.1;Data Source=ORCL;User ID=app;Password=…;Connect
			' Timeout=30;".
			dbCon = New OleDbConnection("Provider=OraOLEDB.Oracle.1;" & "Data Source=" & lDataSource & ";User ID=" & lUsername & ";Password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString & ";")
			dbCon.Open()
		Catch ex As Exception
			lErrorMessage = ex.Message
			lOpen = False
			Return False
		End Try
		
		' Reached only when the connection opened; a failure sets lOpen to False.
		lOpen = True
		
		Return True
	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean

		Try
			' The previous reader is closed first because dbRead is about to be replaced.
			If Not (dbRead Is Nothing) Then
				If dbRead.IsClosed = False Then
					dbRead.Close()
				End If
			End If

            Dim dbCommand As New OleDbCommand(sqlQuery, dbCon)
            ' Seconds; 300 unless QueryTimeout was set.
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' Only text starting with SELECT, in any case and after optional whitespace, returns a
            ' reader.
            If Regex.IsMatch(sqlQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then
                ' For example "  select 1 from dual" matches because of the leading \s*, while
                ' "WITH …" runs as a non-query.
                dbRead = dbCommand.ExecuteReader()
                lReadOpen = True
            Else
                dbCommand.ExecuteNonQuery()
                lReadOpen = False
            End If
		Catch ex As Exception
			lErrorMessage = ex.Message
			' dbRead keeps its previous, already closed reader when the command fails.
			Return False
		End Try
		
		Return True
	End Function

	''' <summary>
	''' Returns the reader from the last SELECT; after a non-query it is the earlier reader, already
	''' closed.
	''' </summary>
	Public Function Read() As OleDbDataReader
		Return dbRead
	End Function

	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Logs each server info message at normal level.
		Call LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
	End Sub
	
End Class
