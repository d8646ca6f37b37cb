' Applies the same open, query and read pattern as the ODBC wrapper, but over OLE DB. The
' connection string is built from DataSource, Username, Password and the connect timeout. Each
' Query closes the previous reader, and a reader is produced only for statements matching select
' or show. Errors come back as False, with the text in ErrorMessage. Informational messages raised
' by the connection are passed to LogMessage from modCommon.
Imports renroNo.modCommon
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseORACLEmicrosoft

	''' <summary>
	''' WithEvents means that when Open assigns a new connection, dbCon_InfoMessage is moved onto
	''' it.
	''' </summary>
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

	Public ReadOnly Property ErrorMessage() As String
		Get
			Return lErrorMessage
		End Get
	End Property

	Public ReadOnly Property SchemaTables() As DataTable
		Get
			Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
		End Get
	End Property

	Public ReadOnly Property SchemaColumns() As DataTable
		Get
			Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
		End Get
	End Property

	Public ReadOnly Property Connection() As OleDbConnection
		Get
			Return dbCon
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
			Return lOpen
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

	Public Function Open() As Boolean

		Try

			lReadOpen = False

			If Not dbCon Is Nothing Then dbCon.Close()
			' Values are concatenated as given, so all three properties and ConnectionTimeout must
			' be set before Open. For example, a timeout of 15 yields "Connect Timeout=15" in the
			' string.
			dbCon = New OleDbConnection("Provider=MSDAORA.1;Persist Security Info=True;Data Source=" & lDataSource & ";User ID=" & lUsername & ";Password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString & ";OLE DB Services=-4")
			dbCon.Open()

		Catch excep As Exception
			lErrorMessage = excep.Message
			lOpen = False
			Return False
		End Try

		lOpen = True

		Return True

	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean

		Dim dbcmd As OleDbCommand

		Try

			'NOTE:  Otherwise the ExecuteNonQuery will throw the "connection is already in use" error.
			If dbRead IsNot Nothing Then
				If Not dbRead.IsClosed Then
					dbRead.Close()
				End If
			End If

			dbcmd = New OleDbCommand(sqlQuery, dbCon)

			' Unlike the connect timeout, this is set on each command rather than in the
			' connection string.
			dbcmd.CommandTimeout = dbQueryTimeout

			If lReadOpen Then
				dbRead.Close()
			End If

			' Statements containing "select" or "show" anywhere, in any case, get a reader; all
			' others run as non-queries.
			If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "select|show", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
				dbRead = dbcmd.ExecuteReader()
				lReadOpen = True
			Else
				' lReadOpen is cleared only after the statement succeeds; if it throws, the
				' earlier value stays.
				dbcmd.ExecuteNonQuery()

				lReadOpen = False

			End If

		Catch excep As Exception
			lErrorMessage = excep.Message
			Return False
		End Try

		Return True
	End Function

	Public Function Read() As OleDbDataReader
		' Same contract as the ODBC version: Nothing before any reader-producing Query, and closed
		' by the next Query.
		Return dbRead
	End Function

	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Each provider informational message is logged at normal level with gAutoLog and False;
		' this does not change Query's return value.
		LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
	End Sub

End Class
