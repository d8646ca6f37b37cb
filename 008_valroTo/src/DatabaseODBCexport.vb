' Wraps one ODBC connection. Callers set the DSN, credentials, database and timeouts through
' write-only properties, call Open to build a DSN connection string and connect, and then pass SQL
' text to Query. Query runs statements that begin with a recognised modifying keyword through
' ExecuteNonQuery and keeps the affected row count; all other text runs through ExecuteReader, and
' Read then returns that reader. Open and Query both time themselves into LastDuration; on an
' exception they return False and store its text in ErrorMessage instead of throwing. Driver info
' messages are logged unless the instance is marked interactive.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
Imports valroTo.modCommon

<System.Runtime.InteropServices.ComVisible(False)>  _
Friend Class DatabaseODBCexport
#Region " variables "
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage follows whichever connection Open assigns
    ''' here.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Holds the reader from the last reading Query until the next Query closes or replaces it.
    ''' </summary>
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction
    ''' <summary>
    ''' Both timeouts are Integer fields left at 0 unless set; ADO.NET treats a 0 command timeout as
    ''' no limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    ''' <summary>
    ''' lIsNonquery is set before the statement executes, so it keeps the classification even when
    ''' execution then fails.
    ''' </summary>
    Private lOpen, lIsNonquery As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Private lReadOpen, lInteractive As Boolean
#End Region
#Region " properties "
    Public WriteOnly Property isInteractive() As Boolean
        Set(ByVal value As Boolean)
            lInteractive = value
        End Set
    End Property
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Acts as the default property, so an instance indexed with a restriction array returns index
    ''' metadata; it reads dbCon and needs an open connection.
    ''' </summary>
    Default Public ReadOnly Property SchemaIndexes(ByVal sRestrictions() As String) As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Indexes, sRestrictions)
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return Connection.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            Return Connection.GetSchema(OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property
    Public ReadOnly Property Connection() As OdbcConnection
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
    Public WriteOnly Property Database() As String
        Set(ByVal value As String)
            lDatabase = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
#End Region
#Region " public function calls "
    ''' <summary>
    ''' Returns False on failure and sets isOpen to False. A successful call does not clear an
    ''' earlier ErrorMessage.
    ''' </summary>
    Public Function Open() As Boolean
        Dim conString As String
        Dim lStartTime As Date
        Dim lDelta As TimeSpan
        Try
            lReadOpen = False
            lLastTimeDuration = 0
            lStartTime = Now
            ' Empty or unset values are left out because Nothing compares equal to "" in VB;
            ' DataSource "Sales" plus Username "u" alone gives "DSN=Sales;UID=u;".
            conString = "DSN=" & lDataSource & ";"
            If lUsername <> "" Then
                conString &= "UID=" & lUsername & ";"
            End If
            If lPassword <> "" Then
                conString &= "PWD=" & lPassword & ";"
            End If
            If lDatabase <> "" Then
                conString &= "DATABASE=" & lDatabase & ";"
            End If

            ' Any earlier connection is closed before the field is replaced, so calling Open again
            ' does not leave it connected.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(conString)
            ' The timeout is applied before Open, the call that it limits.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            lDelta = Now.Subtract(lStartTime)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3 s 45 ms gives 123045.
            lLastTimeDuration = CInt(lDelta.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
        ' Reached only when no exception occurred, so isOpen becomes True only after a successful
        ' connect.
        lOpen = True
        Open = True
    End Function
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbCmd As OdbcCommand
        Dim lStartTime As Date
        Dim lDelta As TimeSpan
        Try
            lLastTimeDuration = 0
            lStartTime = Now
            dbCmd = New OdbcCommand(sqlQuery, dbCon)
            dbCmd.CommandTimeout = dbQueryTimeout
            ' Commands join dbTrans only while lTransaction is True.
            If lTransaction Then dbCmd.Transaction = dbTrans
            ' always close any open readers
            If lReadOpen Then
                ' The previous reader is closed before the new command executes, so its rows
                ' cannot be read after this point.
                dbRead.Close()
            End If
            ' Matching is case-sensitive. Each keyword matches only at the start, after optional
            ' whitespace. Any other text, including lowercase statements, runs through
            ' ExecuteReader.
            If Regex.IsMatch(sqlQuery, "^[\s]*INSERT|^[\s]*UPDATE|^[\s]*CREATE|^[\s]*DROP|^[\s]*DELETE|^[\s]*ALTER|^[\s]*SET|^[\s]*CALL|^[\s]*TRUNCATE|^[\s]*REPLACE") Then
                ' simple non-query
                lIsNonquery = True
                ' get the affected records.
                lAffectedRecords = dbCmd.ExecuteNonQuery()
                ' Keyword examples: "  UPDATE t SET x=1" takes this branch and returns a row
                ' count, while "SELECT ..." and "update ..." both go to ExecuteReader.
                lReadOpen = False
            Else
                lIsNonquery = False
                ' The reader stays open across calls; Read returns it and the next Query closes
                ' it.
                dbRead = dbCmd.ExecuteReader()
                lReadOpen = True
            End If
            lDelta = Now.Subtract(lStartTime)
            lLastTimeDuration = CInt(lDelta.TotalMilliseconds)
        Catch ex As Exception
            ' On failure LastDuration stays 0 and any rows already counted in AffectedRecords are
            ' left unchanged.
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns Nothing before any reading Query; after a later non-query it still refers to the
    ''' earlier, closed reader.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function
#End Region
#Region " private function calls "
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' isInteractive defaults to False, so driver messages are written to the log unless a
        ' caller turns that off.
        If Not lInteractive Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog, False)
        End If
    End Sub
#End Region
End Class
