Option Explicit On
Option Strict On

Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one ODBC connection to an Access file and at most one open reader at a time. COM
''' registration of the assembly leaves this class out.
''' </summary>
<ComVisible(False)> _
Friend Class DatabaseACCESS
    '------------------------------------------------------------------------------------------
    ' THIS DATABASE CLASS IS FOR MICROSOFT ACCESS DATABASES ONLY (MDB)
    '------------------------------------------------------------------------------------------
    Private dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction

    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300

    '------------------------------------------------------------------------------------------
    ' LOCAL VARIABLES
    '------------------------------------------------------------------------------------------
    Private lOpen As Boolean = False
    ''' <summary>
    ''' Full file path, placed as is after DBQ= when Open builds the connection string. For example,
    ''' "D:\x\transfer.mdb" gives "...DBQ=D:\x\transfer.mdb;".
    ''' </summary>
    Private lMDB As String = ""
    ''' <summary>
    ''' Holds the message of the most recent failure. A later success does not clear it, so read it
    ''' only after a False return.
    ''' </summary>
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    Public Sub New()
        MyBase.New()

        lErrorMessage = String.Empty
        lReadOpen = False

    End Sub

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ' MISC NAVIGATION ROUTINES
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon stays Nothing until Open runs.
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    ' INTERNAL VARIABLES
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lMDB = Value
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
        ' CALL THIS FUNCTION AFTER SPECIFYING YOUR DATABASE FILE
        '------------------------------------------------------------------------------------------
        Try
            lReadOpen = False

            '------------------------------------------------------------------------------------------
            ' OPEN ODBC CONNECTION TO THE MDB FILE
            '------------------------------------------------------------------------------------------
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection("Driver={Microsoft Access Driver (*.mdb)}; DBQ=" & lMDB & ";")

            ' SET TIMEOUT
            dbCon.ConnectionTimeout = dbConnectTimeout

            ' The timeout above is set before this call because it limits how long this call
            ' waits.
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
    ''' reader. Anything else runs through ExecuteNonQuery, including a statement that begins with
    ''' WITH. Any exception becomes a False return, with the message in ErrorMessage.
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
            Dim dbCmd As New OdbcCommand(sqlQuery, dbCon)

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
                ' The reader stays open until the next Query call, and the caller reaches it
                ' through Read.
                lReadOpen = True

            Else
                '------------------------------------------------------------------------------------------
                ' NON-SELECT QUERY
                '------------------------------------------------------------------------------------------
                lReadOpen = False

                ' The affected row count is not kept.
                Try
                    dbCmd.ExecuteNonQuery()
                Finally
                    dbCmd.Dispose()
                End Try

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
    Public Function Read() As OdbcDataReader
        '------------------------------------------------------------------------------------------
        ' RETURN CURRENT OBJECTS DATAREADER
        ' MUST CALL METHOD READ() ON READER TO ITERATE THROUGH RESULTS
        ' MUST CLOSE READER WHEN FINISHED SO YOU CAN EXECUTE A NON QUERY COMMAND
        '------------------------------------------------------------------------------------------
        Return dbRead


    End Function
End Class
