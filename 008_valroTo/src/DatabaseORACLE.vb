' Wraps an Oracle connection opened through the Oracle data provider. Callers set the data source,
' credentials and timeouts through write-only properties, then call Open, which builds a
' connection string from them and opens it. Query and Query2 each run SQL text on that connection
' and each keeps its own reader field, exposed by Read and Read2, so a call to one does not close
' the other's reader. Failures are caught, their text is kept for ErrorMessage, and the method
' returns False instead of throwing. Server info messages go to LogMessage.
Imports Oracle.DataAccess.Client
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE
	
    ''' <summary>
    ''' WithEvents lets dbCon_InfoMessage receive this connection's InfoMessage event; the object is
    ''' replaced on every Open.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection
    ''' <summary>
    ''' dbRead belongs to Query and Read, dbRead2 to Query2 and Read2; each query method closes only
    ''' its own reader.
    ''' </summary>
    Private dbRead As OracleDataReader
    Private dbRead2 As OracleDataReader

    ''' <summary>
    ''' Both are in seconds and stay 0 until their setters are called, since no constructor assigns
    ''' them.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Set only by Open, so it reports the outcome of the last Open call rather than the live
    ''' connection state.
    ''' </summary>
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String

    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' True after a SELECT left a reader in that slot; False after a non-query or an Open.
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
            SchemaTables = dbCon.GetSchema("Tables")
        End Get
    End Property

    ''' <summary>
    ''' An empty name returns every column; otherwise the name fills the third restriction slot, and
    ''' the slots left Nothing apply no filter.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema("Columns")
            Else
                Dim restrictions(3) As String
                restrictions(2) = tableName
                SchemaColumns = dbCon.GetSchema("COLUMNS", restrictions)
            End If
        End Get
    End Property
	
	''' <summary>
	''' Nothing until the first Open has run.
	''' </summary>
	Public ReadOnly Property Connection() As OracleConnection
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
    ''' Clears both reader flags and closes any earlier connection before building a new one, so
    ''' readers from the old connection are not reused.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False
            
            lReadOpen2 = False
            If Not dbCon Is Nothing Then dbCon.Close()
            ' With source "ORCL", user "app" and timeout 15 the string reads "Data
            ' Source=ORCL;User Id=app;Password=…;Connection Timeout=15;".
            dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
        Catch ex As Exception
            ' Only Open prefixes its message, so callers can tell connection failures from query
            ' failures.
            lErrorMessage = "Database.Open: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True

        Return True
    End Function
	
	''' <summary>
	''' Closes the previous reader first because dbRead is about to be replaced; on failure the
	''' message is stored without a prefix and dbRead keeps its old reader.
	''' </summary>
	Public Function Query(ByVal sqlQuery As String) As Boolean
		
		Try
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed = False Then
                    Call dbRead.Close()
                End If
            End If
			
			Dim dbCommand As New OracleCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout
			
			If lReadOpen = True Then Call dbRead.Close()
			' Only text starting with SELECT, in any case, returns a reader; any other text runs as a
			' non-query.
			If (Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase) = True) Then
                ' For example "select * from t" matches, while " SELECT …" with a leading space or
                ' "WITH …" does not and goes to ExecuteNonQuery.
                dbRead = dbCommand.ExecuteReader()
				lReadOpen = True
			Else
                Call dbCommand.ExecuteNonQuery()
				lReadOpen = False
			End If
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			Return False
		End Try
		
		Return True
	End Function
	
	''' <summary>
	''' Returns the reader from the last SELECT in Query, unadvanced; the caller drives Read on it.
	''' </summary>
	Public Function Read() As OracleDataReader
		Return dbRead
	End Function

    ''' <summary>
    ''' Uses the same SELECT test as Query but on the second reader slot, so a reader from Query
    ''' stays open meanwhile.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead2 Is Nothing Then
                If dbRead2.IsClosed = False Then
                    Call dbRead2.Close()
                End If
            End If

            Dim dbCommand As New OracleCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen2 = True Then Call dbRead2.Close()
            If (Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase) = True) Then
                dbRead2 = dbCommand.ExecuteReader()
                lReadOpen2 = True
            Else
                Call dbCommand.ExecuteNonQuery()
                lReadOpen2 = False
            End If

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read2() As OracleDataReader
        Return dbRead2
    End Function
	
	''' <summary>
	''' Logs each server info message at normal level.
	''' </summary>
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
		Call LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
	End Sub
End Class
