' Drives Excel through COM automation for reading and writing worksheet cells. OpenApp starts the
' Excel executable whose path is read from the registry, remembers its process id, then creates an
' Application object with events, display and alerts switched off. CreateDocument, OpenDocument
' and RetrieveAllSheets each call OpenApp and then set the shared myDoc and mySheet fields, which
' ClearCells, UpdateCell, SaveDocument and RunMacro rely on, so one of those must run first.
' FinalizeDocument saves, closes and releases everything and kills the started process if it
' lingers.
Imports Microsoft.Office.Interop.Excel
Public Class clsExcel
    Dim myApp As Microsoft.Office.Interop.Excel.Application 'Holds the open application passed in
    Dim myDoc As Object 'holds the open Workbook
    Dim mySheet As Object 'holds the active worksheet
    Dim objMissing As Object
    Dim lProcess As Process
    Dim ProcesID As Integer

    Private Function OpenApp() As Boolean

        Dim lDefaultExcelPath As String
        Try
            'Here's how to detect the install path ...
            Dim lInstallLocation As Object
            ' Reads the AppPath value under HKLM\Software\ followed by gInfo.Company; if the key
            ' or value is absent, the resulting path names no existing file and the check below
            ' returns False.
            lInstallLocation = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company, "AppPath", "")
            lDefaultExcelPath = CType(lInstallLocation, String)

            If Not System.IO.File.Exists(lDefaultExcelPath) Then
                LogMessage("Excel cannot be opened. Please retry.", LogMessageEnum.eError, True)
                Return False
            End If

            ' The process id is kept so FinalizeDocument can find and kill this process later.
            lProcess = Process.Start(lDefaultExcelPath, " /automation")
            ProcesID = lProcess.Id
            ' Pumps UI messages in 250 ms steps while waiting, so a calling form stays responsive.
            Do While Process.GetProcessById(ProcesID) Is Nothing
                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(250)
            Loop

            Threading.Thread.Sleep(1000)
            myApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            With myApp
                ' With alerts off, SaveAs, Save and Close do not stop on prompts.
                .EnableEvents = False
                .Visible = False
                .DisplayAlerts = False
            End With

            Return True

        Catch ex As Exception
            LogMessage("Excel cannot be started: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    Public Function CreateDocument(ByVal sDocName As String, ByVal sSheetName As String) As Boolean
        Try

            If OpenApp() = False Then
                Return False
            End If
            ' The new workbook's active sheet is renamed and the file saved at once under sDocName
            ' in the xlWorkbookNormal format.
            myDoc = myApp.Workbooks.Add()
            mySheet = myDoc.ActiveSheet
            mySheet.Name = sSheetName
            myDoc.SaveAs(sDocName, XlFileFormat.xlWorkbookNormal)

            CreateDocument = True
        Catch exp As Exception
            LogMessage("creating excel doc failed: " & exp.Message, LogMessageEnum.eError, True)
            CreateDocument = False
        End Try
    End Function

    Public Function OpenDocument(ByVal sDocName As String, ByVal sSheetName As String, ByVal bCreateSheet As Boolean, ByVal bReadOnly As Boolean) As Boolean
        'Either opens/creates a application, workbook, sheet 
        'so that calling routines can work with the mySheet object ONLY to read/write
        'data.
        Try
            If Not OpenApp() Then
                ' Assigning Nothing to a Boolean result yields False.
                OpenDocument = Nothing
                Exit Function
            End If
            'If we are creating we open readonly = false
            If bCreateSheet = True Then bReadOnly = False
            ' Opens without updating links; when a sheet may be added, read-only was forced off
            ' just above.
            myDoc = myApp.Workbooks.Open(sDocName, False, bReadOnly)
            ' The loop variable is the mySheet field itself, so on a match it is left pointing at
            ' that sheet for later cell calls.
            For Each mySheet In myDoc.Sheets
                If mySheet.Name = sSheetName Then
                    OpenDocument = True
                    Exit Function
                End If
            Next
            ' A missing sheet is either added and named, e.g. sheet "Data" absent with
            ' bCreateSheet True gives True, or, with bCreateSheet False, logged as an error and
            ' False returned.
            If bCreateSheet = True Then
                mySheet = myDoc.Worksheets.Add
                mySheet.Name = sSheetName
                LogMessage("Sheet " & sSheetName & " created in doc " & sDocName & " with an empty sheet", LogMessageEnum.eNormal, gAutoLog)
                OpenDocument = True
                Exit Function
            Else
                LogMessage("Sheet " & sSheetName & " NOT FOUND in doc " & sDocName & " with an existing sheet", LogMessageEnum.eError, True)
                OpenDocument = False
                Exit Function
            End If
        Catch exp As Exception
            LogMessage("Open excel doc failed: " & exp.Message, LogMessageEnum.eError, True)
            OpenDocument = False
        End Try
    End Function

    Public Function RunMacro(ByVal strMacro As String) As Boolean
        Try
            ' Needs myApp from an earlier open call; otherwise the call throws and False is
            ' returned.
            myApp.Run(strMacro)

            Return True
        Catch ex As Exception
            LogMessage("Error Running Macro: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    Public Sub FinalizeDocument()
        ' When gAUTOMATION is False nothing is saved, closed or released.
        If gAUTOMATION = True Then
            Try
                mySheet = Nothing
                myApp.Visible = True

                ' If saving fails, for example on a read-only workbook, it still closes without
                ' saving.
                Try
                    myDoc.Save()
                    myDoc.Close(False, objMissing, objMissing)
                Catch excp As Exception
                    myDoc.Close(False, objMissing, objMissing)
                End Try

            Finally
                ' Runs even when closing throws, so COM references are always released.
                If Not myDoc Is Nothing Then
                    Runtime.InteropServices.Marshal.ReleaseComObject(myDoc)
                    myDoc = Nothing
                End If

                If Not myApp Is Nothing Then
                    myApp.Quit()
                    lProcess.Close()
                    Runtime.InteropServices.Marshal.FinalReleaseComObject(myApp)
                    myApp = Nothing
                    ' Collecting and waiting for finalizers lets the remaining runtime-callable
                    ' wrappers release their Excel references.
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    lProcess = Nothing
                End If
                Try
                    ' Looks up the process started in OpenApp by its saved id, waits up to one
                    ' second for it to exit and kills it if still running; any exception here,
                    ' such as the process already gone, is ignored.
                    lProcess = Process.GetProcessById(ProcesID)
                    If Not lProcess Is Nothing Then
                        lProcess.WaitForExit(1000)

                        If lProcess.HasExited = False Then
                            lProcess.Kill()
                            System.Threading.Thread.Sleep(50)
                            LogMessage("PUENTES.xls process killed", LogMessageEnum.eNormal, gAutoLog)
                            lProcess.Close()
                        End If
                    End If
                Catch exc As Exception

                End Try
            End Try
        End If

    End Sub

    Public Function ClearCells(ByVal strStart As String, ByVal strEnd As String) As Boolean

        Try
            '--Clear all cells
            mySheet.Range(strStart & ":" & strEnd).ClearContents()
            Return True
        Catch exp As Exception
            LogMessage("Clear Cells Fail: " & exp.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    Public Function UpdateCell(ByVal lRow As Integer, ByVal lCell As Integer, ByVal lData As String) As Boolean
        'Subroutine to update a cell
        Try
            ' Row and column are 1-based indexes into the sheet opened or created earlier.
            mySheet.Cells(lRow, lCell) = lData
            Return True
        Catch exp As Exception
            LogMessage("UpdateCell failed: " & exp.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    Public Function SaveDocument() As Boolean

        'save work book as
        '-----------------

        Try
            myDoc.Save()
            SaveDocument = True
        Catch exc As Exception
            LogMessage("SaveDocument Failed: " & exc.Message, LogMessageEnum.eError, True)
            SaveDocument = False
        End Try
    End Function

    Public Function RetrieveAllSheets(ByVal strWorkbook As String, ByVal bReadOnly As Boolean) As Collection
        Try
            ' Names are added in the workbook's sheet order.
            RetrieveAllSheets = New Collection
            If Not OpenApp() Then
                RetrieveAllSheets = Nothing
                Exit Function
            End If
            myDoc = myApp.Workbooks.Open(strWorkbook, False, bReadOnly)

            For Each mySheet In myDoc.Sheets
                RetrieveAllSheets.Add(mySheet.Name)
            Next
            RetrieveAllSheets = RetrieveAllSheets

        Catch exp As Exception
            LogMessage("RetrieveAllSheets: Cannot open workbook: " & exp.Message, LogMessageEnum.eError, True)
            RetrieveAllSheets = Nothing
            Exit Function
        Finally
            ' The workbook is finalized even on success, so only the names survive and later cell
            ' calls need a fresh open.
            FinalizeDocument()
        End Try

    End Function

End Class
