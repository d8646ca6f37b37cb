' Wraps one ODBC connection, chosen by DSN name, and at most one forward-only reader on it. A
' caller sets Database and the timeouts, calls Open, then runs statements with Query and fetches
' rows through Read. Each Query closes the reader left by the previous one, so only the latest
' result can be read. Failures are not thrown: they come back as a False return, with the text in
' ErrorMessage.
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseACCESS

	Private dbCon As OdbcConnection
	Private dbRead As OdbcDataReader
	Private dbTrans As OdbcTransaction
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer

	''' <summary>
	''' Only Open sets this, so it reflects the last Open attempt and not later failures in Query.
	''' </summary>
	Private lOpen As Boolean
	Private lMDB As String
	Private lErrorMessage As String
	''' <summary>
	''' True while dbRead holds the reader of the latest select-type Query; Open resets it.
	''' </summary>
	Private lReadOpen As Boolean

	Public ReadOnly Property ErrorMessage() As String
		Get
			Return lErrorMessage
		End Get
	End Property

	Public ReadOnly Property SchemaTables() As DataTable
		Get
			' Uses dbCon directly, so Open must have run first; before that dbCon is Nothing.
			Return dbCon.GetSchema(Data.Odbc.OdbcMetaDataCollectionNames.Tables)
		End Get
	End Property

	Public ReadOnly Property SchemaColumns() As DataTable
		Get
			Return dbCon.GetSchema(Data.Odbc.OdbcMetaDataCollectionNames.Columns)
		End Get
	End Property

	Public ReadOnly Property Connection() As OdbcConnection
		Get
			Return dbCon
		End Get
	End Property

	Public WriteOnly Property Database() As String
		Set(ByVal Value As String)
			lMDB = Value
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

			' A repeated Open closes the current connection before replacing it.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New Odbc.OdbcConnection("DSN = " & lMDB)
			' Set ConnectionTimeout before Open; if it was never set, the field's default 0 is
			' passed on.
			dbCon.ConnectionTimeout = dbConnectTimeout
			dbCon.Open()

		Catch excep As Exception
			' On failure isOpen turns False and the reason is left in ErrorMessage.
			lErrorMessage = excep.Message
			lOpen = False
			Return False
		End Try

		lOpen = True

		Return True

	End Function

	Public Function Query(ByVal sqlQuery As String) As Boolean

		Dim dbcmd As OdbcCommand

		Try

			'NOTE:  Otherwise the ExecuteNonQuery will throw the "connection is already in use" error.
			If dbRead IsNot Nothing Then
				If Not dbRead.IsClosed Then
					dbRead.Close()
				End If
			End If

			dbcmd = New OdbcCommand(sqlQuery, dbCon)

			' QueryTimeout applies to each command; left unset it stays 0, which ADO.NET treats as
			' no limit.
			dbcmd.CommandTimeout = dbQueryTimeout

			If lReadOpen Then
				dbRead.Close()
			End If

			' Only statements containing "select" (in any letter case) anywhere get a reader; everything else
			' runs as a non-query and returns no rows.
			If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "select", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
				dbRead = dbcmd.ExecuteReader()
				lReadOpen = True
			Else
				' dbRead still points at the closed reader here, so Read returns that closed
				' object.
				lReadOpen = False
				dbcmd.ExecuteNonQuery()
			End If

		Catch excep As Exception
			lErrorMessage = excep.Message

			Return False
		End Try

		Return True
	End Function

	Public Function Read() As OdbcDataReader
		' Returns Nothing until a select-type Query has run; rows must be read before the next
		' Query closes the reader.
		Return dbRead
	End Function

End Class
