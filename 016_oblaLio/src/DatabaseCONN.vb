' Wraps an Oracle and a MySQL connection behind the same pattern: the caller sets the connection
' properties, calls Open, then Query, then Read to walk the returned data reader. Each wrapper
' keeps one connection and the reader from its last query, and Query closes that reader before
' running the next command. The Oracle wrapper adds a second reader channel (Query2/Read2) on the
' same connection. Failures do not throw; methods return False and leave the text in ErrorMessage.
' Statements whose text starts with a recognised keyword run as non-queries and produce no new
' reader.
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports System.Data.Common
Imports System.ComponentModel

''' <summary>
''' Database wrapper for oracle databases.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLE

#Region "class variables and properties"
	''' <summary>
	''' Declared WithEvents so dbCon_InfoMessage stays attached each time Open assigns a new
	''' connection object.
	''' </summary>
	Private WithEvents dbCon As OracleConnection
	Private dbRead As OracleDataReader
	Private dbRead2 As OracleDataReader
	''' <summary>
	''' Seconds, defaulting to 30 in the constructor and passed into the connection string by Open.
	''' </summary>
	Private dbConnectTimeout As Integer
	''' <summary>
	''' Seconds, defaulting to 300, applied to each command created by Query and Query2.
	''' </summary>
	Private dbQueryTimeout As Integer

	Private lOpen As Boolean
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	Private lErrorMessage As String

	''' <summary>
	''' True while dbRead holds a reader opened by the last Query; Open resets both flags.
	''' </summary>
	Private lReadOpen As Boolean
	Private lReadOpen2 As Boolean

	Public ReadOnly Property ErrorMessage() As String
		Get
			Return lErrorMessage
		End Get
	End Property
	Public ReadOnly Property SchemaTables() As DataTable
		Get
			' dbCon is Nothing until Open has run, so reading the schema before then raises an
			' exception rather than returning False.
			Return dbCon.GetSchema("Tables")
		End Get
	End Property
	Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				Return dbCon.GetSchema("Columns")
			Else
				' The second restriction slot is the table name; the Nothing slot leaves the owner
				' restriction open.
				Return dbCon.GetSchema("Columns", New String() {Nothing, tableName})
			End If
		End Get
	End Property
	Public ReadOnly Property Connection() As OracleConnection
		Get
			Return dbCon
		End Get
	End Property
	Public WriteOnly Property DataSource() As String
		Set(value As String)
			lDataSource = value
		End Set
	End Property
	Public WriteOnly Property Username() As String
		Set(value As String)
			lUsername = value
		End Set
	End Property
	Public WriteOnly Property Password() As String
		Set(value As String)
			lPassword = value
		End Set
	End Property
	Public ReadOnly Property isOpen() As Boolean
		Get
			Return lOpen
		End Get
	End Property
	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(value As Integer)
			dbConnectTimeout = value
		End Set
	End Property
	Public WriteOnly Property QueryTimeout() As Integer
		Set(value As Integer)
			dbQueryTimeout = value
		End Set
	End Property
#End Region

	''' <summary>
	''' Constructor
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
		lReadOpen2 = False
	End Sub

	''' <summary>
	''' Open database connection
	''' </summary>
	Public Function Open() As Boolean
		Try
			lReadOpen = False

			lReadOpen2 = False
			' Closing the earlier connection first lets Open be called again to reconnect with the
			' current property values.
			If Not dbCon Is Nothing Then dbCon.Close()
			' With default timeouts this produces a string ending in "Connection Timeout=30;".
			dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";")
			dbCon.Open()
		Catch ex As Exception
			lErrorMessage = "Error connecting to database: " & ex.Message
			' The new connection object stays in dbCon even though it did not open.
			lOpen = False
			Return False
		End Try
		lOpen = True
		Return True
	End Function

	''' <summary>
	''' Query database
	''' </summary>
	Public Function Query(sqlQuery As String) As Boolean
		Try
			If Not dbRead Is Nothing Then
				If Not dbRead.IsClosed() Then
					dbRead.Close()
				End If
			End If

			Dim dbCom As New OracleCommand(sqlQuery, dbCon)
			dbCom.CommandTimeout = dbQueryTimeout

			If lReadOpen Then
				dbRead.Close()
			End If

			' The match is anchored and case-sensitive, so "BEGIN ..." runs as a PL/SQL block
			' without a reader, while "begin ..." or text with leading spaces goes through
			' ExecuteReader. After a block, dbRead still refers to the closed reader from the
			' previous query.
			If Regex.IsMatch(sqlQuery, "^(BEGIN|DECLARE)") Then
				dbCom.ExecuteNonQuery()
				lReadOpen = False
			Else
				dbRead = dbCom.ExecuteReader()
				lReadOpen = True
			End If
		Catch ex As Exception
			' Unlike Open, the message is stored without a prefix, and isOpen is left unchanged.
			lErrorMessage = ex.Message
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Get reader (result) of last query
	''' </summary>
	Public Function Read() As OracleDataReader
		' Returns Nothing before the first Query, and a closed reader after a BEGIN/DECLARE
		' statement.
		Return dbRead
	End Function

	''' <summary>
	''' Query database
	''' </summary>
	Public Function Query2(sqlQuery As String) As Boolean
		' Uses its own reader and flag, so a second result set can be read while the reader from
		' Query is still open, such as running a lookup for each row of an outer result.
		Try
			If Not dbRead2 Is Nothing Then
				If Not dbRead2.IsClosed() Then
					dbRead2.Close()
				End If
			End If

			Dim dbCom As New OracleCommand(sqlQuery, dbCon)
			dbCom.CommandTimeout = dbQueryTimeout

			If lReadOpen2 Then
				dbRead2.Close()
			End If

			If Regex.IsMatch(sqlQuery, "^(BEGIN|DECLARE)") Then
				dbCom.ExecuteNonQuery()
				lReadOpen2 = False
			Else
				dbRead2 = dbCom.ExecuteReader()
				lReadOpen2 = True
			End If
		Catch ex As Exception
			lErrorMessage = ex.Message
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Get reader (result) of last query
	''' </summary>
	Public Function Read2() As OracleDataReader
		Return dbRead2
	End Function

	''' <summary>
	''' The info message event handler. Logs the message
	''' </summary>
	Private Sub dbCon_InfoMessage(sender As Object, eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
		' Passes every server info message on the connection to the application log at normal
		' level.
		LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
	End Sub

End Class

''' <summary>
''' Database wrapper for mysql database.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseMYSQL

#Region "class variables and properties"
	Private dbCon As MySqlConnection
	Private dbTrans As MySqlTransaction
	Private dbAdapter As MySqlDataAdapter
	Private dbRead As MySqlDataReader
	Private dbDataset As DataSet
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer

	Private lOpen As Boolean
	Private lServer As String
	Private lUsername As String
	Private lPassword As String
	Private lDatabase As String
	Private lErrorMessage As String

	Private lReadOpen As Boolean

	''' <summary>
	''' Get error message of the last operation
	''' </summary>
	Public ReadOnly Property ErrorMessage() As String
		Get
			Return lErrorMessage
		End Get
	End Property

	''' <summary>
	''' Get all tables
	''' </summary>
	Public ReadOnly Property SchemaTables() As DataTable
		Get
			Return dbCon.GetSchema("Tables")
		End Get
	End Property

	''' <summary>
	''' Get columns of table tableName
	''' </summary>
	Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
		Get
			If tableName = "" Then
				Return dbCon.GetSchema("Columns")
			Else
				' Only the third restriction slot, the table name, is set; the other slots are
				' left open.
				Return dbCon.GetSchema("Columns", New String() {Nothing, Nothing, tableName, Nothing})
			End If
		End Get
	End Property

	''' <summary>
	''' Get connection object
	''' </summary>
	Public ReadOnly Property Connection() As MySqlConnection
		Get
			Return dbCon
		End Get
	End Property

	''' <summary>
	''' Connection: Server
	''' </summary>
	Public WriteOnly Property Server() As String
		Set(value As String)
			lServer = value
		End Set
	End Property

	''' <summary>
	''' Connection: Username
	''' </summary>
	Public WriteOnly Property Username() As String
		Set(value As String)
			lUsername = value
		End Set
	End Property

	''' <summary>
	''' Connection: Password
	''' </summary>
	Public WriteOnly Property Password() As String
		Set(value As String)
			lPassword = value
		End Set
	End Property

	''' <summary>
	''' Connection: Database to use
	''' </summary>
	Public WriteOnly Property Database() As String
		Set(value As String)
			lDatabase = value
		End Set
	End Property

	''' <summary>
	''' Check if database connection is open
	''' </summary>
	Public ReadOnly Property isOpen() As Boolean
		Get
			Return lOpen
		End Get
	End Property

	''' <summary>
	''' Connection timeout
	''' </summary>
	Public WriteOnly Property ConnectionTimeout() As Integer
		Set(value As Integer)
			dbConnectTimeout = value
		End Set
	End Property

	''' <summary>
	''' Query execution timeout
	''' </summary>
	Public WriteOnly Property QueryTimeout() As Integer
		Set(value As Integer)
			dbQueryTimeout = value
		End Set
	End Property
