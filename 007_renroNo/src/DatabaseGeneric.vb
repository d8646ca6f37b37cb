' Two database wrappers are defined here: one runs SQL against Oracle through the Oracle data
' provider, and the other goes through OLE DB. Callers set the connection values through
' write-only properties, then call Open, which builds a connection string and replaces any earlier
' connection. Query then runs SQL text on that connection, and Read hands back the reader from it.
' Failures are caught, the exception text is kept in ErrorMessage, and the method returns False.
' Server info messages raised on the connection go to LogMessage.
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseORACLE

    ''' <summary>
    ''' WithEvents makes dbCon_InfoMessage follow whatever connection Open assigns, so each new
    ''' connection gets the logging handler.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection
    ''' <summary>
    ''' dbRead belongs to Query and Read, and dbRead2 to Query2 and Read2; each query method closes
    ''' only its own reader.
    ''' </summary>
    Private dbRead As OracleDataReader
    Private dbRead2 As OracleDataReader

    ''' <summary>
    ''' Both timeouts are 0 until set. QueryTimeout is copied onto each new command, so a change
    ''' applies from the next query call.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer


    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String

    ''' <summary>
    ''' Records whether the last Query left a reader open; Query uses it as a second trigger for
    ''' closing dbRead.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Reads metadata from the current connection, so Open must have assigned dbCon first.
    ''' </summary>
    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns columns for every table the connection can see. Otherwise the
            ' name is passed as the second restriction value.
            If (tableName = "") Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ''' <summary>
    ''' Open replaces this object, so a reference taken before a later Open points at the old,
    ''' closed connection.
    ''' </summary>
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

    ''' <summary>
    ''' Only Open writes lOpen, so this reflects the outcome of the last Open call rather than the
    ''' live connection state.
    ''' </summary>
    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean

        Try
            lReadOpen = False
            lReadOpen2 = False
            If Not dbCon Is Nothing Then dbCon.Close()
            ' With DataSource "ORCL", Username "app", Password "x" and ConnectionTimeout 15, this
            ' builds "Data Source=ORCL;User Id=app;Password=x;Connect Timeout=15;".
            dbCon = New OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString() & ";")
            dbCon.Open()
        Catch e As Exception
            ' Open's message carries a "Query failed: " prefix, while Query and Query2 store only
            ' the exception text.
            lErrorMessage = "Query failed: " & e.Message
            lOpen = False
            Return False
        End Try

        ' This is set only after a successful open, and a failed open sets it back to False.
        lOpen = True
        Return True

    End Function

    Public Function Query(sqlQuery As String) As Boolean

        Try
            If Not (dbRead Is Nothing) Then
                If Not (dbRead.IsClosed) Then dbRead.Close()
            End If

            ' The command is bound to whatever connection the last Open created.
            Dim dbCommand As New OracleCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If (lReadOpen) Then
                dbRead.Close()
            End If

            ' Only text containing "SELECT" in any case, followed by whitespace, gets a reader,
            ' anywhere in the statement.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "SELECT\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                dbRead = dbCommand.ExecuteReader()
                lReadOpen = True
            Else
                ' dbRead is not cleared here, so Read still returns the reader closed at the top
                ' of this method.
                dbCommand.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns Nothing before any reading Query. A later Query call closes the reader this returns.
    ''' </summary>
    Public Function Read() As OracleDataReader
        Read = dbRead
    End Function

    ''' <summary>
    ''' Mirrors Query with its own reader and flag, so rows from Query can still be read while
    ''' another statement runs here. Both share dbCon, the query timeout and ErrorMessage.
    ''' </summary>
    Public Function Query2(sqlQuery As String) As Boolean

        Try
            Dim dbCommand As OracleCommand
            If Not (dbRead2 Is Nothing) Then
                If Not (dbRead2.IsClosed) Then dbRead2.Close()
            End If

            dbCommand = New OracleCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If (lReadOpen2) Then
                dbRead2.Close()
            End If

            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "SELECT\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                dbRead2 = dbCommand.ExecuteReader()
                lReadOpen2 = True
            Else
                dbCommand.ExecuteNonQuery()
                lReadOpen2 = False
            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True

    End Function

    Public Function Read2() As OracleDataReader
        Read2 = dbRead2
    End Function

    Private Sub dbCon_InfoMessage(sender As Object, eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Logged at normal level, with gAutoLog and False passed through unchanged.
        LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class

''' <summary>
''' Follows the same pattern over OLE DB, with one reader slot and an option to log in with the
''' current Windows identity instead of a user name and password.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseORACLEoledb

    Private WithEvents dbCon As OleDb.OleDbConnection
    Private dbRead As OleDb.OleDbDataReader
    Private dbTrans As OleDb.OleDbTransaction

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer


    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' When True, Open adds Trusted_Connection=yes and leaves out User Id and Password.
    ''' </summary>
    Private lTrusted As Boolean

    Private lReadOpen As Boolean

    Public WriteOnly Property TrustedConnection() As Boolean
        Set(value As Boolean)
            lTrusted = value
        End Set
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    ''' <summary>
    ''' Takes no table name, so it always returns columns for every table the provider reports.
    ''' </summary>
    Public ReadOnly Property SchemaColumns As DataTable
        Get
            Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDb.OleDbConnection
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

    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Function Open() As Boolean

        Try
            Dim connectionString As String
            lReadOpen = False

            ' Provider and Data Source are fixed text here. In this class the DataSource property
            ' ends up as Initial Catalog.
            connectionString = "" & _
                "Provider=$driver$;" & _
                "Data Source=$ip$;" & _
                "Connect Timeout=" & dbConnectTimeout.ToString() & ";"

            connectionString += "Initial Catalog=" & lDataSource & ";"

            ' With DataSource "SALES", trusted mode and no timeout set, the string ends "Connect
            ' Timeout=0;Initial Catalog=SALES;Trusted_Connection=yes".
            If (lTrusted) Then
                connectionString += "Trusted_Connection=yes"
            Else
                ' Otherwise it appends "User Id=u;Password=p;" after the catalog.
                connectionString = String.Concat(connectionString, _
                    "User Id=", lUsername, ";" & _
                    "Password=", lPassword, ";" _
                )
            End If

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDb.OleDbConnection(connectionString)
            dbCon.Open()
        Catch e As Exception
            ' Unlike the Oracle class, the exception text is stored without a prefix.
            lErrorMessage = e.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True

    End Function

    ''' <summary>
    ''' Works like the Oracle class's Query: it closes the previous reader, then chooses between a
    ''' reader and a non-query with the same "SELECT" pattern.
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean

        Try
            If (dbRead IsNot Nothing) Then
                If Not (dbRead.IsClosed) Then dbRead.Close()
            End If

            Dim dbCommand As New OleDb.OleDbCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If (lReadOpen) Then
                dbRead.Close()
            End If

            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "SELECT\s", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                dbRead = dbCommand.ExecuteReader()
                lReadOpen = True
            Else
                dbCommand.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True

    End Function

    Public Function Read() As OleDb.OleDbDataReader
        ' Returns the reader from the last reading Query, or Nothing if none has run.
        Read = dbRead
    End Function

    Private Sub dbCon_InfoMessage(sender As Object, e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Connection info messages are logged the same way as in the Oracle class.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
