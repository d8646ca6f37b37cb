' Wraps one ODBC connection for the rest of the program. The caller sets the data source,
' credentials, database and timeouts through write-only properties, then calls Open to build a
' connection string and connect. SQL then runs through Query or Query2, and results come back
' through Read or Read2. Each pair has its own reader slot, so a query in one slot never closes
' the reader held in the other. Failures are caught, not thrown: the method returns False and the
' exception text is kept for ErrorMessage.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseODBC

    ''' <summary>
    ''' WithEvents ties dbCon_InfoMessage to whichever connection is assigned here, including the
    ''' new one that each Open creates.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbRead2 As OdbcDataReader
    Private dbTrans As OdbcTransaction

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' True only after a query in this slot opened a reader; Open and any non-reader query set it
    ''' back to False.
    ''' </summary>
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables As DataTable
        Get

            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)

        End Get
    End Property

    Public ReadOnly Property SchemaColumns As DataTable
        Get

            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)

        End Get
    End Property

    Public ReadOnly Property Connection As OdbcConnection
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
    Public WriteOnly Property Database As String
        Set(Value As String)
            lDatabase = Value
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
    ''' Only the non-empty parts go into the string, so DataSource "Sales", Username "u" and empty
    ''' Password and Database give "Provider=MSDASQL; DSN=Sales; Uid=u; ". Returns False and keeps
    ''' the message when building or opening fails, leaving isOpen False.
    ''' </summary>
    Public Function Open() As Boolean
        Dim sCon As String
        Try
            ' Flags from an earlier connection must not survive, because Query would otherwise try
            ' to close a reader from the old connection.
            lReadOpen = False
            lReadOpen2 = False
            sCon = "Provider=MSDASQL; " & _
                   "DSN=" & lDataSource & "; "
            If lUsername <> "" Then
                sCon = sCon + "Uid=" + lUsername + "; "
            End If
            If lPassword <> "" Then
                sCon = sCon + "Pwd=" + lPassword + "; "
            End If
            If lDatabase <> "" Then
                sCon = sCon + "Database=" + lDatabase + "; "
            End If
            ' Open can be called again; the old connection is closed before the field is replaced,
            ' so it does not stay open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(sCon)
            ' Set before dbCon.Open so that it governs this connect attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function
    Public Function Query(sqlQuery As String) As Boolean
        ' ReadOpen means we are still using a read data reader
        Dim cmd As OdbcCommand
        Try
            If Not (dbRead Is Nothing) Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            ' Each command takes the QueryTimeout in force when Query is called, so a later change
            ' affects only later queries.
            cmd = New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen Then
                dbRead.Close()
            End If
            ' Same test as in Query2: only a leading select or with, after whitespace and in any
            ' case, opens a reader.
            If Regex.IsMatch(sqlQuery, "^[ \t\r\n]*(select|with)\b", RegexOptions.IgnoreCase) Then
                ' The reader stays open until the next Query call, so the caller must finish with
                ' Read before running the next query in this slot.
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
    ''' Returns the reader from the last Query that produced one; before any such query it is
    ''' Nothing.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function
    ' 2nd read in case we have a read within a read
    Public Function Query2(sqlQuery As String) As Boolean
        ' ReadOpen means we are still using a read data reader
        Dim cmd As OdbcCommand
        Try
            If Not (dbRead2 Is Nothing) Then
                If Not dbRead2.IsClosed Then
                    dbRead2.Close()
                End If
            End If
            cmd = New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen2 Then
                dbRead2.Close()
            End If
            ' "\n  WITH x AS (...) SELECT ..." matches and opens a reader in slot 2, while "EXEC
            ' proc" runs through ExecuteNonQuery.
            If Regex.IsMatch(sqlQuery, "^[ \t\r\n]*(select|with)\b", RegexOptions.IgnoreCase) Then
                dbRead2 = cmd.ExecuteReader()
                lReadOpen2 = True
            Else
                cmd.ExecuteNonQuery()
                lReadOpen2 = False
            End If
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Independent of Read, so an outer loop over Read can keep going while inner queries use this
    ''' slot.
    ''' </summary>
    Public Function Read2() As OdbcDataReader
        Return dbRead2
    End Function
    ''' <summary>
    ''' Passes informational text from the data source to LogMessage at normal level; this is not an
    ''' error path.
    ''' </summary>
    Private Sub dbCon_InfoMessage(sender As Object, e As Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
    
End Class
