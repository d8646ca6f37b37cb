' Wraps a single OLE DB connection to a SQL Server database and runs SQL text on it. Callers set
' the server, database, credentials, flags and timeouts through the write-only properties, then
' call Open, which builds the connection string and stores the opened connection. Query and Query2
' each run a statement on that connection and have their own reader slot, so two result sets can
' be open at once, read through Read and Read2. Every call reports success as a Boolean, and the
' details go into shared fields read through ErrorMessage, LastDuration, isNonQuery and
' AffectedRecords.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Class DatabaseSQLSERVER

    '' Connection
    Private WithEvents dbCon As OleDb.OleDbConnection
    ''' <summary>
    ''' Reader from the last Query that returned rows; it stays open for the caller until the next
    ''' Query closes it.
    ''' </summary>
    Private dbRead As OleDb.OleDbDataReader
    ''' <summary>
    ''' Second reader, touched only by Query2 and Read2, so it can stay open while dbRead is in use.
    ''' </summary>
    Private dbRead2 As OleDb.OleDbDataReader

    '' Database connection settings
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    Dim dbUseLogonIdentity As Boolean
    Dim dbPersistSecurityInfo As Boolean

    ''' <summary>
    ''' Only a successful Open sets this; a failed Open leaves the earlier value.
    ''' </summary>
    Dim lOpen As Boolean
    Dim lServer As String
    Dim lUsername As String
    Dim lPassword As String
    Dim lDatabase As String
    ''' <summary>
    ''' Message of the latest exception caught by Open, Query or Query2. Successful calls do not
    ''' clear it, so it is meaningful only after a False return.
    ''' </summary>
    Dim lErrorMessage As String

    ''' <summary>
    ''' Row count from the latest non-query statement; a reader statement leaves the previous count
    ''' unchanged.
    ''' </summary>
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the latest Open, Query or Query2. Each call resets it to 0 first, so a
    ''' call that throws reports 0.
    ''' </summary>
    Dim lLastTimeDuration As Integer

    Dim lReadOpen As Boolean
    Dim lReadOpen2 As Boolean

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

    Public ReadOnly Property Connection() As OleDb.OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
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


#Region "Flags settings"

    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal value As Boolean)
            dbUseLogonIdentity = value
        End Set
    End Property

    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal value As Boolean)
            dbPersistSecurityInfo = value
        End Set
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

    ''' <summary>
    ''' Returns False and keeps the exception message instead of throwing.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            ' Just in case
            lReadOpen = False

            ' For timing purposes
            Dim startTime As DateTime
            Dim duration As TimeSpan

            ' For performing the open
            Dim connectionString As String

            lLastTimeDuration = 0
            startTime = Now

            connectionString = LiteralStrings.Lookup.eacsfnmlb(6118) & lServer & LiteralStrings.Lookup.eacsfnmlb(6182) & lDatabase & LiteralStrings.Lookup.eacsfnmlb(6220)
            connectionString = connectionString & LiteralStrings.Lookup.eacsfnmlb(6226) & dbConnectTimeout.ToString() & LiteralStrings.Lookup.eacsfnmlb(6262)

            ' Each flag chooses one of two fixed fragments, so the string always holds exactly one
            ' fragment from each pair.
            If (dbPersistSecurityInfo = True) Then
                connectionString = connectionString & LiteralStrings.Lookup.eacsfnmlb(6268)
            Else
                connectionString = connectionString & LiteralStrings.Lookup.eacsfnmlb(6326)
            End If

            ' With logon identity, the username and password are left out of the connection string
            ' entirely.
            If (dbUseLogonIdentity = True) Then
                connectionString = connectionString & LiteralStrings.Lookup.eacsfnmlb(6386)
            Else
                connectionString = connectionString & LiteralStrings.Lookup.eacsfnmlb(6440) & lUsername & LiteralStrings.Lookup.eacsfnmlb(6460) & lPassword & LiteralStrings.Lookup.eacsfnmlb(6484)
            End If

            ' The new connection is opened before the old one is disposed. If Open throws, the
            ' previous connection stays in dbCon unchanged and usable.
            Dim newCon As New OleDb.OleDbConnection(connectionString)
            newCon.Open()
            If Not dbCon Is Nothing Then dbCon.Dispose()
            dbCon = newCon
            duration = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

            '' Properly set the state
            lOpen = True
            Return True

        Catch ex As Exception
            '' The opening failed.
            lErrorMessage = ex.Message
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Query goes through dbCon, so it needs a successful Open first. Otherwise executing the
    ''' command throws, and the call returns False with the message kept.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try
            ' Close the current reader
            If Not dbRead Is Nothing Then
                ' The IsClosed check skips readers the caller has already closed.
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If

            '' Perform the query
            Dim dbCommand As Object
            Dim startTime As DateTime
            Dim duration As TimeSpan

            lLastTimeDuration = 0
            startTime = Now
            dbCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            If lReadOpen Then dbRead.Close()

            ' The pattern match on the SQL text picks the path. A match runs ExecuteNonQuery and
            ' records the affected rows. Any other text runs ExecuteReader and leaves its reader
            ' open for Read.
            If Regex.IsMatch(sqlQuery, LiteralStrings.Lookup.eacsfnmlb(6522)) Then
                lIsNonquery = True
                ' dbCommand is typed Object, so this call is late-bound and CInt converts its
                ' result. Statements that change no rows give -1.
                lAffectedRecords = CInt(dbCommand.ExecuteNonQuery())
                ' Only this path disposes the command; the reader path leaves it alive alongside
                ' its open reader.
                dbCommand.Dispose()
                lReadOpen = False
            Else
                lIsNonquery = False
                dbRead = dbCommand.ExecuteReader()
                lReadOpen = True
            End If

            duration = Now.Subtract(startTime)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

        Catch ex As Exception
            '' Query failed
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing before the first reader query. If the latest Query was a non-query, this is
    ''' the previous reader, already closed.
    ''' </summary>
    Public Function Read() As OleDb.OleDbDataReader
        Return dbRead
    End Function

    ''' <summary>
    ''' Mirrors Query but works with dbRead2, lReadOpen2 and its own pattern, so it never closes
    ''' dbRead. It shares the duration, error, row-count and non-query fields with Query, so
    ''' whichever call ran last sets them.
    ''' </summary>
    Public Function Query2(ByVal sqlQuery As String) As Boolean

        Try
            '' Perform the query
            Dim dbCommand As Object
            Dim startTime As DateTime
            Dim duration As TimeSpan

            lLastTimeDuration = 0
            startTime = Now
            dbCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
            dbCommand.CommandTimeout = dbQueryTimeout

            ' Only the flag guards this close, so a reader the caller already closed is closed
            ' again.
            If lReadOpen2 Then dbRead2.Close()

            If Regex.IsMatch(sqlQuery, LiteralStrings.Lookup.eacsfnmlb(6694)) = True Then
                lIsNonquery = True
                lAffectedRecords = CInt(dbCommand.ExecuteNonQuery())
                dbCommand.Dispose()
                lReadOpen2 = False
            Else
                lIsNonquery = False
                dbRead2 = dbCommand.ExecuteReader()
                lReadOpen2 = True
            End If

            duration = Now.Subtract(startTime)
            lLastTimeDuration = CInt(duration.TotalMilliseconds)

        Catch ex As Exception
            '' Query failed
            lErrorMessage = ex.Message
            Return False
        End Try

        Return True
    End Function



    ''' <summary>
    ''' Same contract as Read, for the reader opened by Query2.
    ''' </summary>
    Public Function Read2() As OleDb.OleDbDataReader
        Return dbRead2
    End Function

End Class
