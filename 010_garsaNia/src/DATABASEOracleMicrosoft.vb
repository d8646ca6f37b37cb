Option Explicit On
Option Strict On

Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one OLE DB connection through the MSDAORA provider and at most one open reader at a time.
''' Informational messages from the server are logged by the handler at the end.
''' </summary>
<ComVisible(False)> _
Friend Class DatabaseORACLEmicrosoft
    '------------------------------------------------------------------------------------------
    ' THIS DATABASE CLASS IS FOR ORACLE DATABASES ONLY
    '------------------------------------------------------------------------------------------
    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction

    ''' <summary>
    ''' Unlike the Access class, these start at 0 unless set. For a command, a timeout of 0 means it
    ''' waits with no limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    '------------------------------------------------------------------------------------------
    ' LOCAL VARIABLES
    '------------------------------------------------------------------------------------------
    Private lOpen As Boolean
    ''' <summary>
    ''' Open places this value, the user name, the password and the connect timeout straight into
    ''' the connection string. For example, data source ORCL with a timeout of 15 gives "...Data
    ''' Source=ORCL; ... Connect Timeout=15;".
    ''' </summary>
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    ''' <summary>
    ''' There is no constructor here, so this is Nothing rather than empty until the first failure.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
 
    ' MISC NAVIGATION ROUTINES
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon stays Nothing until Open runs.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property

    ' INTERNAL VARIABLES
    Public ReadOnly Property Connection() As OleDbConnection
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
    ''' Returns False and leaves the reason in ErrorMessage instead of throwing.
    ''' </summary>
    Public Function Open() As Boolean
        '------------------------------------------------------------------------------------------
        ' OPEN DATABASE CONNECTION
        ' CALL THIS FUNCTION AFTER SPECIFYING YOUR SERVERNAME, USERNAME, AND PASSWORD
        '------------------------------------------------------------------------------------------
        Try
            lReadOpen = False

            '------------------------------------------------------------------------------------------
            ' OPEN DEFAULT STANDARD SECURITY ADO CONNECTION
            '------------------------------------------------------------------------------------------
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection("Provider=MSDAORA.1; Data Source=" & lDataSource & "; User ID=" & lUsername & "; Password=" & lPassword & "; Connect Timeout=" & dbConnectTimeout.ToString & ";")

            ' dbCon is declared WithEvents, so assigning the new connection attaches
            ' dbCon_InfoMessage to it. Messages raised during and after this call are logged.
            dbCon.Open()

        Catch e As Exception
            lErrorMessage = e.Message
            lOpen = False
            Return False

        End Try

        ' SET OPEN FLAG
        lOpen = True
        Return True

    End Function
    ''' <summary>
    ''' Only a statement that starts with SELECT in any case, after optional whitespace, runs as a
    ''' reader. Anything else runs through ExecuteNonQuery. Any exception becomes a False return,
    ''' with the message in ErrorMessage.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        '------------------------------------------------------------------------------------------
        ' EXECUTE A QUERY - RETURN RESULTS IN A DATAREADER
        ' PASSED IN AS PARAMETER
        ' RETURNS:
        '   TRUE - OK QUERY EXECUTED
        '   FALSE - ERROR OCCURED
        '------------------------------------------------------------------------------------------
        Try
            ' CLOSE READER THAT IS OPEN
            If Not dbRead Is Nothing Then
                ' Only one reader is kept per connection, so rows left unread from the previous
                ' SELECT are dropped here before the new statement runs.
                If Not dbRead.IsClosed Then dbRead.Close()
            End If

            ' DECLARE COMMAND OBJECT
            Dim dbCmd As New OleDbCommand(sqlQuery, dbCon)

            ' SET QUERY TIMEOUT
            dbCmd.CommandTimeout = dbQueryTimeout

            '------------------------------------------------------------------------------------------
            ' EXECUTE NON QUERY - USED FOR UPDATE, INSERT, AND DELETE
            ' EXECUTE QUERY - RETURNS DATAREADER OBJECT FOR SELECT QUERY
            '------------------------------------------------------------------------------------------
            ' CLOSE READER
            If lReadOpen Then dbRead.Close()

            ' CHECK EXPRESSION
            If Regex.IsMatch(sqlQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then
                ' SELECT QUERY - RETURN DATAREADER
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True

            Else
                '------------------------------------------------------------------------------------------
                ' NON-SELECT QUERY
                '------------------------------------------------------------------------------------------
                dbCmd.ExecuteNonQuery()

                lReadOpen = False

            End If

        Catch e As Exception
            lErrorMessage = e.Message
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns Nothing before the first SELECT. After an action statement it still returns the
    ''' previous reader, which is already closed.
    ''' </summary>
    Public Function Read() As OleDbDataReader
        '------------------------------------------------------------------------------------------
        ' RETURN CURRENT OBJECTS DATAREADER
        ' MUST CALL METHOD READ() ON READER TO ITERATE THROUGH RESULTS
        ' MUST CLOSE READER WHEN FINISHED SO YOU CAN EXECUTE A NON QUERY COMMAND
        '------------------------------------------------------------------------------------------
        Return dbRead


    End Function

    ''' <summary>
    ''' Each informational message the server sends on this connection is logged at normal level,
    ''' with gAutoLog passed through unchanged.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        modCommon.LogMessage(e.Message, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)

    End Sub
End Class
