' Wraps a single Oracle connection made through the OLE DB provider, following the same
' set-properties, Open, Query, Read sequence as the ODBC wrapper but with one reader slot. Open
' builds the connection string from the data source and either integrated security or a user name
' and password, closing any earlier connection first. Query decides from the SQL text whether to
' open a reader or run a non-query. Errors are caught and reported as False, with the message kept
' in ErrorMessage.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEoledb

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
    ''' <summary>
    ''' When True, Open uses Integrated Security and ignores Username and Password.
    ''' </summary>
    Private lTrusted As Boolean
    Private lReadOpen As Boolean

    Public WriteOnly Property TrustedConnection As Boolean
        Set(Value As Boolean)
            lTrusted = Value
        End Set
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get

            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)

        End Get
    End Property

    Public ReadOnly Property SchemaColumns As DataTable
        Get

            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)

        End Get
    End Property

    Public ReadOnly Property Connection As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource As String
        Set(Value As String)
            lDataSource = Value
        End Set
    End Property

    Public WriteOnly Property Username As String
        Set(Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password As String
        Set(Value As String)
            lPassword = Value
        End Set
    End Property

    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout As Integer
        Set(Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout As Integer
        Set(Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' With a ConnectionTimeout of 30, DataSource "ORCL" and no trusted mode, the string becomes
    ''' "Provider=OraOLEDB.Oracle.1; Connection Timeout=30; Data Source=ORCL; User ID=u; Password=p;
    ''' ". Unlike the ODBC version, User ID and Password are added even when empty.
    ''' </summary>
    Public Function Open() As Boolean
        Dim sCon As String
        Try
            lReadOpen = False
            ' The connect timeout goes into the string itself here, not through a property on the
            ' connection.
            sCon = "Provider=OraOLEDB.Oracle.1; Connection Timeout=" & dbConnectTimeout.ToString & "; " & _
                                   "Data Source=" & lDataSource & "; "
            If lTrusted Then
                sCon = sCon & "Integrated Security=YES"
            Else
                sCon = sCon + "User ID=" + lUsername + "; Password=" + lPassword + "; "
            End If

            ' A repeated Open closes the previous connection before replacing it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(sCon)
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' Closes any earlier reader first, then runs the text either as a reader or as a non-query.
    ''' Returns True when execution raised no exception.
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean
        ' ReadOpen means we are still using a read data reader
        Dim cmd As OleDbCommand
        Try
            If Not (dbRead Is Nothing) Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            cmd = New OleDbCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen Then
                dbRead.Close()
            End If
            ' Only text that begins, after spaces, tabs or line breaks, with select or with gets
            ' a reader. The match ignores case, so "SELECT ..." also gets a reader.
            If Regex.IsMatch(sqlQuery, "^[ \t\r\n]*(select|with)\b", RegexOptions.IgnoreCase) Then
                ' The reader stays open until the next Query, so the caller must read everything
                ' through Read before issuing another query.
                dbRead = cmd.ExecuteReader()
                lReadOpen = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen = False
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Gives the reader from the most recent reader-producing Query, or Nothing if none has run
    ''' yet.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        Return dbRead
    End Function
    ''' <summary>
    ''' Forwards informational messages from the provider to the log at normal level.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Class
