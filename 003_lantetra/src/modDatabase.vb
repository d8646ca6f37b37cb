' Opens database connections, either from stored presets or from a parameter array, and runs
' queries against them. Every open connection lives in the shared gDatabase collection, keyed by
' handle name. OpenDatabase builds or looks up a clsDBpreset and passes it to OpenDatabaseC.
' OpenDatabaseC closes any entry with the same name, registers a new clsDatabase and lets
' PresetOpenDatabase open it. QueryDatabase splits query text and runs each query through dbQuery,
' writing results into the source handle or into a recordset handle it creates when needed.
' Failures are logged and kept in gDatabaseError instead of being thrown.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Data.Odbc

Partial Module modDatabase
    Public Const PROCESSBASICINFORMATION As UInt32 = 0
    Private lFixedLength As Collection = New Collection
    Private lConversionTable As Collection = New Collection

    ''' <summary>
    ''' Declares the native ntdll entry point; the structure is filled through the ByRef argument
    ''' and ReturnLength receives the number of bytes written.
    ''' </summary>
    <DllImport("ntdll.dll")>
    Public Function NtQueryInformationProcess(ByVal handle As IntPtr, ByVal processinformationclass As UInt32, ByRef ProcessInformation As Process_Basic_Information, ByVal ProcessInformationLength As Int32, ByRef ReturnLength As UInt32) As Int32
    End Function


    Dim lFileList As Collection = New Collection
    Private lCurrentDirectory As String = ""
    Private lRemoteDirectory As String = ""
    Private lRootPath As String = ""
    ''' <summary>
    ''' This is read only when a successful connection is logged, so it must be set before
    ''' connecting for the log line to name the account.
    ''' </summary>
    Private lUsername As String = ""
    Dim lSearchPattern As String

    ''' <summary>
    ''' WithEvents is what wires the ConnectedChanged handler below to this FTP component.
    ''' </summary>
    Private WithEvents briderixFTP As Briderix.PowerTCP.Ftp.Ftp

    ''' <summary>
    ''' Writes one log line on each change of the connection state, closed or connected.
    ''' </summary>
    Private Sub briderixFTP_ConnectedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles briderixFTP.ConnectedChanged
        If Not briderixFTP.Connected Then
            LogMessage(" • connection closed", LogMessageEnum.eNormal, gAutoLog)
        Else
            LogMessage(" • connected as " & lUsername, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

    ''' <summary>
    ''' Data(1) is the source handle, Data(2) the query text, Data(3) the ignore-errors flag passed
    ''' to dbQuery, and Data(4) an optional destination handle. Queries run in order, and the first
    ''' failure stops the remaining ones.
    ''' </summary>
    Friend Sub QueryDatabase(ByVal Data() As String)
        On Error GoTo ErrorHandler

        ' The returned collection is walked in order below, and each element is executed as a
        ' separate query.
        Dim lQueries As Collection = GetQueries(Data(2), False)
        Dim lQuery As String
        Dim lDatabase As clsDatabase

        ' A destination name that is already in use is reused as it stands, so its table is
        ' overwritten by each query's result. Only an unknown name gets a new, empty recordset
        ' entry.
        If Data(4) <> "" Then
            If Not HandleUsed(Data(4)) Then
                lDatabase = New clsDatabase
                lDatabase.strHandle = Data(4)
                lDatabase.dbDriver = DatabaseDriver.dbRecordset
                lDatabase.strDescription = "Destination Recordset Created " & Now.ToString
                gDatabase.Add(lDatabase, lDatabase.strHandle)
                LogMessage(" • created recordset [" & Data(4) & "]", LogMessageEnum.eNormal, gAutoLog)
            End If
        End If

        For Each lQuery In lQueries
            LogMessage("-- Executing query on handle [" & Data(1) & "], query: [" & lQuery & "]...", LogMessageEnum.eNormal, gAutoLog)
            ' dbQuery has already logged the details of the failure. Jumping to the handler skips
            ' every query after this one.
            If Not dbQuery(Data(1), Data(4), lQuery, Data(3)) Then
                GoTo ErrorHandler
            Else
                If Data(4) <> "" Then
                    LogMessage(" • query-result saved to [" & Data(4) & "]", LogMessageEnum.eNormal, gAutoLog)
                End If
            End If
        Next lQuery

        Exit Sub
ErrorHandler:
        LogMessage(">>> ERROR in QueryDatabase: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Returns True on success, or when a failure is ignored. If strIgnoreErrors is "0", a failure
    ''' is logged as an error and returns False. Any other value, such as "1", logs a warning and
    ''' returns True.
    ''' </summary>
    Private Function dbQuery(ByVal strHandle As String, ByVal strDestHandle As String, ByVal strQuery As String, Optional ByVal strIgnoreErrors As String = "0") As Boolean
        On Error GoTo ErrorHandler
        If Not HandleUsed(strHandle) Then
            LogMessage(">>> ERROR in QueryDatabase: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
            Return False
        End If
        ' Cleared here so that a message left by an earlier call is not reported for this one.
        gDatabaseError = Nothing
        ' Recordset handles have no live connection to test, so only the other drivers must report
        ' isOpen before a query is sent.
        If gDatabase.Item(strHandle).dbDriver <> DatabaseDriver.dbRecordset AndAlso Not gDatabase.Item(strHandle).dbCON.isOpen Then
            LogMessage(">>> ERROR in QueryDatabase: Database " & strHandle & " not open!", LogMessageEnum.eError, True)
            Return False
        End If
        Dim odrCommand As OdbcDataReader
        Dim oledrCommand As OleDbDataReader

        ' Without a destination handle, the result replaces the source handle's own table.
        Dim strDestDatabase As String = strHandle
        If strDestHandle <> "" Then strDestDatabase = strDestHandle
        ' A False return means the connection refused or failed the query. Its ErrorMessage is
        ' then copied and control jumps straight to ErrorLog.
        If gDatabase.Item(strHandle).dbCON.Query(strQuery) Then
            If Not gDatabase.Item(strHandle).dbCON.isNonQuery Then
                ' The driver decides which reader type Read returns. ODBC, MS Oracle and Access
                ' give an OdbcDataReader; Oracle and SQL Server give an OleDbDataReader. A new
                ' DataTable is created each time so that old columns do not mix with the new
                ' result.
                Select Case gDatabase.Item(strHandle).dbDriver
                    Case DatabaseDriver.dbOdbc, DatabaseDriver.dbmsOracle, DatabaseDriver.dbAccess
                        odrCommand = gDatabase.Item(strHandle).dbCON.Read
                        gDatabase.Item(strDestDatabase).rsTable1 = New DataTable
                        gDatabase.Item(strDestDatabase).rsTable1.Load(odrCommand)
                    Case DatabaseDriver.dbOracle, DatabaseDriver.dbSQLserver
                        oledrCommand = gDatabase.Item(strHandle).dbCON.Read
                        gDatabase.Item(strDestDatabase).rsTable1 = New DataTable
                        gDatabase.Item(strDestDatabase).rsTable1.Load(oledrCommand)
                    Case DatabaseDriver.dbRecordset
                        ' do nothing: we are matching a recordset against a recordset, we are phisically changing data 
                End Select
                ' The record count comes from the loaded rows, and the cursor is reset to the
                ' first row. For example, a select that returns 12 rows sets intNumrec to 12 and
                ' positions on row one.
                gDatabase.Item(strDestDatabase).intNumrec = gDatabase.Item(strDestDatabase).rsTable1.Rows.Count
                gDatabase.Item(strDestDatabase).MoveFirst()
                LogMessage(" • records affected by query: " & gDatabase.Item(strDestDatabase).intNumrec.ToString, LogMessageEnum.eNormal, gAutoLog)
            Else
                ' A statement that returns no rows logs the connection's affected count and leaves
                ' the destination with a count of 0.
                LogMessage(" • records affected by query: " & gDatabase.Item(strHandle).dbCON.AffectedRecords.ToString, LogMessageEnum.eNormal, gAutoLog)
                gDatabase.Item(strDestDatabase).intNumrec = 0
                gDatabase.Item(strDestDatabase).MoveFirst()
            End If
        Else
            gDatabaseError = gDatabase.Item(strHandle).dbCON.ErrorMessage
            GoTo ErrorLog
        End If
        Return True
' Runtime errors enter here and take Err.Description. Connection failures enter at ErrorLog, with
' gDatabaseError already set.
ErrorHandler:
        gDatabaseError = Err.Description
ErrorLog:
        If strIgnoreErrors = "0" Then
            LogMessage(">>> ERROR in QueryDatabase: " & gDatabaseError, LogMessageEnum.eError, True)
            LogMessage(">>> ERROR in QueryDatabase: Handle: [" & strHandle & "] Query: " & strQuery, LogMessageEnum.eError, True)
            Return False
        Else
            LogMessage(">>> WARNING in QueryDatabase: Ignored Error: " & gDatabaseError, LogMessageEnum.eWarning, True)
            LogMessage(">>> Handle: [" & strHandle & "] Query: " & strQuery, LogMessageEnum.eWarning, True)
            Return True
        End If
    End Function

    ''' <summary>
    ''' If lDatabase is given, that preset is opened; otherwise dbData supplies one. In dbData, 1 is
    ''' the name, 2 the description, 3 and 4 the timeouts, and 5 the driver name. The driver fields
    ''' are 6 to 9 for ODBC, 10 to 15 for SQL Server, 16 to 18 for both Oracle kinds and 19 for
    ''' Access. dbData(20) is read in both cases, so the array must have at least 21 elements.
    ''' </summary>
    Friend Sub OpenDatabase(ByVal lDatabase As clsDBpreset, ByVal dbData() As String)
        On Error GoTo ErrorHandler
        Dim lDriver As String = ""
        Dim lDatabases() As String
        Dim lHandle As String
        If Not lDatabase Is Nothing Then
            ' The driver is looked up in gDatabasePresets by name, not taken from the object
            ' passed in, so that name must exist in the collection.
            Select Case gDatabasePresets.Item(lDatabase.dbName).dbDriver
                Case DatabaseDriver.dbOdbc 'ODBC
                    lDriver = "ODBC"
                Case DatabaseDriver.dbSQLserver 'SQLSERVER
                    lDriver = "SQLSERVER"
                Case DatabaseDriver.dbOracle 'ORACLE
                    lDriver = "ORACLE"
                Case DatabaseDriver.dbmsOracle 'MSORACLE
                    lDriver = "MSORACLE"
                Case DatabaseDriver.dbAccess 'ACCESS
                    lDriver = "MS-ACCESS"
            End Select
            LogMessage("-- Opening preset database " & lDatabase.dbName & " [" & lDriver & "] (" & lDatabase.dbDescription & ")...", LogMessageEnum.eNormal, gAutoLog)

            OpenDatabaseC(lDatabase)
        Else
            Dim lNewDatabase As New clsDBpreset
            lNewDatabase.dbName = dbData(1)
            lNewDatabase.dbDescription = dbData(2)
            lNewDatabase.dbConnectionTimeout = dbData(3)
            lNewDatabase.dbQueryTimeout = dbData(4)
            ' An unrecognised driver name matches no case, so only the name, description and
            ' timeouts are set before the open is attempted.
            Select Case dbData(5)
                Case "ODBC"
                    lNewDatabase.dbDriver = DatabaseDriver.dbOdbc
                    lNewDatabase.dbDSN = dbData(6)
                    lNewDatabase.dbUID = dbData(7)
                    lNewDatabase.dbPWD = dbData(8)
                    lNewDatabase.dbDB = dbData(9)
                Case "SQLSERVER"
                    lNewDatabase.dbDriver = DatabaseDriver.dbSQLserver
                    lNewDatabase.dbServer = dbData(10)
                    lNewDatabase.dbDB = dbData(11)
                    lNewDatabase.dbUID = dbData(12)
                    lNewDatabase.dbPWD = dbData(13)
                    ' An empty field leaves the preset's own value unchanged rather than assigning
                    ' an empty string.
                    If dbData(14) <> "" Then
                        lNewDatabase.dbUseLogonIdentity = dbData(14)
                    End If
                    If dbData(15) <> "" Then
                        lNewDatabase.dbPersistSecurityInfo = dbData(15)
                    End If
                Case "ORACLE"
                    lNewDatabase.dbDriver = DatabaseDriver.dbOracle
                    lNewDatabase.dbDB = dbData(16)
                    lNewDatabase.dbUID = dbData(17)
                    lNewDatabase.dbPWD = dbData(18)
                Case "MSORACLE"
                    lNewDatabase.dbDriver = DatabaseDriver.dbmsOracle
                    lNewDatabase.dbDB = dbData(16)
                    lNewDatabase.dbUID = dbData(17)
                    lNewDatabase.dbPWD = dbData(18)
                Case "MS-ACCESS"
                    lNewDatabase.dbDriver = DatabaseDriver.dbAccess
                    lNewDatabase.dbMDB = dbData(19)
            End Select
            LogMessage("-- Opening database " & lNewDatabase.dbName & " [" & dbData(5) & "] (" & lNewDatabase.dbDescription & ")...", LogMessageEnum.eNormal, gAutoLog)
            OpenDatabaseC(lNewDatabase)
        End If
        If dbData(20) <> "" Then
            ' Extra presets to open are separated by "}|{". For example, "SALES}|{STOCK" gives
            ' "SALES" and "STOCK".
            lDatabases = Split(dbData(20), "}|{", -1, CompareMethod.Text)
            For Each lHandle In lDatabases
                ' Names that are not presets produce a warning, and the loop goes on with the next
                ' name.
                If isValidDBpreset(lHandle) Then
                    Select Case gDatabasePresets.Item(lHandle).dbDriver
                        Case DatabaseDriver.dbOdbc 'ODBC
                            lDriver = "ODBC"
                        Case DatabaseDriver.dbSQLserver 'SQLSERVER
                            lDriver = "SQLSERVER"
                        Case DatabaseDriver.dbOracle 'ORACLE
                            lDriver = "ORACLE"
                        Case DatabaseDriver.dbmsOracle 'MSORACLE
                            lDriver = "MSORACLE"
                        Case DatabaseDriver.dbAccess 'ACCESS
                            lDriver = "MSACCESS"
                    End Select
                    LogMessage("-- Opening preset database " & lHandle & " [" & lDriver & "] (" & gDatabasePresets.Item(lHandle).dbDescription & ")...", LogMessageEnum.eNormal, gAutoLog)
                    OpenDatabaseC(gDatabasePresets.Item(lHandle))
                Else
                    LogMessage(">>> WARNING: Handle [" & lHandle & "] is not a preset database!", LogMessageEnum.eWarning, gAutoLog)
                End If
            Next lHandle
        End If
        Exit Sub
ErrorHandler:
        LogMessage(">>> ERROR in OpenDatabase: " & Err.Description, LogMessageEnum.eError, True)
    End Sub
    ''' <summary>
    ''' Errors are logged here instead of being returned, so callers cannot tell from this call
    ''' whether the open succeeded.
    ''' </summary>
    Friend Sub OpenDatabaseC(ByVal lDatabase As clsDBpreset)
        On Error GoTo ErrorHandler
        ' Any existing entry with this name is closed first, and the new one is then registered
        ' under the same key.
        dbCloseHandle((lDatabase.dbName), False)
        ' Add it to the collection of opened databases
        Dim lMySQLdatabase As New clsDatabase
        lMySQLdatabase.dbCON = Nothing
        lMySQLdatabase.dbDriver = lDatabase.dbDriver
        lMySQLdatabase.strHandle = lDatabase.dbName
        lMySQLdatabase.strDescription = lDatabase.dbDescription
        lMySQLdatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout
        lMySQLdatabase.intQueryTimeout = lDatabase.dbQueryTimeout
        ' The preset name becomes the key that queries use as their handle. Collection.Add raises
        ' an error if the key already exists, which sends control to ErrorHandler.
        gDatabase.Add(lMySQLdatabase, lDatabase.dbName)
        gDatabaseError = ""
        Dim lDriverString As String = ""
        Select Case lDatabase.dbDriver
            Case DatabaseDriver.dbOdbc
                lDriverString = "ODBC"
            Case DatabaseDriver.dbSQLserver
                lDriverString = "SQLSERVER"
            Case DatabaseDriver.dbOracle
                lDriverString = "ORACLE"
            Case DatabaseDriver.dbmsOracle
                lDriverString = "MSORACLE"
            Case DatabaseDriver.dbAccess
                lDriverString = "MSACCESS"
        End Select
        ' The entry is registered before opening so that PresetOpenDatabase can fill in its
        ' connection.
        If PresetOpenDatabase(lDatabase, gDatabase.Item(lDatabase.dbName)) Then
            LogMessage(" • opened database " & lDatabase.dbName & " [" & lDriverString & "]", LogMessageEnum.eNormal, gAutoLog)
        Else
            GoTo ErrorLog
        End If
        Exit Sub
ErrorHandler:
        gDatabaseError = Err.Description
ErrorLog:
        LogMessage(">>> ERROR in OpenDatabaseC: " & gDatabaseError, LogMessageEnum.eError, True)
        ' On failure the handle registered above is closed again.
        dbCloseHandle(lDatabase.dbName, True)
    End Sub
    ''' <summary>
    ''' Follows the same steps as OpenDatabaseC but uses the system close and system log levels. It
    ''' returns True only when the open succeeds, so the caller can react to a failure.
    ''' </summary>
    Friend Function OpenDatabaseCsystem(ByVal lDatabase As clsDBpreset) As Boolean
        On Error GoTo ErrorHandler
        dbCloseHandleSystem((lDatabase.dbName), False)
        ' Add it to the collection of opened databases
        Dim lMySQLdatabase As New clsDatabase
        lMySQLdatabase.dbCON = Nothing
        lMySQLdatabase.dbDriver = lDatabase.dbDriver
        lMySQLdatabase.strHandle = lDatabase.dbName
        lMySQLdatabase.strDescription = lDatabase.dbDescription
        lMySQLdatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout
        lMySQLdatabase.intQueryTimeout = lDatabase.dbQueryTimeout
        gDatabase.Add(lMySQLdatabase, lDatabase.dbName)
        gDatabaseError = ""
        Dim lDriverString As String = ""
        Select Case lDatabase.dbDriver
            Case DatabaseDriver.dbOdbc
                lDriverString = "ODBC"
            Case DatabaseDriver.dbSQLserver
                lDriverString = "SQLSERVER"
            Case DatabaseDriver.dbOracle
                lDriverString = "ORACLE"
            Case DatabaseDriver.dbmsOracle
                lDriverString = "MSORACLE"
            Case DatabaseDriver.dbAccess
                lDriverString = "MSACCESS"
        End Select
        If PresetOpenDatabase(lDatabase, gDatabase.Item(lDatabase.dbName)) Then
            LogMessage(">>> Opened database " & lDatabase.dbName & " [" & lDriverString & "]", LogMessageEnum.eSystemNormal, gAutoLog)
            Return True
        Else
            GoTo ErrorLog
        End If

' The success path returns before this point, so these labels are reached only through an error or
' a failed open.
ErrorHandler:
        gDatabaseError = Err.Description
ErrorLog:
        LogMessage(">>> ERROR in OpenDatabaseCsystem: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbCloseHandleSystem(lDatabase.dbName, True)
        Return False

    End Function
End Module
