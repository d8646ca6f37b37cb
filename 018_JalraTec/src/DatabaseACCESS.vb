' Wraps one ODBC connection to an Access .mdb file and keeps every outcome in fields that callers
' read afterwards. Callers set Database and the timeouts, then call Open, which replaces any
' earlier connection. Query chooses between a non-query and a reader from the statement's first
' keyword, and Read hands back that reader, which stays open until the next Query,
' RunStoredProcedure or Close. BeginTransaction sets dbTrans and lTransaction, and both command
' methods enlist in that transaction until a commit or rollback clears the flag. Most failures are
' caught and come back as False with text in ErrorMessage or the log; CommitTransaction rethrows
' its failure.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Class DatabaseACCESS
    'Connection
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Reader from the last statement that Query did not treat as a non-query. lReadOpen records
    ''' whether it still has to be closed before the next command runs.
    ''' </summary>
    Private dbRead As OdbcDataReader
    Private dbTrans As OdbcTransaction

    ''' <summary>
    ''' Both values are in seconds. Open copies the first onto the connection, and Query copies the
    ''' second onto each command.
    ''' </summary>
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300

    ''' <summary>
    ''' Only Open and Close assign this flag, so it shows the result of the last call to either of
    ''' them.
    ''' </summary>
    Private lOpen As Boolean = False
    Private lMDB As String = ""
    Private lErrorMessage As String = ""
    ''' <summary>
    ''' Only non-queries update this count, so after a reader query it still holds the previous
    ''' statement's count.
    ''' </summary>
    Private lAffectedRecords As Integer = 0

    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean = False
    Private lReadOpen As Boolean = False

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
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs a successful Open first, because dbCon is Nothing until then.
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
    ''' A failure leaves lTransaction False and its text in ErrorMessage. While it is True, Query
    ''' and RunStoredProcedure enlist dbTrans, which ADO.NET requires for commands on a connection
    ''' with a pending local transaction.
    ''' </summary>
    Public Sub BeginTransaction()
        ' Resume Next lets the code test Err.Number after the call instead of leaving the method
        ' on an error.
        On Error Resume Next
        dbTrans = dbCon.BeginTransaction()
        lTransaction = (Err.Number = 0)
        If Not lTransaction Then lErrorMessage = Err.Description
    End Sub
    ''' <summary>
    ''' A failed commit keeps its text in ErrorMessage and is passed to the caller; the flag is
    ''' cleared only after a successful one.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        End Try
        lTransaction = False
    End Sub
    Public Sub RollbackTransaction()
        ' Rollback errors are ignored and the flag is cleared anyway, so later commands run
        ' outside any transaction.
        On Error Resume Next
        dbTrans.Rollback()
        lTransaction = False
    End Sub
    Public Function Open() As Boolean
        Try
            Dim lBeginTime As Date
            ' lReadOpen is reset so that the next Query does not try to close a reader that
            ' belongs to the replaced connection.
            lReadOpen = False : lLastTimeDuration = 0 : lBeginTime = Now
            If Not dbCon Is Nothing Then dbCon.Close()
            ' lMDB goes into DBQ as it stands, so it must be the full path of the .mdb file.
            dbCon = New OdbcConnection("Driver={Microsoft Access Driver (*.mdb)};DBQ=" + lMDB + ";")
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            Dim ts1 As TimeSpan = Now.Subtract(lBeginTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500. It is
            ' measured with Now, so clock changes affect it.
            lLastTimeDuration = CInt(ts1.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True : Return True
    End Function
    Public Sub Close()
        ' Resume Next lets the connection still close when no reader was ever created and dbRead
        ' is Nothing.
        On Error Resume Next
        dbRead.Close()
        dbCon.Close()
        dbCon.Dispose()
        lOpen = False
    End Sub
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' The duration is reset first, so a failed statement leaves LastDuration at 0.
            Dim lBeginTime As Date : lLastTimeDuration = 0 : lBeginTime = Now
            Dim lQuery As New OdbcCommand(sqlQuery, dbCon)
            lQuery.CommandTimeout = dbQueryTimeout
            If lTransaction Then lQuery.Transaction = dbTrans
            ' An ADO.NET connection allows only one open reader, so the earlier reader is closed
            ' before this command executes.
            If lReadOpen Then dbRead.Close()
            ' Matching ignores case and allows only leading spaces. "  Update t set a=1" counts as
            ' a non-query, while "select", "DROP TABLE", "CREATE TABLE" and a statement that
            ' starts with a tab all go to ExecuteReader.
            If Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
                lIsNonquery = True
                Try
                    lAffectedRecords = lQuery.ExecuteNonQuery()
                Finally
                    lQuery.Dispose()
                End Try
                lReadOpen = False
            Else
                lIsNonquery = False
                ' The command is not disposed here because the reader returned by Read still uses
                ' it.
                dbRead = lQuery.ExecuteReader
                lReadOpen = True
            End If
            Dim ts1 As TimeSpan = Now.Subtract(lBeginTime)
            lLastTimeDuration = CInt(ts1.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' After a non-query this returns the reader that was closed before that statement ran, or
    ''' Nothing if no reader query has run.
    ''' </summary>
    Public Function Read() As OdbcDataReader
        Return dbRead
    End Function
    ''' <summary>
    ''' The arrays run in parallel by index over colName's length. colType and colDirection must be
    ''' OdbcType and ParameterDirection member names, such as "VarChar" and "Input", and colSize
    ''' must hold numeric text, such as "50".
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, _
    ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Try
            Dim lBeginTime As Date : lLastTimeDuration = 0 : lBeginTime = Now
            Dim lQuery As New OdbcCommand(colSPname, dbCon)
            lQuery.CommandType = CommandType.StoredProcedure
            If lTransaction Then lQuery.Transaction = dbTrans
            If lReadOpen Then dbRead.Close() : lReadOpen = False

            For lIndex As Integer = 0 To colName.Length - 1
                ' Enum.Parse throws on an unknown name, and the outer Catch turns that into False
                ' before anything executes.
                Dim lType As System.Data.Odbc.OdbcType = System.Enum.Parse(GetType(System.Data.Odbc.OdbcType), colType(lIndex))
                lQuery.Parameters.Add(colName(lIndex), lType, Convert.ToInt32(colSize(lIndex)))
                lQuery.Parameters(colName(lIndex)).Direction = System.Enum.Parse(GetType(System.Data.ParameterDirection), colDirection(lIndex))
                ' Only Input and InputOutput parameters get a value, and only for the seven type
                ' names below; any other type is sent without one. "Numeric" is converted to Decimal
                ' like "Decimal".
                If colDirection(lIndex) = "Input" OrElse colDirection(lIndex) = "InputOutput" Then
                    LogMessage("add parameter " + colName(lIndex) + "=" + colValue(lIndex), LogMessageEnum.eNormal, gAutoLog)
                    Select Case colType(lIndex)
                        Case "Char" : lQuery.Parameters(colName(lIndex)).Value = colValue(lIndex)
                        Case "Date" : lQuery.Parameters(colName(lIndex)).Value = Convert.ToDateTime(colValue(lIndex))
                        Case "Decimal" : lQuery.Parameters(colName(lIndex)).Value = CDec(colValue(lIndex))
                        Case "Double" : lQuery.Parameters(colName(lIndex)).Value = CDbl(colValue(lIndex))
                        Case "Int" : lQuery.Parameters(colName(lIndex)).Value = Convert.ToInt32(colValue(lIndex))
                        Case "Numeric" : lQuery.Parameters(colName(lIndex)).Value = CDec(colValue(lIndex))
                        Case "VarChar" : lQuery.Parameters(colName(lIndex)).Value = colValue(lIndex)
                    End Select
                End If
            Next
            ' The call always counts as a non-query, and any rows it returns are discarded.
            lIsNonquery = True
            lAffectedRecords = lQuery.ExecuteNonQuery()
            Dim ts1 As TimeSpan = Now.Subtract(lBeginTime)
            lLastTimeDuration = CInt(ts1.TotalMilliseconds)

            'return ouput variables
            For lIndex As Integer = 0 To colDirection.Length - 1
                ' Only "Output" and "InputOutput" parameters are read back, each into the user
                ' variable named by colVariable at the same index.
                If colDirection(lIndex) = "Output" OrElse colDirection(lIndex) = "InputOutput" Then
                    LogMessage("output parameter " + colName(lIndex) + "=" + lQuery.Parameters(colName(lIndex)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(lIndex), Convert.ToString(lQuery.Parameters(colName(lIndex)).Value))
                End If
            Next

        Catch ex As Exception
            lErrorMessage = ex.Message
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the table unless it exists with both STRSERVER and STRINSTANCE columns; extra
    ''' columns are tolerated. A rebuild drops an existing table first, so its rows are lost, and
    ''' CREATE runs only if that DROP succeeds or the table was absent.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        On Error GoTo ErrHandler

        Dim lFound As Boolean = False
        ' Each column name found here must exist for the table to be kept.
        Dim lArray() As String = "STRSERVER_STRINSTANCE".Split("_"c)
        ' In the ODBC Columns collection, item 2 is the table name and item 3 the column name. The
        ' table and column names are matched without regard to case.
        Dim tSchema As DataTable = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)
        For Each lEntry As DataRow In tSchema.Rows
            ' The first pass only checks that some column belongs to a table of that name.
            If lEntry(2).ToString.ToUpper = strTable.ToUpper Then lFound = True : Exit For
        Next
        Dim lTableExists As Boolean = lFound
        If lFound Then
            'check for instance related columns
            For Each lColumn As String In lArray
                ' lFound is reset for each required column, and the loop stops at the first
                ' missing one, so a False here triggers the rebuild below.
                lFound = False
                For Each lEntry As DataRow In tSchema.Rows
                    If lEntry(2).ToString.ToUpper = strTable.ToUpper AndAlso lEntry(3).ToString.ToUpper = lColumn.ToUpper Then lFound = True : Exit For
                Next
                If Not lFound Then Exit For
            Next
        End If
        If Not lFound Then
            ' When the table is absent, OrElse skips the DROP. Query catches its own errors, so a
            ' failed DROP or CREATE shows up as False rather than at ErrHandler.
            If Not lTableExists OrElse Query("DROP TABLE " + strTable) Then
                If Query("CREATE TABLE " + strTable + " (strServer VarChar(50), strInstance VarChar(2))") Then
                    LogMessage(">>> Created Pairing Partner table [" + strTable + "]", LogMessageEnum.eSystemNormal, True)
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If
        Return True
        Exit Function
ErrHandler:
        ' This handler catches errors raised outside Query, for example from GetSchema when the
        ' connection is not open.
        LogMessage(">>> ERROR in CheckCreatePartnerTable: " & Err.Description, LogMessageEnum.eSystemError, True)
        Return False
    End Function
    ''' <summary>
    ''' Follows the same check-then-rebuild flow as CheckCreatePartnerTable, but it requires
    ''' STRHASH, STRSERVER and STRINSTANCE and creates a three-column table.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        On Error GoTo ErrHandler

        Dim lFound As Boolean = False
        Dim lArray() As String = "STRHASH_STRSERVER_STRINSTANCE".Split("_"c)
        Dim tSchema As DataTable = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)
        For Each lEntry As DataRow In tSchema.Rows
            If lEntry(2).ToString.ToUpper = strTable.ToUpper Then lFound = True : Exit For
        Next
        Dim lTableExists As Boolean = lFound
        If lFound Then
            'check for instance related columns
            For Each lColumn As String In lArray
                lFound = False
                For Each lEntry As DataRow In tSchema.Rows
                    If lEntry(2).ToString.ToUpper = strTable.ToUpper AndAlso lEntry(3).ToString.ToUpper = lColumn.ToUpper Then lFound = True : Exit For
                Next
                If Not lFound Then Exit For
            Next
        End If
        If Not lFound Then
            If Not lTableExists OrElse Query("DROP TABLE " + strTable) Then
                If Query("CREATE TABLE " + strTable + " (strHash VarChar(50), strServer VarChar(50), strInstance VarChar(2))") Then
                    LogMessage(">>> Created Pairing Hashing table [" + strTable + "]", LogMessageEnum.eSystemNormal, True)
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If
        Return True
        Exit Function
ErrHandler:
        LogMessage(">>> ERROR in CheckCreateHashingTable: " & Err.Description, LogMessageEnum.eSystemError, True)
        Return False
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Informational messages that the driver sends on the connection are logged at normal
        ' level.
        LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
