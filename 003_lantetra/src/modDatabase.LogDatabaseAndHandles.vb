' Opens the LOGGING database and makes sure its log table exists, closes database handles held in
' the shared gDatabase collection, and copies a hotfolder workflow's file queue into a handle's
' working table. DoCloseHandle either hands off to CloseAllHandles or closes each named handle
' through dbCloseHandle. dbCloseHandle first checks HandleUsed, so unknown names are skipped
' quietly. CloseAllHandles releases the whole collection and clears Log2Database. rsFileList
' depends on InitFileListRecordSet to prepare rsTable1 for the handle before rows are added.
Imports lantetra.modCommonAll
Imports lantetra.modCommonDaemons
Imports lantetra.modDatabaseObjects
Imports lantetra.modLanguages
Imports System.Data.SqlClient


Partial Module modDatabase

#Region "PRIVATE FUNCTIONS"


#Region "OpenLogDatabase"

''' <summary>
''' Returns True only when LOGGING is a valid preset, its connection is open, and the log table is
''' found or created. Every failure goes through log_error, which logs a system error and returns
''' False.
''' </summary>
Friend Function OpenLogDatabase() As Boolean
    '########################################################################
    '# OPENS SYSTEM DATABASE FOR EVENT LOGGING
    '########################################################################
    On Error GoTo local_error

    Dim strMsg As String = ""

    ' This is the default message. It is used only when the preset check fails and control reaches
    ' the GoTo log_error after the If block.
    strMsg = "LOGGING is not a valid Preset Database!"
    If isValidDBpreset("LOGGING") Then
        LogMessage(">>> Opening logging database...", LogMessageEnum.eSystemNormal, True)
        OpenDatabaseCsystem(gDatabasePresets.Item("LOGGING"))
        If gDatabase.Item("LOGGING").dbCON.isOpen Then
            ' Appends the instance suffix unless the name already ends with it, then uppercases
            ' the name. For example, "Log" with dInstance "01" becomes "LOG01", while "Log01"
            ' stays "LOG01".
            If Right(gConfiguration.LogTable, dInstance.Length) <> dInstance Then
                gConfiguration.LogTable = (gConfiguration.LogTable & dInstance).ToUpper
            Else
                gConfiguration.LogTable = gConfiguration.LogTable.ToUpper
            End If
            ' Only rows of type TABLE count. Their names are uppercased before comparison, so the
            ' match against the uppercased LogTable ignores case.
            Dim currSchema As DataTable = gDatabase.Item("LOGGING").dbCON.SchemaTables
            Dim blFound As Boolean = False
            For i As Integer = 0 To currSchema.Rows.Count - 1
                If currSchema.Rows(i)("TABLE_TYPE").ToString = "TABLE" Then
                    If currSchema.Rows(i)("TABLE_NAME").ToString.ToUpper = gConfiguration.LogTable Then
                        blFound = True
                        Exit For
                    End If
                End If
            Next

            If Not blFound Then
                ' Both branches create the same four columns. Access gets a memo column for the
                ' message text, and other drivers get VarChar(4096).
                Select Case gDatabasePresets.Item("LOGGING").dbDriver
                    Case DatabaseDriver.dbAccess
                        If Not gDatabase.Item("LOGGING").dbCON.Query("CREATE TABLE " & gConfiguration.LogTable & " (LogEntry Int, fldTimeStamp VarChar(50), fldStatus VarChar(25), fldMessage memo)") Then
                            strMsg = gDatabase.Item("LOGGING").dbCON.ErrorMessage
                            GoTo log_error
                        End If

                    Case Else
                        If Not gDatabase.Item("LOGGING").dbCON.Query("CREATE TABLE " & gConfiguration.LogTable & " (LogEntry Int, fldTimeStamp VarChar(50), fldStatus VarChar(25), fldMessage VarChar(4096))") Then
                            strMsg = gDatabase.Item("LOGGING").dbCON.ErrorMessage
                            GoTo log_error
                        End If
                End Select
                LogMessage(">>> Logging table [" & gConfiguration.LogTable & "] successfully created", LogMessageEnum.eSystemNormal, True)
            End If

            LogMessage(">>> Logging Database Successfully Opened", LogMessageEnum.eSystemNormal, True)
            OpenLogDatabase = True
            Exit Function
        Else
            ' Opening raised no error but the connection is still closed. A fixed text stands in
            ' when the connection reports no message of its own.
            strMsg = gDatabase.Item("LOGGING").dbCON.ErrorMessage
            If strMsg = "" Then strMsg = "database is not open"
            GoTo log_error
        End If
    End If
    ' Reached only when the LOGGING preset is invalid.
    GoTo log_error
' Runtime errors land here. Err.Description replaces the message, and execution falls through into
' log_error.
local_error:
    strMsg = Err.Description
log_error:
    LogMessage(">>> ERROR in OpenLogDatabase: " & strMsg, LogMessageEnum.eSystemError, True)
    OpenLogDatabase = False
End Function

#End Region


Friend Sub CloseLogDB()
    dbCloseHandle("LOGGING")
End Sub


#Region "DoCloseHandle"

''' <summary>
''' Data(3) = "1" marks a system command that closes every handle. Otherwise Data(1) names one
''' handle and Data(2) holds a CRLF-separated list, and both are processed. An array shorter than
''' four elements raises an error, which is logged in local_error.
''' </summary>
Friend Sub DoCloseHandle(ByVal Data() As String, Optional ByVal bSilent As Boolean = False)
    '########################################################################
    '# CLOSES AN ACTIVE DATABASE CONNECTION
    '# data(1) = handlename to close
    '########################################################################
    On Error GoTo local_error

    Dim strHandles() As String
    Dim strHandle As String

    If Data(3) = "1" Then   'Is system command!
        CloseAllHandles(bSilent, True)
        Exit Sub
    End If
    If Data(1) <> "" Then
        dbCloseHandle(Data(1), bSilent)
    End If

    ' The -1 limit keeps every piece. Names are trimmed of spaces only, and blank ones are
    ' skipped. For example, "A" & vbCrLf & " B " & vbCrLf closes A and B.
    strHandles = Split(Data(2), vbCrLf, -1, CompareMethod.Text)
    For Each strHandle In strHandles
        If strHandle.Trim(" ") <> "" Then
            dbCloseHandle(strHandle.Trim(" "), bSilent)
        End If
    Next

    Exit Sub
