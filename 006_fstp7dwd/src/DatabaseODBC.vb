' Builds an ODBC connection to an Oracle server from separately set credentials, then runs SQL
' through it with timing and error capture. Callers set DataSource, Username, Password, Database
' and the timeouts, then call Open before Query or Query2, which use the connection Open creates.
' Query and Query2 each keep their own data reader, returned by Read and Read2. They share the
' affected-row count, non-query flag, duration and error message. Failures return False and leave
' the exception text in ErrorMessage instead of throwing.
Imports System.Data.Odbc

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseODBC
    Private WithEvents dbCon As OdbcConnection
    Private dbRead As OdbcDataReader
    Private dbRead2 As OdbcDataReader
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    ''' <summary>
    ''' Set only by a failing Open, Query or Query2 and never cleared by a later success, so it is
    ''' meaningful only right after a False return.
    ''' </summary>
    Private lErrorMessage As String
    ''' <summary>
    ''' Holds the count from the most recent non-query; a later reader query leaves the old value in
    ''' place.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lReadOpen As Boolean
    Private lReadOpen2 As Boolean

    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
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
    ''' Both schema properties call dbCon directly, so they throw if Open has not yet created a
    ''' connection.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' The restriction array follows the ODBC column order of catalog, schema, table
                ' and column, so only the third slot filters; an empty name returns the columns of
                ' every table.
                Return dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If

        End Get
    End Property
    Public ReadOnly Property Connection() As OdbcConnection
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
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Val As Integer)
            dbConnectTimeout = Val
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Val As Integer)
            dbQueryTimeout = Val
        End Set
    End Property
#Region "Open / Close / Data / Read Odbc"
    ''' <summary>
    ''' Resets isOpen first, so any failure leaves it False while ErrorMessage holds the reason; a
    ''' prior connection is closed before being replaced.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            lReadOpen = False
            lOpen = False
            lLastTimeDuration = 0

            'Connect with timer
            Dim timeStart As Date
            timeStart = Now
            Dim mCon As String = "Driver={Microsoft ODBC for Oracle}" & ";Server=" & lDataSource & ";"

            If lUsername <> "" Then
                ' Braces let the value contain semicolons; a closing brace is doubled to escape
                ' it, so a}b becomes {a}}b}.
                mCon &= "Uid={" & lUsername.Replace("}", "}}") & "};"
            End If
            If lPassword <> "" Then
                mCon &= "Pwd={" & lPassword.Replace("}", "}}") & "};"
            End If
            ' Empty username, password or database values are left out entirely, and Server and
            ' Database are appended without braces.
            If lDatabase <> "" Then
                mCon &= "Database=" & lDatabase & ";"
            End If

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon = New OdbcConnection(mCon)
            ' Must be set before dbCon.Open, since this timeout governs the connect attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout

            dbCon.Open()
            Dim ts As TimeSpan = Now.Subtract(timeStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As System.Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' Closes any reader left open by the previous Query before replacing it; the reader behind
    ''' Read2 is untouched.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            lLastTimeDuration = 0

            'Time the query
            Dim timeStart As Date
            timeStart = Now

            'Create query command
            Dim cmd As Object
            cmd = New OdbcCommand(sqlQuery, dbCon)
            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen Then dbRead.Close()

            ' The match is case-sensitive and looks anywhere in the text, so "delete from t" runs
            ' as a reader, while a SELECT containing "UPDATE " inside a literal runs as a
            ' non-query.
            If Text.RegularExpressions.Regex.IsMatch(sqlQuery, "DELETE |INSERT |UPDATE |CREATE |CALL ") Then
                lIsNonquery = True
                lAffectedRecords = cmd.ExecuteNonQuery()
                cmd.Dispose()
                lReadOpen = False
            Else
                lIsNonquery = False
                ' The reader stays open here until the next Query closes it; callers reach it
                ' through Read.
                dbRead = cmd.ExecuteReader
                lReadOpen = True
            End If
            Dim ts As TimeSpan = Now.Subtract(timeStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As System.Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function
    ''' <summary>
    ''' Follows the same flow as Query on the second reader slot, and its pattern also treats
    ''' REPLACE as a non-query.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean
        Try
            lLastTimeDuration = 0

            'Time the query
            Dim timeStart As Date

            'Create query command
            Dim cmd As Object
            timeStart = Now
            cmd = New OdbcCommand(sqlQuery, dbCon)

            cmd.CommandTimeout = dbQueryTimeout
            If lReadOpen2 Then
                dbRead2.Close()
            End If

            If Text.RegularExpressions.Regex.IsMatch(sqlQuery, "DELETE |INSERT |REPLACE |UPDATE |CREATE |CALL ") Then
                lIsNonquery = True
                lAffectedRecords = cmd.ExecuteNonQuery()
                cmd.Dispose()
                lReadOpen2 = False
            Else
                lIsNonquery = False
                dbRead2 = cmd.ExecuteReader
                lReadOpen2 = True
            End If
            Dim ts As TimeSpan = Now.Subtract(timeStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As System.Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns Nothing until Query2 has run a reader query; after a later non-query it still
    ''' returns the earlier reader, now closed.
    ''' </summary>
    Public Function Read2() As OdbcDataReader
        Return dbRead2
    End Function
#End Region
End Class