#End Region

	''' <summary>
	''' Constructor
	''' </summary>
	Public Sub New()
		dbConnectTimeout = 30
		dbQueryTimeout = 300
		lOpen = False
		lServer = ""
		lUsername = ""
		lPassword = ""
		lDatabase = ""
		lErrorMessage = ""
		lReadOpen = False
	End Sub

	''' <summary>
	''' Open database connection
	''' </summary>
	Public Function Open() As Boolean
		Try
			Dim connectStr As String

			lReadOpen = False

			Dim dbPort As String = ""
			Dim dbServer As String = lServer

			' Accepts "host:port". For example, "db1:3307" gives server "db1" and port "3307";
			' with more than one colon, only the first two parts are used.
			If lServer.Contains(":") Then
				dbServer = lServer.Split(":"c)(0)
				dbPort = lServer.Split(":"c)(1)
			End If

			connectStr = "Server=" & dbServer & ";User Id=" & lUsername & ";Password=" & lPassword & ";Database=" & lDatabase & ";"

			If dbPort <> "" Then
				connectStr &= ";Port=" & dbPort & ";"
			End If
			' The query timeout is set here as the connection default and again on each command in
			' Query.
			connectStr &= ";Connection Timeout=" & dbConnectTimeout.ToString & ";Default Command Timeout=" & dbQueryTimeout.ToString

			' Closes any earlier connection before it is replaced, as in the Oracle wrapper.
			If Not dbCon Is Nothing Then dbCon.Close()
			dbCon = New MySqlConnection(connectStr)
			dbCon.Open()
		Catch ex As Exception
			lErrorMessage = "Error connecting to database: " & ex.Message
			' dbCon still holds the connection that failed to open.
			lOpen = False
			Return False
		End Try

		lOpen = True
		Return True
	End Function

	''' <summary>
	''' Query database
	''' </summary>
	Public Function Query(sqlQuery As String) As Boolean
		Try
			If Not dbRead Is Nothing Then
				If Not dbRead.IsClosed() Then
					dbRead.Close()
				End If
			End If

			Dim dbCom As New MySqlCommand(sqlQuery, dbCon)
			dbCom.CommandTimeout = dbQueryTimeout

			If lReadOpen Then
				dbRead.Close()
			End If

			' Only these keywords, in upper case at the very start of the text, run as
			' non-queries. SELECT, SHOW, lowercase "insert" and everything else go through
			' ExecuteReader, which still executes the statement and leaves a reader for Read.
			If Regex.IsMatch(sqlQuery, "^(INSERT|UPDATE|DELETE|ALTER|DROP|LOCK|UNLOCK|CREATE|REPLACE)") Then
				dbCom.ExecuteNonQuery()
				lReadOpen = False
			Else
				dbRead = dbCom.ExecuteReader()
				lReadOpen = True
			End If
		Catch ex As Exception
			' Query failures get their own prefix so they can be told apart from Open failures in
			' ErrorMessage.
			lErrorMessage = "Error query database: " & ex.Message
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Get reader (result) of last query
	''' </summary>
	Public Function Read() As MySqlDataReader
		' Returns Nothing before the first query, or the closed reader from earlier after a
		' non-query statement.
		Return dbRead
	End Function

End Class