local_error:
    LogMessage(">>> ERROR in CloseHandle: " & Err.Description, LogMessageEnum.eError, True)
End Sub

#End Region


#Region "dbCloseHandle"

''' <summary>
''' Closes one handle and removes it from gDatabase. Names that are not in the collection are
''' ignored without logging.
''' </summary>
Private Sub dbCloseHandle(ByVal strHandle As String, Optional ByVal bSilent As Boolean = False)
    '########################################################################
    '# CLOSES A DATABASE CONNECTION
    '########################################################################
    On Error GoTo local_error
    Dim strDesc As String

    If Not HandleUsed(strHandle) Then Exit Sub

    ' From here on, errors are skipped so the entry is still removed and logged even when closing
    ' fails. local_error only covers the lines above.
    On Error Resume Next
    strDesc = gDatabase.Item(strHandle).strDescription
    ' Only an open connection is closed and its connection and tables released. An entry whose
    ' connection is already closed is just removed.
    If gDatabase.Item(strHandle).dbCON.isOpen Then
        gDatabase.Item(strHandle).dbCON.Close
        gDatabase.Item(strHandle).dbCON = Nothing
        gDatabase.Item(strHandle).rsTable1 = Nothing
        gDatabase.Item(strHandle).rsTable2 = Nothing
    End If

    gDatabase.Remove(strHandle)
    If Not bSilent Then
        LogMessage(" • closed handle [" & strHandle & "] (" & strDesc & ")", LogMessageEnum.eNormal, gAutoLog)
    End If
    Exit Sub

local_error:
    LogMessage(">>> ERROR in dbCloseHandle: Could not close database [" & strHandle & "] [" & Err.Description & "]", LogMessageEnum.eError, True)
End Sub

#End Region
'---------------------------------------------------------------------------


#Region "dbCloseHandleSystem"

