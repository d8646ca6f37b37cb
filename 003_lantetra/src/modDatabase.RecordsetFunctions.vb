' Runs script-style recordset commands against the shared gDatabase collection, where each entry
' is looked up by a handle string. The cursor and transaction commands first confirm the handle
' through HandleUsed, and the cursor commands also call CheckRecordSet, before they act on that
' entry's cursor or its dbCON connection. rsFunction fills a second recordset in one of two ways:
' from a running total over a first recordset, or from a snapshot of running processes and their
' direct children. Each Sub traps runtime errors with its own On Error handler, which logs the
' error and returns instead of raising it to the caller.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Office.Interop
Imports ADODB
Imports Scripting
Imports Ionic.Zip
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.DirectoryServices.AccountManagement
Imports System.DirectoryServices
Imports System.Runtime.InteropServices
Partial Module modDatabase

    #Region "Internal recordset object functions"

        ''' <summary>
        ''' Data(3) selects the function. For "Cumul", Data(1) is the source handle, Data(2) the
        ''' target, Data(4) a number or a column name to add, Data(5) the grouping column and
        ''' Data(6) the column that receives the total. For "GetPIDs", Data(2) is the target and
        ''' Data(4) a regex matched against process names.
        ''' </summary>
        Friend Sub rsFunction(ByVal Data() As String)
            Dim myCol As DataColumn
            Dim myRow As DataRow
            Dim cptRec As Integer

            Dim strAllData As String

            On Error GoTo ERROR_Handler

            ' Only "Cumul" reads an existing recordset, so only that branch needs its source
            ' handle validated. "GetPIDs" never reads Data(1).
            If Data(3) = "Cumul" Then
                ' Test if handle is used
                If Not HandleUsed(Data(1)) Then
                    LogMessage(">>> ERROR in rsFunction: Unknown handle [" & Data(1) & "]", LogMessageEnum.eError, True)
                    Exit Sub
                End If

                ' Check if recordset is loaded
                If Not CheckRecordSet(Data(1)) Then Exit Sub
            End If

            Select Case Data(3)
                Case "Cumul" : LogMessage(" --> RecordSet : " & Data(1), LogMessageEnum.eNormal, gAutoLog)
                Case "GetPIDs" : LogMessage(" --> RecordSet : " & Data(2), LogMessageEnum.eNormal, gAutoLog)
            End Select

            LogMessage(" --> Function  : " & Data(3), LogMessageEnum.eNormal, gAutoLog)

            ' Action!
            Select Case Data(3)
                Case "Cumul"
                    ' Init recordset #2
                    InitRecordsetF1(Data(2), Data(1))
                    LogMessage(" • executing function...", LogMessageEnum.eNormal, gAutoLog)

                    ' The running total restarts whenever the Data(5) value differs from the
                    ' previous row's value. Groups are therefore runs of consecutive rows, and the
                    ' source must already be ordered by that column.
                    strAllData = ""
                    cptRec = 0
                    Do While Not gDatabase(Data(1)).isEOF
                        ' Worked example with increment 1 and keys A, A, B, A: the totals are 1,
                        ' 2, 1, 1. The last A starts a new run because it does not follow another
                        ' A.
                        If (gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(Data(5)).ToString & "") <> strAllData Then
                            ' A numeric Data(4) is added as a constant. Otherwise it names a
                            ' column, and that row's value in the column is added.
                            If IsNumeric(Data(4)) Then
                                cptRec = Convert.ToInt32(Data(4))
                            Else
                                cptRec = Convert.ToInt32(gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(Data(4)))
                            End If
                        Else
                            If IsNumeric(Data(4)) Then
                                cptRec += Convert.ToInt32(Data(4))
                            Else
                                cptRec += Convert.ToInt32(gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(Data(4)))
                            End If
                        End If
                        myRow = gDatabase(Data(2)).rsTable1.NewRow

                        ' Every source column is copied by name, so the target table must contain
                        ' each of the source's columns in addition to Data(6).
                        For Each myCol In gDatabase(Data(1)).rsTable1.Columns
                            myRow(myCol.ColumnName) = gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(myCol.ColumnName)
                        Next

                        myRow(Data(6)) = cptRec
                        gDatabase(Data(2)).rsTable1.Rows.Add(myRow)

                        ' Remembered after the row is written, so the next iteration compares its
                        ' key with this row's key.
                        strAllData = gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(Data(5)).ToString & ""

                        gDatabase(Data(1)).MoveNext
                    Loop

                    ' The count comes from the source because exactly one target row is added per
                    ' source row. MoveFirst then leaves the new recordset ready to read from the
                    ' start.
                    gDatabase(Data(2)).intNumrec = gDatabase(Data(1)).intNumrec
                    gDatabase(Data(2)).MoveFirst

                    ' Gestion du journal
                    LogMessage(" • " & gDatabase(Data(2)).intNumrec.ToString & " records exported to [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)

                Case "GetPIDs"
                    ' Init recordset #2
                    InitRecordsetF2(Data(2))
                    LogMessage(" • executing function...", LogMessageEnum.eNormal, gAutoLog)

                    ' Pbi receives the NtQueryInformationProcess result. Its
                    ' InheritedFromUniqueProcessId field carries the parent process ID.
                    Dim Pbi As Process_Basic_Information
                    Dim pbsize As UInteger
                    Dim processes() As Process
                    Dim IProc As Process
                    Dim IParent As Int16
                    Dim cpt As Int16

                    Pbi = Nothing
                    processes = Process.GetProcesses()
                    ' cpt is the 1-based row number given to the next row. IParent holds the row
                    ' number of the matched process whose children are being collected.
                    cpt = 1
                    IParent = 1

                    For Each IProc In processes
                        If Regex.IsMatch(IProc.ProcessName, Data(4)) Then
                            ' On rentre en position 2
                            myRow = gDatabase(Data(2)).rsTable1.NewRow
                            ' Insertion de la ligne PARENT
                            IParent = cpt
                            myRow("ProcessIndex") = cpt
                            ' -1 marks a top-level row for a process that matched the pattern.
                            ' Child rows carry their parent's ProcessIndex here instead.
                            myRow("ParentIndex") = -1
                            myRow("ProcessID") = IProc.Id
                            myRow("ProcessName") = IProc.ProcessName
                            ' Reading Modules or a handle of another process can throw for
                            ' processes the caller cannot access. Resuming lets the row still be
                            ' added, with those columns left unset.
                            On Error Resume Next
                            myRow("ProcessFullPath") = IProc.Modules(0).FileName
                            ' Get ParentProcessID
                            Pbi = Nothing
                            ' A zero status means the query succeeded and Pbi was filled.
                            If NtQueryInformationProcess(IProc.Handle, PROCESSBASICINFORMATION, Pbi, Marshal.SizeOf(Pbi), pbsize) = 0 Then
                                ' Alors pbi est renseigné
                                Dim OParent = Process.GetProcessById(CInt(Pbi.InheritedFromUniqueProcessId.ToString))
                                myRow("ParentProcessID") = OParent.Id
                                myRow("ParentProcessName") = OParent.ProcessName
                                myRow("ParentProcessFullPath") = OParent.Modules(0).FileName
                            End If
                            ' Normal error trapping is restored before the row is added, so a
                            ' failure to add is logged and ends the Sub.
                            On Error GoTo ERROR_Handler
                            gDatabase(Data(2)).rsTable1.Rows.Add(myRow)

                            cpt += 1

                            ' On regarde si d'autres process sont filles
                            On Error Resume Next

                            ' Every running process is scanned again, and each one whose parent ID
                            ' equals the matched process is added as its child. Example: a match
                            ' with two children yields rows 1, 2 and 3, where rows 2 and 3 have
                            ' ParentIndex 1, and the next match gets row 4.
                            For Each IChild As Process In Process.GetProcesses()
                                Pbi = Nothing
                                If NtQueryInformationProcess(IChild.Handle, PROCESSBASICINFORMATION, Pbi, Marshal.SizeOf(Pbi), pbsize) = 0 Then
                                    ' Alors pbi est renseigné
                                    Dim OParent = Process.GetProcessById(CInt(Pbi.InheritedFromUniqueProcessId.ToString))
                                    ' Only direct children are collected, not grandchildren.
                                    If OParent.Id = IProc.Id Then
                                        myRow = gDatabase(Data(2)).rsTable1.NewRow
                                        myRow("ParentIndex") = IParent ' N° de ligne de recordset du parent
                                        myRow("ProcessIndex") = cpt
                                        myRow("ProcessID") = IChild.Id
                                        myRow("ProcessName") = IChild.ProcessName
                                        myRow("ProcessFullPath") = IChild.Modules(0).FileName
                                        myRow("ParentProcessID") = IProc.Id
                                        myRow("ParentProcessName") = IProc.ProcessName
                                        myRow("ParentProcessFullPath") = IProc.Modules(0).FileName
                                        gDatabase(Data(2)).rsTable1.Rows.Add(myRow)
                                        cpt += 1
                                    End If
                                End If
                            Next

                            ' The inner scan ran under Resume Next, so a child whose details
                            ' cannot be read is skipped or partly filled, and the outer loop
                            ' continues.
                            On Error GoTo ERROR_Handler
                        End If
                    Next

                    ' cpt was incremented after every added row, so cpt - 1 is the number of rows
                    ' written.
                    gDatabase(Data(2)).intNumrec = cpt - 1
                    gDatabase(Data(2)).MoveFirst

                    ' Gestion du journal
                    LogMessage(" • " & (cpt - 1).ToString & " records exported to [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
            End Select

            Exit Sub

            ' Any trapped error in either branch is logged with its description. The target
            ' recordset may be left partly filled.
            ERROR_Handler:
            LogMessage(">>> ERROR in rsFunction: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' Moves the cursor of a validated, loaded recordset back to its first record.
        ''' </summary>
        Friend Sub rsMoveFirst(ByVal strHandle As String)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in rsMoveFirst: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Check if recordset is loaded
            If Not CheckRecordSet(strHandle) Then Exit Sub

            ' Opération !
            gDatabase(strHandle).MoveFirst()

            ' Gestion du journal
            LogMessage(" • RecordSet [" & strHandle & "] moved to first record", LogMessageEnum.eNormal, gAutoLog)

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in rsMoveFirst: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' bSilent suppresses only the progress message, not the error messages.
        ''' </summary>
        Friend Sub rsMoveNext(ByVal strHandle As String, Optional bSilent As Boolean = False)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in rsMoveNext: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Check if recordset is loaded
            If Not CheckRecordSet(strHandle) Then Exit Sub

            ' Opération !
            If (gDatabase(strHandle).intCurrentRecord + 1) <= gDatabase(strHandle).intNumrec Then
                gDatabase(strHandle).MoveNext()

                If Not bSilent Then
                    ' Gestion du journal
                    If gDatabase(strHandle).intCurrentRecord < gDatabase(strHandle).intNumrec Then
                        LogMessage("Recordset [" & strHandle & "] moved to next record [" & (gDatabase(strHandle).intCurrentRecord + 1).ToString & "/" & gDatabase(strHandle).intNumrec & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            End If

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in rsMoveNext: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' strPosition is 1-based and converted to the zero-based index MoveTo expects. Example:
        ''' "3" moves to index 2.
        ''' </summary>
        Friend Sub rsMoveTo(ByVal strHandle As String, ByVal strPosition As String)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in rsMoveTo: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Check if recordset is loaded
            If Not CheckRecordSet(strHandle) Then Exit Sub

            ' Opération !
            If CInt(strPosition) - 1 < gDatabase(strHandle).intNumrec Then
                gDatabase(strHandle).MoveTo(CInt(strPosition) - 1)

                ' Gestion du journal
                LogMessage(" • RecordSet [" & strHandle & "] moved to position: " & strPosition, LogMessageEnum.eNormal, gAutoLog)

                Exit Sub
            End If

            ' Reached only when the position is beyond the last record. This is logged as a
            ' warning rather than an error.
            LogMessage(">>> WARNING: Tried to move recordset position past last position!", LogMessageEnum.eWarning, gAutoLog)

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in rsMoveTo: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' Only the handle is checked, since transactions act on the connection rather than on a
        ''' loaded recordset.
        ''' </summary>
        Friend Sub BeginTransaction(ByVal strHandle As String)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in BeginTransaction: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Opération !
            LogMessage("-- Begin transaction [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
            gDatabase(strHandle).dbCON.BeginTransaction()

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in BeginTransaction: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' Same flow as BeginTransaction: the handle is validated, the step is logged, and the call
        ''' goes to the connection.
        ''' </summary>
        Friend Sub CommitTransaction(ByVal strHandle As String)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in CommitTransaction: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Opération !
            LogMessage("-- Commit transaction [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
            gDatabase(strHandle).dbCON.CommitTransaction()

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in CommitTransaction: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

        ''' <summary>
        ''' Same flow as BeginTransaction, ending with a rollback on the handle's connection.
        ''' </summary>
        Friend Sub RollbackTransaction(ByVal strHandle As String)
            On Error GoTo ERROR_Handler

            ' Test if handle is used
            If Not HandleUsed(strHandle) Then
                LogMessage(">>> ERROR in RollbackTransaction: Unknown handle [" & strHandle & "]", LogMessageEnum.eError, True)
                Exit Sub
            End If

            ' Opération !
            LogMessage("-- Rollback transaction [" & strHandle & "]", LogMessageEnum.eNormal, gAutoLog)
            gDatabase(strHandle).dbCON.RollbackTransaction()

            Exit Sub

            ERROR_Handler:
            LogMessage(">>> ERROR in RollbackTransaction: " & Err.Description, LogMessageEnum.eError, True)
        End Sub

    #End Region

End Module
