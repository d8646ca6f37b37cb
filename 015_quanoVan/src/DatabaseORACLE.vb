' Wraps an Oracle connection in two interchangeable classes: one goes through the OLE DB provider
' MSDAORA and one through Oracle.DataAccess. Callers set the data source, user, password and
' timeouts through write-only properties, call Open, then call Query and walk the reader that Read
' returns. Query decides from the statement's leading keyword whether to open a reader or run a
' non-query, and it closes the reader left by the previous call first. Open and Query catch
' exceptions, return False and leave the exception text in ErrorMessage. The second class adds
' Query2 and Read2, a second reader slot on the same connection, so two result sets can be walked
' at once.
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEmicrosoft
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage stays attached to whichever connection Open
    ''' assigns last.
    ''' </summary>
    Private WithEvents dbCon As System.Data.OleDb.OleDbConnection
    Private dbRead As System.Data.OleDb.OleDbDataReader
    Private dbTrans As System.Data.OleDb.OleDbTransaction
    ''' <summary>
    ''' Both timeouts stay 0 unless set. Open writes the connect value into the connection string,
    ''' and Query copies the query value to each command's CommandTimeout, where 0 means no limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource, lUsername, lPassword As String
    Private lErrorMessage As String
    ''' <summary>
    ''' True after Query opened a reader and False after a non-query. Open clears it because the old
    ''' reader belonged to the connection it closes.
    ''' </summary>
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Needs a successful Open first. Before that dbCon is Nothing and this getter throws a
    ''' NullReferenceException.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As System.Data.DataTable
        Get
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns() As System.Data.DataTable
        Get
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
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

    ''' <summary>
    ''' Closes any earlier connection and builds a new one, so calling Open again reconnects with
    ''' the current property values.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False
            If Not dbCon Is Nothing Then dbCon.Close()
            ' A ConnectionTimeout of 30 becomes "Connection Timeout=30;" at the end of the string.
            dbCon = New System.Data.OleDb.OleDbConnection("Provider=MSDAORA;Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";Connection Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
        Catch e As Exception
            ' On failure Open returns False, the message goes to ErrorMessage, and isOpen turns
            ' False.
            lErrorMessage = e.Message
            lOpen = False
            Return False
        End Try

        ' Reached only when dbCon.Open returned without throwing.
        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the statement ran, and the rows come from Read. There is one reader slot,
    ''' so the rows must be consumed before the next Query call closes that reader.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try

            ' Releases the previous result set before a new command runs on the same connection.
            If Not (dbRead Is Nothing) Then
                If Not (dbRead.IsClosed) Then
                    dbRead.Close()
                End If
            End If

            Dim sqlCmd As New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
            sqlCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' The statement goes through a reader only when it starts, after any spaces, tabs, CR
            ' or LF, with select, begin, declare or with. The match ignores case, so "SELECT 1
            ' FROM dual" gets a reader too.
            If Regex.IsMatch(sqlQuery, "^( |" & vbTab & "|" & vbCr & "|" & vbLf & ")*(select|begin|declare|with)", RegexOptions.IgnoreCase) Then
                dbRead = sqlCmd.ExecuteReader
                lReadOpen = True
            Else
                ' A statement such as "UPDATE t SET x = 1" runs here and leaves dbRead pointing at
                ' the earlier reader.
                sqlCmd.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch e As Exception
            ' The reader and its flag keep whatever state they had before the failing call.
            lErrorMessage = e.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the reader from the last Query that took the reader branch. After a non-query it is
    ''' that earlier, now closed reader, and it is Nothing if no reader was ever opened.
    ''' </summary>
    Public Function Read() As System.Data.OleDb.OleDbDataReader
        Return dbRead
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Forwards the server's informational text to LogMessage at the eNormal level.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLE
    Private WithEvents dbCon As Oracle.DataAccess.Client.OracleConnection
    ''' <summary>
    ''' dbRead serves Query and Read, and dbRead2 serves Query2 and Read2. Each query method closes
    ''' only its own slot, so a loop over one reader survives queries made through the other.
    ''' </summary>
    Private dbRead, dbRead2 As Oracle.DataAccess.Client.OracleDataReader
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource, lUsername, lPassword As String
    Private lErrorMessage As String
    Private lReadOpen, lReadOpen2 As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property

    ''' <summary>
    ''' The three slots follow the Columns restrictions of owner, table and column, so
    ''' SchemaColumns("EMP") lists EMP's columns under any owner.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table. Otherwise the name goes in the
            ' second restriction slot and Nothing slots match anything.
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As Oracle.DataAccess.Client.OracleConnection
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
            lReadOpen2 = False
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Oracle.DataAccess.Client.OracleConnection("Data Source=" & lDataSource & ";User Id=" & lUsername & ";Password=" & lPassword & ";" & "Connection Timeout=" & dbConnectTimeout.ToString & ";")
            dbCon.Open()
        Catch e As Exception
            ' The prefix is joined to the exception text with no separator. Messages from Query
            ' and Query2 carry no prefix.
            lErrorMessage = "dbCon.Connect" & e.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try

            If Not (dbRead Is Nothing) Then
                If Not (dbRead.IsClosed) Then
                    dbRead.Close()
                End If
            End If

            Dim sqlCmd As New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)
            sqlCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then
                dbRead.Close()
            End If

            ' Uses the same keyword test as the OLE DB class. "(select 1 from dual)" starts with a
            ' parenthesis, fails the match and runs through ExecuteNonQuery, so Read does not
            ' return its rows.
            If Regex.IsMatch(sqlQuery, "^( |" & vbTab & "|" & vbCr & "|" & vbLf & ")*(select|begin|declare|with)", RegexOptions.IgnoreCase) Then
                dbRead = sqlCmd.ExecuteReader
                lReadOpen = True
            Else
                sqlCmd.ExecuteNonQuery()
                lReadOpen = False
            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True
    End Function

    Public Function Read() As Oracle.DataAccess.Client.OracleDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Mirrors Query on the second reader slot. It shares dbCon, the query timeout and
    ''' lErrorMessage with Query, so a failure in either method overwrites the other's message.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try

            If Not (dbRead2 Is Nothing) Then
                If Not (dbRead2.IsClosed) Then dbRead2.Close()
            End If

            Dim sqlCmd2 As New Oracle.DataAccess.Client.OracleCommand(sqlQuery, dbCon)
            sqlCmd2.CommandTimeout = dbQueryTimeout

            If lReadOpen2 Then
                dbRead2.Close()
            End If

            If Regex.IsMatch(sqlQuery, "^( |" & vbTab & "|" & vbCr & "|" & vbLf & ")*(select|begin|declare|with)", RegexOptions.IgnoreCase) Then
                dbRead2 = sqlCmd2.ExecuteReader
                lReadOpen2 = True
            Else
                sqlCmd2.ExecuteNonQuery()
                lReadOpen2 = False
            End If


        Catch e As Exception
            lErrorMessage = e.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the reader from the last Query2 that took the reader branch, with the same stale or
    ''' Nothing cases as Read.
    ''' </summary>
    Public Function Read2() As Oracle.DataAccess.Client.OracleDataReader
        Return dbRead2
    End Function


    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Sends the server's informational text to LogMessage at the eNormal level, just as the
        ' OLE DB class does.
        LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
