Imports Oracle.DataAccess.Client

<System.Runtime.InteropServices.ComVisible(False)>
Class DatabaseORACLE
    Private WithEvents dbCon As OracleConnection
    Private dbRead As OracleDataReader, dbRead2 As OracleDataReader
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Needs a successful Open first, like the other schema properties. Before that, dbCon is
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema("Tables")
        End Get
    End Property
    ''' <summary>
    ''' An empty name lists the columns of every table. Otherwise the name fills the second
    ''' restriction slot and the other slots stay unrestricted.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("Columns")
            Else
                Return dbCon.GetSchema("Columns", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    Public ReadOnly Property Connection() As OracleConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource() As String
        Set(ByVal aValue As String)
            lDataSource = aValue
        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(ByVal aValue As String)
            lUsername = aValue
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal aValue As String)
            lPassword = aValue
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal aValue As Integer)
            dbConnectTimeout = aValue
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal aValue As Integer)
            dbQueryTimeout = aValue
        End Set
    End Property

    ''' <summary>
    ''' Builds a new connection on every call from the values set through the write-only properties.
    ''' isOpen turns True here and back to False when an Open fails. With pooling off, each
    ''' call starts its own server session.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False
            lReadOpen2 = False

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OracleConnection("Data Source=" & lDataSource & ";Persist Security Info=True;User ID=" & lUsername & ";Password=" & lPassword & ";connect timeout=" & dbConnectTimeout.ToString & ";pooling=false")
            dbCon.Open()
        Catch ex As Exception
            ' Only Open failures carry this prefix. Query failures store the bare message.
            lErrorMessage = "ACCESS ERROR: " & ex.Message
            lOpen = False
            Return False
        End Try

        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Works only on the first reader. Query2 keeps a separate one, so a result set from each can
    ''' be read at the same time over one connection.
    ''' </summary>
    Public Function Query(ByVal SqlQuery As String) As Boolean
        Try
            'Ensure the dbRead is cleaned up
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            Dim dbCmd As OracleCommand
            dbCmd = New OracleCommand(SqlQuery, dbCon)
            ' An unset QueryTimeout leaves this at 0, meaning no limit.
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen Then dbRead.Close()

            ' The match ignores case and can hit anywhere in the text. Any statement
            ' containing SELECT, in any case, uses ExecuteReader.
            If System.Text.RegularExpressions.Regex.IsMatch(SqlQuery, "SELECT", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then 'If we have results then set the dbRead and use ExecuteReader
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            Else 'No results only run the query
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' After a non-query this is the earlier, closed reader. Before any SELECT it is Nothing.
    ''' </summary>
    Public Function Read() As OracleDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Follows the same rules as Query, applied to dbRead2 and lReadOpen2. Both share ErrorMessage,
    ''' so a failure in either overwrites the other's message.
    ''' </summary>
    Public Function Query2(ByVal SqlQuery As String) As Boolean
        Try
            Dim dbCmd As OracleCommand

            'Ensure the dbRead2 is cleaned up
            If Not dbRead2 Is Nothing Then
                If Not dbRead2.IsClosed Then dbRead2.Close()
            End If
            'Instantiate the command
            dbCmd = New OracleCommand(SqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout

            If lReadOpen2 Then dbRead2.Close()

            If System.Text.RegularExpressions.Regex.IsMatch(SqlQuery, "SELECT", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then 'If we have results then set the dbRead2 and use ExecuteReader
                dbRead2 = dbCmd.ExecuteReader()
                lReadOpen2 = True
            Else 'No results only run the query
                dbCmd.ExecuteNonQuery()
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
    ''' WithEvents reattaches this handler whenever Open assigns a new connection.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As Oracle.DataAccess.Client.OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Class
