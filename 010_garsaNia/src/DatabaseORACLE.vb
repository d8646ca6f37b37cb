Option Strict On
Option Explicit On

Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one ODP.NET connection with up to two readers, one from Query and one from Query2.
''' Failures are caught and kept in ErrorMessage instead of being thrown, except in the schema
''' properties.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE
	
	Private WithEvents dbCon As OracleConnection
	Private dbRead As OracleDataReader
	Private dbRead2 As OracleDataReader
	
	'timeout in seconds
	Private dbConnectTimeout As Integer
	Private dbQueryTimeout As Integer
	
	'ConnectionState seems to have issues
	Private lOpen As Boolean ''True if connection is open
	Private lDataSource As String
	Private lUsername As String
	Private lPassword As String
	''' <summary>
	''' Holds the last failure only; a later success does not clear it.
	''' </summary>
	Private lErrorMessage As String
	Private lReadOpen As Boolean
	Private lReadOpen2 As Boolean
	
	Public ReadOnly Property ErrorMessage() As String
		Get
			ErrorMessage = lErrorMessage
		End Get
	End Property

    Public ReadOnly Property SchemaTables() As DataTable
		Get
			' dbCon is Nothing until Open has run, so the schema properties need a prior Open.
			SchemaTables = dbCon.GetSchema("Tables")
		End Get
	End Property
	Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
		Get
			' An empty name returns the columns of every table the login can see.
			If tableName = "" Then
				SchemaColumns = dbCon.GetSchema("Columns")
			Else
				SchemaColumns = dbCon.GetSchema("Columns", New String() {Nothing, tableName, Nothing})
			End If
		End Get
	End Property

    Public ReadOnly Property Connection() As OracleConnection
        Get
            Connection = dbCon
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
            isOpen = lOpen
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
	
	Public Function Open() As Boolean
		
		Try
			' A new connection starts with no reader counted as open.
			lReadOpen = False
			lReadOpen2 = False

			If Not dbCon Is Nothing Then dbCon.Close()
			' Values go into the string as given. Connect Timeout is in seconds; with no
			' constructor here both timeouts stay 0 unless set.
			dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString & ";")
			
			dbCon.Open()
			
		Catch ex As Exception
			lErrorMessage = "Failed the [Open] operation with the following message: " & ex.Message
			lOpen = False
			Open = False
			Exit Function
		End Try
		
		' Set only after dbCon.Open succeeds; a failed Open sets the flag back to False.
		lOpen = True
		
		Open = True
	End Function
	
	Public Function Query(ByVal sqlQuery As String) As Boolean
		
		Dim dbComm As OracleCommand
		
		Try
			''Close Select statements.  I.E. the type of query that return data-set
			If Not (dbRead Is Nothing) Then
				If Not dbRead.IsClosed Then
					dbRead.Close()
				End If
			End If
			
			dbComm = New OracleCommand(sqlQuery, dbCon)
			
			' In seconds; 0 lets a command run with no time limit.
			dbComm.CommandTimeout = dbQueryTimeout
			
			' The statement test below ignores case and is anchored at the start, so text such as
			' " Insert" takes the other branch.
			If lReadOpen Then
				dbRead.Close()
			End If
			
			''If true, then it's something like an update query or the like.
			''If false, then an Execute statement that returns data.
			If Regex.IsMatch(sqlQuery, "^Insert|^Update|^Delete|^Create|^Drop", RegexOptions.IgnoreCase) Then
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
	''' Returns Nothing before any reader was created, or a closed reader after a later Query.
	''' </summary>
	Public Function Read() As OracleDataReader
		
		Read = dbRead
		
	End Function
	
	Public Function Query2(ByVal sqlQuery As String) As Boolean
        ' Similar to the Query function, but allows the use of two select statements with two readers
        ' called read and read2. One caveat, if one select statement is called that returns no data with only update, etc.
        ' then the last read statement returning data cannot be closed until this function is run again
        ' So in essence the top read will always be the first to close, so open and close in reverse chronoligical order.
        ' Consequently, closing of the readers is done in this order the function is run.
		
		Dim dbComm As OracleCommand
		
		Try
			''Close Select statements.  I.E. the type of query that return data-set
			If Not (dbRead2 Is Nothing) Then
				If Not dbRead2.IsClosed Then
					dbRead2.Close()
				End If
			End If
			
			dbComm = New OracleCommand(sqlQuery, dbCon)
			
			dbComm.CommandTimeout = dbQueryTimeout
			
			''If true, then it's something like an update query or the like.
			''If false, then an Execute statement that returns data.
			If lReadOpen2 Then
				dbRead2.Close()
			End If

			If Regex.IsMatch(sqlQuery, "^Insert|^Update|^Delete|^Create|^Drop", RegexOptions.IgnoreCase) Then
				dbComm.ExecuteNonQuery()

				lReadOpen2 = False
			Else
				dbRead2 = dbComm.ExecuteReader()

				lReadOpen2 = True
			End If
			
		Catch ex As Exception
			lErrorMessage = ex.Message
			Query2 = False
			Exit Function
		End Try
		
		Query2 = True
	End Function
	
	Public Function Read2() As OracleDataReader
		
		Read2 = dbRead2
		
	End Function
	
	''' <summary>
	''' Server notices are logged at normal level and do not touch ErrorMessage.
	''' </summary>
	Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
		
		LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
		
	End Sub
	
End Class