''' <summary>
''' Does the same as dbCloseHandle, but logs at the system message levels.
''' </summary>
Private Sub dbCloseHandleSystem(ByVal strHandle As String, Optional ByVal bSilent As Boolean = False)
    '########################################################################
    '# CLOSES A DATABASE CONNECTION
    '########################################################################
    On Error GoTo local_error
    Dim strDesc As String

    If Not HandleUsed(strHandle) Then Exit Sub

    On Error Resume Next
    strDesc = gDatabase.Item(strHandle).strDescription
    If gDatabase.Item(strHandle).dbCON.isOpen Then
        gDatabase.Item(strHandle).dbCON.Close
        gDatabase.Item(strHandle).dbCON = Nothing
        gDatabase.Item(strHandle).rsTable1 = Nothing
        gDatabase.Item(strHandle).rsTable2 = Nothing
    End If

    gDatabase.Remove(strHandle)
    If Not bSilent Then
        LogMessage(" • closed handle [" & strHandle & "] (" & strDesc & ")", LogMessageEnum.eSystemNormal, gAutoLog)
    End If
    Exit Sub

local_error:
    LogMessage(">>> ERROR in dbCloseHandle: Could not close database [" & strHandle & "] [" & Err.Description & "]", LogMessageEnum.eSystemError, True)
End Sub

#End Region
'---------------------------------------------------------------------------


#Region "CloseAllHandles"

''' <summary>
''' bSystemCommand only chooses between system and normal log levels. bSilent suppresses the
''' progress lines but not the error lines.
''' </summary>
Friend Sub CloseAllHandles(ByVal bSilent As Boolean, ByVal bSystemCommand As Boolean)
    '########################################################################
    '# CLOSES ALL ACTIVE DATABASE CONNECTIONS
    '########################################################################
    On Error GoTo local_error
    Dim i As Integer

    ' A missing or empty collection exits at once, and Log2Database is left unchanged.
    If gDatabase Is Nothing Then Exit Sub
    If gDatabase.Count = 0 Then Exit Sub

    If Not bSilent Then
        If bSystemCommand Then
            LogMessage("-- Closing all handles.....", LogMessageEnum.eSystemNormal, True)
        Else
            LogMessage("-- Closing all handles.....", LogMessageEnum.eNormal, True)
        End If
    End If

    On Error Resume Next
    ' Items are closed in place, indexed from 1 up to Count, and none are removed inside the loop.
    ' Resume Next lets one failing handle be skipped without stopping the rest.
    For i = 1 To gDatabase.Count
        ' Finding the LOGGING entry clears the database-logging flag before its connection closes.
        If gDatabase.Item(i).dbName = "LOGGING" Then gConfiguration.Log2Database = False
        gDatabase.Item(i).dbCON.Close()
        gDatabase.Item(i).dbCON = Nothing
        gDatabase.Item(i).rsTable1 = Nothing
        gDatabase.Item(i).rsTable2 = Nothing
        If Not bSilent Then
            If bSystemCommand Then
                LogMessage(" • closed [" & gDatabase.Item(i).strHandle & "] (" & gDatabase.Item(i).strDescription & ")", LogMessageEnum.eSystemNormal, True)
            Else
                LogMessage(" • closed [" & gDatabase.Item(i).strHandle & "] (" & gDatabase.Item(i).strDescription & ")", LogMessageEnum.eNormal, True)
            End If
        End If
    Next
    ' Releases the whole collection. Later calls to CloseAllHandles exit at the Nothing check, and
    ' HandleUsed returns False for any name.
    gDatabase = Nothing
    gConfiguration.Log2Database = False

    Exit Sub
local_error:
    If bSystemCommand Then
        LogMessage(">>> ERROR in CloseAllHandles: " & Err.Description, LogMessageEnum.eSystemError, True)
    Else
        LogMessage(">>> ERROR in CloseAllHandles: " & Err.Description, LogMessageEnum.eError, True)
    End If

End Sub

#End Region


''' <summary>
''' Probes the collection by key. Any error, such as a missing key or gDatabase being Nothing,
''' yields False.
''' </summary>
Private Function HandleUsed(ByVal strHandle As String) As Boolean
    On Error GoTo no_handle
    Dim strTMP As String
    strTMP = gDatabase.Item(strHandle).strHandle
    HandleUsed = True
    Exit Function
no_handle:
    HandleUsed = False
End Function

#End Region


#Region "HOTFOLDER-FILELIST RECORDSET"

#Region "rsFileList"

''' <summary>
''' The work is done only for hotfolder workflows. For any other trigger, an error is logged and the
''' handle's table is left untouched.
''' </summary>
Friend Sub rsFileList(ByVal strHandle As String)
    '########################################################################
    '# COPIES FILES FOUND DURING POLLING TO A WORKING RECORDSET
    '########################################################################
    On Error GoTo local_error

    If gActiveWorkflow.Trigger = enumTrigger.eHotfolder Then    'Code only valid for HOTFOLDER workflows
        LogMessage("-- Copying hotfolder filelist to RecordSet [" & strHandle & "]...", LogMessageEnum.eNormal, gAutoLog)
        ' Prepares rsTable1 for this handle with the columns filled below.
        InitFileListRecordSet(strHandle)

        Dim fq As clsFileQueue
        Dim dRow As DataRow
        ' Adds one row per queued file, with each file attribute copied into the column of the
        ' same name.
        For Each fq In gActiveWorkflow.FileQueue
            dRow = gDatabase.Item(strHandle).rsTable1.NewRow
            dRow("CreationDate") = fq.CreationDate
            dRow("FileExt") = fq.FileExt
            dRow("FileName") = fq.FileName
            dRow("FileNameNoExt") = fq.FileNameNoExt
            dRow("FilePath") = fq.FilePath
            dRow("FilePathName") = fq.FilePathName
            dRow("FileSize") = fq.FileSize
            dRow("LastAccessed") = fq.LastAccessed
            dRow("LastWritten") = fq.LastWritten
            dRow("SubDir") = fq.SubDir
            dRow("Timestamp") = fq.Timestamp
            gDatabase.Item(strHandle).rsTable1.Rows.Add(dRow)
        Next

        ' The record count is set to the queue size, and MoveFirst positions the handle at the
        ' first copied row. With an empty queue the count is zero.
        gDatabase.Item(strHandle).intNumrec = gActiveWorkflow.FileQueue.Count
        gDatabase.Item(strHandle).MoveFirst()
        LogMessage(" • " & gActiveWorkflow.FileQueue.Count.ToString & " items copied to RecordSet [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
    Else
        LogMessage(">>>ERROR: workflow is not a Hotfolder workflow! Can't export filelist!", LogMessageEnum.eError, True)
    End If

    Exit Sub
local_error:
    LogMessage(">>> ERROR in rsFileList: " & Err.Description, LogMessageEnum.eError, True)
End Sub

#End Region

#End Region

End Module
