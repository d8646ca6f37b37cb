Imports System.Data
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

''' <summary>
''' Wraps one ODBC connection to Adaptive Server with two independent readers, Query/Read and
''' Query2/Read2. Errors are caught and reported through ErrorMessage instead of being thrown.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseODBC
#Region "Member Variables"
    Private WithEvents dbCon As System.Data.Odbc.OdbcConnection
    Private dbRead As System.Data.Odbc.OdbcDataReader
    Private dbRead2 As System.Data.Odbc.OdbcDataReader
    Private dbTrans As System.Data.Odbc.OdbcTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean

    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean
#End Region

#Region "Connection Properties"
#Region "Get Properties"
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Needs a successful Open first, because dbCon is Nothing until then and this getter catches
    ''' nothing.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Return dbCon
        End Get
    End Property
#End Region

#Region "Set Properties"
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

    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
#End Region
#End Region

#Region "Setup"
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Used by both Query and Query2. If never set it stays 0, and a CommandTimeout of 0 makes
    ''' commands wait without limit.
    ''' </summary>
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
#End Region

#Region "Database Connection and Query"
    ''' <summary>
    ''' Builds a new connection on each call. On failure it returns False, stores the message in
    ''' ErrorMessage and sets isOpen to False.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            ' Reset the read status
            lReadOpen = False
            lReadOpen2 = False

            Dim ocn As String = "Driver={Adaptive Server Enterprise};Server=" & lDataSource & ";"
            ' Empty or unset values are left out of the string, because VB compares Nothing as
            ' equal to an empty string.
            If lUsername <> "" Then ocn = ocn & ";uid=" & lUsername & ";"
            If lPassword <> "" Then ocn = ocn & ";pwd=" & lPassword & ";"
            If lDatabase <> "" Then ocn = ocn & ";database=" & lDatabase & ";"

            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(ocn)
            ' Set on the connection before Open, since the timeout is not part of the connection
            ' string here.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only statements containing SELECT anywhere, in any letter case, get a reader. Everything
    ''' else runs as a non-query. On error the read flag keeps its earlier value.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim dbCmd As OdbcCommand

            ' If it is  aread close and remove from the context connection 
            If dbRead IsNot Nothing Then
                ' The previous reader is closed before executing, since a connection allows only
                ' one open data reader by default.
                If Not dbRead.IsClosed Then
                    ' If this is another select statement close the previous DataReader
                    dbRead.Close()
                End If
            End If

            ' Get the Command for the query
            dbCmd = New OdbcCommand(sqlQuery, dbCon)
            ' Set the timeout
            dbCmd.CommandTimeout = dbQueryTimeout

            ' If the last one was a data reader kill it
            If lReadOpen Then dbRead.Close()

            ' Check if we are expecting a return or othe type of command
            If Not Regex.IsMatch(sqlQuery, "SELECT", RegexOptions.IgnoreCase) Then
                ' Its NOT a select so return the count of anything affected
                dbCmd.ExecuteNonQuery()
                lReadOpen = False
            Else
                ' Execute as a reader
                dbRead = dbCmd.ExecuteReader

                ' The read source is open
                lReadOpen = True
            End If

            Return True
        Catch ex As Exception
            lErrorMessage = ex.Message()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After a non-SELECT statement this still returns the earlier reader, already closed, or
    ''' Nothing if no SELECT has run yet.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Same rules as Query but on dbRead2, so a reader left open by Query is not closed here. It
    ''' shares ErrorMessage with Query, so a failure here overwrites the other's message.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Dim cmd As OdbcCommand
        Try
            If dbRead2 IsNot Nothing Then
                If Not dbRead2.IsClosed Then
                    '### 09042009 ### If this is another select statement close the previous DataReader
                    dbRead2.Close()
                End If
            End If

            cmd = New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout

            If lReadOpen2 Then
                dbRead2.Close()
            End If

            If Not Regex.IsMatch(sqlQuery, "SELECT", RegexOptions.IgnoreCase) Then
                cmd.ExecuteNonQuery()
                lReadOpen2 = False
            Else
                dbRead2 = cmd.ExecuteReader
                lReadOpen2 = True
            End If

            Return True
        Catch ex As Exception
            lErrorMessage = ex.Message()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After a non-SELECT Query2 this still returns the earlier reader, already closed, or Nothing.
    ''' </summary>
    Public Function Read2() As OdbcDataReader
        Return dbRead2
    End Function

#Region "Connection Events"
    ''' <summary>
    ''' Server informational messages are logged at normal level, not treated as errors.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
#End Region
#End Region

End Class
