Option Explicit On 
Option Strict On
Imports System
Imports System.Text
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.SqlDbType

''' <summary>
''' Wraps a single ODBC connection to an Access .mdb file: set Database and the timeouts, call Open,
''' then run statements with Query and read select results through Read. Open and Query report
''' failure by returning False and leaving the text in ErrorMessage.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseACCESS

    ''' <summary>
    ''' Declared WithEvents so that driver info messages reach dbCon_InfoMessage.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Holds at most one reader at a time; Query closes it before running the next command.
    ''' </summary>
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction
    ''' <summary>
    ''' Both timeouts are in seconds. The connection timeout is applied only in Open, so setting it
    ''' later has no effect until the next Open; the query timeout is applied to each new command in
    ''' Query.
    ''' </summary>
    Private dbConnectTimeout As Int32 = 30
    Private dbQueryTimeout As Int32 = 300

    ''' <summary>
    ''' Set to True only after a successful Open and cleared by Close. A failed reopen leaves it
    ''' False, because Open calls Close first.
    ''' </summary>
    Private lOpen As Boolean = False
    Private lMDB As String = ""
    ''' <summary>
    ''' Holds the message of the last failed Open or Query and is never cleared on success, so read
    ''' it only after a False return.
    ''' </summary>
    Private lErrorMessage As String = ""
    ''' <summary>
    ''' True while dbRead holds the reader of the last select, so the next Query knows to close it.
    ''' </summary>
    Private lReadOpen As Boolean = False

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Reads metadata from the live connection, so it needs a successful Open first.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(System.Data.Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(System.Data.Odbc.OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property
    ''' <summary>
    ''' Exposes the underlying connection for commands that Query does not cover.
    ''' </summary>
    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
    ''' <summary>
    ''' Only stored here; the path takes effect at the next Open.
    ''' </summary>
    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lMDB = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Int32
        Set(ByVal Value As Int32)
            dbConnectTimeout = Value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Int32
        Set(ByVal Value As Int32)
            dbQueryTimeout = Value
        End Set
    End Property
    Public Function Open() As Boolean
        Dim strCon As String
        Dim AccessException As Exception
        Try
            ' Reset so that a later Query does not try to close a reader that belonged to the
            ' connection about to be replaced.
            Me.lReadOpen = False
            strCon = "Driver={Microsoft Access Driver (*.mdb)};DBQ=" & Me.lMDB & ";"
            ' Reopening on the same object first releases the earlier connection and its reader.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OdbcConnection(strCon)
            ' OdbcConnection accepts a timeout set before Open, so this attempt is bounded by it.
            dbCon.ConnectionTimeout = Me.dbConnectTimeout
            dbCon.Open()
        Catch ex As Exception
            AccessException = ex
            lErrorMessage = AccessException.Message
            Return False
        End Try
        Me.lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' On Error Resume Next lets every step run even when dbRead or dbCon is Nothing or already
    ''' closed, so Close can be called at any time, including from Open before any select.
    ''' </summary>
    Public Sub Close()
        On Error Resume Next
        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        Me.lOpen = False
    End Sub
    ''' <summary>
    ''' Picks ExecuteNonQuery or ExecuteReader from the statement's first keyword; returns False
    ''' with ErrorMessage set if either throws.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim oQuery As System.Data.Odbc.OdbcCommand
        Dim AccessException As Exception
        Try
            oQuery = New System.Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            oQuery.CommandTimeout = Me.dbQueryTimeout
            If Me.lReadOpen Then
                dbRead.Close()
            End If

            ' Matches optional leading spaces followed by insert, delete, update or alter in any
            ' case. For example "  Update t set x=1" takes the non-query path, while "select" or
            ' "create table" (or text starting with a tab) goes to ExecuteReader.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                'it is an update / delete query
                Me.lReadOpen = False
                oQuery.ExecuteNonQuery()
                oQuery.Dispose()
            Else
                'it is a normal SELECT query
                Me.dbRead = oQuery.ExecuteReader()
                ' The reader stays open until the next Query or Close, and callers step through it
                ' via Read.
                Me.lReadOpen = True
            End If

        Catch ex As Exception
            AccessException = ex
            lErrorMessage = AccessException.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the reader from the latest select without advancing it; it is Nothing until the
    ''' first select.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        'Read rows from current query
        Return Me.dbRead
    End Function
    ''' <summary>
    ''' Forwards each driver info message to LogMessage as a normal entry.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class

''' <summary>
''' Same pattern as DatabaseACCESS, but it uses an OLE DB connection through the msdaora provider
''' with a data source, user name and password.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseORACLEmicrosoft

    Private WithEvents dbCon As OleDbConnection
    Private dbRead As OleDbDataReader
    Private dbTrans As OleDbTransaction
    Private dbConnectTimeout As Int32 = 30
    Private dbQueryTimeout As Int32 = 300

    Private lOpen As Boolean = False
    ''' <summary>
    ''' Data source and credentials are stored here and used only when Open builds the connection
    ''' string.
    ''' </summary>
    Private lDataSource As String = ""
    Private lUsername As String = ""
    Private lPassword As String = ""
    Private lErrorMessage As String = ""
    Private lReadOpen As Boolean = False

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Columns)
        End Get
    End Property
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource() As String
        Set(ByVal value As String)
            lDataSource = value
        End Set
    End Property
    Public WriteOnly Property Username() As String
        Set(ByVal value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            lPassword = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Int32
        Set(ByVal Value As Int32)
            dbConnectTimeout = Value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Int32
        Set(ByVal Value As Int32)
            dbQueryTimeout = Value
        End Set
    End Property
    Public Function Open() As Boolean
        Dim strCon As String
        Dim ORAexception As Exception
        Try
            Me.lReadOpen = False
            strCon = "Provider=msdaora;"
            strCon = strCon & "Data Source=" & Me.lDataSource & ";"
            strCon = strCon & "User ID=" & Me.lUsername & ";"
            strCon = strCon & "Password=" & Me.lPassword & ";"
            ' OleDbConnection.ConnectionTimeout cannot be set, so the timeout travels inside the
            ' connection string instead.
            strCon = strCon & "Connect Timeout=" & Me.dbConnectTimeout.ToString() & ";"
            ' Releases any earlier connection before replacing it.
            If dbCon IsNot Nothing Then Close()
            dbCon = New OleDbConnection(strCon)
            dbCon.Open()
        Catch ex As Exception
            ORAexception = ex
            lErrorMessage = ORAexception.Message
            Return False
        End Try
        Me.lOpen = True
        Return True
    End Function
    Public Sub Close()
        On Error Resume Next
        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        Me.lOpen = False
    End Sub
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim oQuery As System.Data.OleDb.OleDbCommand
        Dim ORAexception As Exception
        Try
            oQuery = New System.Data.OleDb.OleDbCommand(sqlQuery, dbCon)
            oQuery.CommandTimeout = dbQueryTimeout
            If Me.lReadOpen Then
                dbRead.Close()
            End If

            ' Same keyword test as the Access class: leading spaces, then insert, delete, update
            ' or alter, in any case.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                'it is an update / delete query
                oQuery.ExecuteNonQuery()
                oQuery.Dispose()
                Me.lReadOpen = False
            Else
                'it is a normal SELECT query
                Me.dbRead = oQuery.ExecuteReader()
                ' The reader stays open for Read until the next Query or Close.
                Me.lReadOpen = True
            End If

        Catch ex As Exception
            ORAexception = ex
            lErrorMessage = ORAexception.Message
            Return False
        End Try
        Return True
    End Function

    Public Function Read() As OleDbDataReader
        'Read rows from current query
        Return Me.dbRead
    End Function
    ''' <summary>
    ''' Sends provider info messages to the log as normal entries.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
