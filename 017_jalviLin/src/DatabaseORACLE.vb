Imports Oracle.DataAccess.Client
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one ODP.NET connection with two independent reader slots, Query/Read and Query2/Read2. One
''' result set can stay open while a second query runs on the same connection.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE

    Private WithEvents dbCon As OracleConnection
    Private dbRead As OracleDataReader
    Private dbRead2 As OracleDataReader
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean ' did our open call succeed?
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String

    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public Sub New()
        ' set our defaults
        lDataSource = ""
        lUsername = ""
        lPassword = ""
        lErrorMessage = ""
        ' Both values are in seconds. They apply unless the setters change them before Open or
        ' Query.
        dbConnectTimeout = 30
        dbQueryTimeout = 300
        lOpen = False
        lReadOpen = False
        lReadOpen2 = False
    End Sub

    Public ReadOnly Property ErrorMessage() As String
        ' return our internal error message string
        Get
            ' Holds only the last failure. Success never clears it, so read it only after a False
            ' return.
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        ' Return a Schema table which contains all the tables
        ' in the current database
        Get
            ' Needs a successful Open first, because dbCon is Nothing until then.
            SchemaTables = dbCon.GetSchema("TABLES")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        ' Return a Schema table which contains all the columns
        ' in the current table - if none passed in, default to all
        ' columns in all tables
        Get
            ' In VB, Nothing compares equal to "", so passing Nothing also returns every column in
            ' every table.
            If (tableName = "") Then
                SchemaColumns = dbCon.GetSchema("COLUMNS")
            Else
                ' Nothing in a restriction slot leaves that slot unfiltered, so only the second
                ' slot (table) narrows the result.
                SchemaColumns = dbCon.GetSchema("COLUMNS", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OracleConnection
        ' Return a reference to the Oracle connection object
        Get
            Connection = dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        ' Set the internal DataSource value
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        ' Set the internal Username value
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password() As String
        ' Set the internal Password value
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        ' return if our open call succeeded
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        ' set our internal db connect timeout value
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        ' set our internal db query timeout value
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean
        ' initiates a connection to the server

        Try

            lReadOpen = False
            lReadOpen2 = False

            ' PERSIST SECURITY INFO=True keeps the password visible in Connection.ConnectionString
            ' after opening.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OracleConnection("DATA SOURCE=" & lDataSource & _
                                         ";PERSIST SECURITY INFO=True;USER ID=" & lUsername & _
                                         ";PASSWORD=" & lPassword & _
                                         ";Connect Timeout=" & dbConnectTimeout.ToString() & ";")

            ' Open the Db connection
            dbCon.Open()

        Catch excError As Exception
            ' The prefix lets callers tell open failures apart from query failures in
            ' ErrorMessage.
            lErrorMessage = "Error during Open call: " + excError.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True

    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        ' Submit a query to the database; return true if it succeeds
        ' Any resultant reader will be available to you from the Read()
        ' Property (by calling DatabaseORACLE.Read() )
        Dim excError As Exception
        Dim sqlCmd As OracleCommand

        Try
            ' If our dbread is already instantiated, close it
            ' in case we forget to do it
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            sqlCmd = New OracleCommand(sqlQuery, dbCon)
            ' This is the query timeout in seconds, 300 by default.
            sqlCmd.CommandTimeout = dbQueryTimeout
            ' Close the reader if one is open
            If lReadOpen Then
                dbRead.Close()
            End If
            ' Anchored at the first character, in any case. Only text starting with
            ' SELECT gets a reader; everything else runs as a non-query.
            If Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase) Then
                ' Return a reader for the query
                dbRead = sqlCmd.ExecuteReader
                lReadOpen = True
            Else
                ' Don't return a reader for the query
                sqlCmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch excError
            lErrorMessage = excError.Message
            Return False
        End Try
        Return True
    End Function

    Public Function Read() As OracleDataReader
        ' Return the last query reader
        Read = dbRead
    End Function

    Public Function Query2(ByVal sqlQuery As String) As Boolean
        ' Submit a query to the database; return true if it succeeds
        ' Any resultant reader will be available to you from the Read2()
        ' Property (by calling DatabaseORACLE.Read2() )
        Dim sqlCmd As OracleCommand

        Try

            ' If our dbread is already instantiated, close it
            ' in case we forget to do it
            If Not dbRead2 Is Nothing Then
                If dbRead2.IsClosed Then
                Else
                    dbRead2.Close()
                End If
            End If

            sqlCmd = New OracleCommand(sqlQuery, dbCon)
            sqlCmd.CommandTimeout = dbQueryTimeout
            ' Close the reader if one is open
            If lReadOpen2 Then
                dbRead2.Close()
            End If
            ' Same rule as Query: only text starting with SELECT returns a reader.
            If Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase) Then
                ' Return a reader for the query
                dbRead2 = sqlCmd.ExecuteReader
                lReadOpen2 = True
            Else
                ' Don't return a reader for the query
                sqlCmd.ExecuteNonQuery()
                lReadOpen2 = False
            End If
        Catch excError As Exception
            lErrorMessage = excError.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing until Query2 has run a select.
    ''' </summary>
    Public Function Read2() As OracleDataReader
        ' Return the last query reader
        Read2 = dbRead2
    End Function

    ''' <summary>
    ''' Server informational messages arrive here rather than as exceptions, and are written to the
    ''' log.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
