' Drives Excel through COM automation to open one workbook, read cells, split sheets into separate
' files, and export to PDF, CSV or MS-DOS text. OpenDocument must succeed first: it starts the
' executable whose path is stored in the registry, creates an Excel Application object and opens
' the workbook read-only. The fields myApp, myDoc and mySheet carry that session to the other
' methods. ExtractCellData, Export2CSV and Export2DOS work on mySheet, which OpenDocument sets
' only when bSelectSheet is True. FinalizeDocument ends the session by closing the workbook,
' releasing the COM objects and killing the started process if it is still running.
Option Explicit On 

Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Threading

Public Class clsExcel
    Private myApp As Object 'Excel.Application
    Private myDoc As Object
    Private mySheet As Object 'Excel.Worksheet
    Private objMissing As Object
    ''' <summary>
    ''' Hold the process started in OpenApp; FinalizeDocument uses ProcesID to find and kill a
    ''' leftover instance, then resets it to 0.
    ''' </summary>
    Private lProcess As System.Diagnostics.Process
    Private ProcesID As Integer

    ''' <summary>
    ''' Returns True once an Excel Application object exists with alerts switched off. Returns
    ''' False, after logging, when the registry value is not an existing file or when any step
    ''' throws. A missing value yields the default "", File.Exists returns False for it, and so it
    ''' falls to Case Else.
    ''' </summary>
    Private Function OpenApp() As Boolean
        Dim sAppPath As String

        Try

            'path info from registry
            sAppPath = My.Computer.Registry.GetValue(APPINFOKEY & gInfo.Company & "\" & gInfo.Product, ACCESSPATH, "").ToString

            'now start the application
            Select Case True
                Case IO.File.Exists(sAppPath)
                    Select Case True
                        ' Select Case True runs the first Case whose expression is True, so the
                        ' executable is started only when one of these flags holds.
                        Case FILE_ALWAYS_OVERWRITE, FILE_OVERWRITE_OK
                            lProcess = Process.Start(sAppPath, APPARGS)
                            ProcesID = lProcess.Id
                        Case Else
                    End Select

                    'Wait for the window to be displayed, in seconds, more than enough time
                    While Process.GetProcessById(ProcesID) Is Nothing
                        ' Each poll pumps UI messages and pauses 250 ms; a fixed 1000 ms pause
                        ' follows before the COM object is created.
                        Application.DoEvents()
                        Thread.Sleep(250)
                    End While

                    Thread.Sleep(1000)

                    myApp = New Microsoft.Office.Interop.Excel.Application()

                    ' Alerts and link-update prompts are turned off so that Open, Delete, SaveAs
                    ' and Close never stop on a dialog during unattended runs.
                    myApp.DisplayAlerts = False 'supress pop ups and error windows
                    myApp.AskToUpdateLinks = False

                    Return True
                Case Else
                    LogMessage(sMissingApp & sAppPath)
                    Return False
            End Select

        Catch ex As Exception
            LogMessage(sErrOpenApp & ex.Message, LogMessageEnum.eError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns True when the workbook is open and, if bSelectSheet is True, the sheet is chosen. On
    ''' the first open failure the session is torn down and rebuilt once before giving up. An
    ''' unexpected error also calls FinalizeDocument, so callers get no half-open session back.
    ''' </summary>
    Public Function OpenDocument(ByVal sDocName As String, ByVal sSheetName As String, ByVal bSelectSheet As Boolean) As Boolean
        Try


            'get application
            If OpenApp() = False Then
                Return False
            End If


            'open document
            Try
                ' The arguments are the file name, UpdateLinks False and ReadOnly True, so the
                ' source file is never written back.
                myDoc = myApp.Workbooks.Open(sDocName, False, True)

            Catch
                'try some more
                FinalizeDocument()
                ' FinalizeDocument has released and, if needed, killed the previous instance, so
                ' the retry runs against a fresh Excel.
                If OpenApp() = False Then
                    Return False
                End If

                'open document
                Try
                    myDoc = myApp.Workbooks.Open(sDocName, False, True)
                Catch ex As Exception
                    LogMessage(sErrOpenDoc & sSheetName & "], " & sDocName, LogMessageEnum.eError)
                    Return False
                End Try
            End Try


            'loop through sheets
            If bSelectSheet = True Then
                If sSheetName <> "" Then
                    ' The Sheets collection is 1-based. The first sheet whose name matches is
                    ' selected and becomes mySheet.
                    For i As Integer = 1 To myDoc.Sheets.Count
                        If myDoc.Sheets.Item(i).Name = sSheetName Then
                            myDoc.Sheets.Item(i).Select()
                            mySheet = myDoc.ActiveSheet
                            Return True
                        End If
                    Next
                    'for some reason sheet is not found...
                    LogMessage(sSheetMissing & sSheetName & ", [" & sDocName & "]", LogMessageEnum.eError)
                    Return False
                    'sheet name is empty
                Else
                    'no requested page, use first sheet
                    mySheet = myDoc.Sheets(1)
                    Return True
                End If
            Else
                ' Here mySheet keeps its previous value, or Nothing after FinalizeDocument, so the
                ' sheet-based exports would fail.
                Return True
            End If


        Catch ex As Exception
            LogMessage(sErrOpenDoc & ex.Message, LogMessageEnum.eError)
            FinalizeDocument()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Range.Text returns the cell as displayed, with formatting applied, not the raw value. An
    ''' invalid address or an unset mySheet is logged as a warning and yields "".
    ''' </summary>
    Public Function ExtractCellData(ByVal strCellInfo As String) As String
        Try
            Return mySheet.Range(strCellInfo).text.ToString
        Catch ex As Exception
            LogMessage(sErrGetCell & strCellInfo, LogMessageEnum.eWarning, True, False)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Copies one sheet into a new workbook. A placeholder sheet is added, the source sheet is
    ''' copied before it, the placeholder is deleted, and the default sheets are removed. Example
    ''' with one default sheet: [placeholder, Sheet1] becomes [copy, placeholder, Sheet1], then
    ''' [copy, Sheet1], then [copy]. The loop handles any number of default sheets.
    ''' </summary>
    Public Sub ExtractSheet(ByVal strSheetname As String, ByVal strOutputdirectory As String, ByVal strFormat As String)
        Dim xlsApp As Object
        Dim iColumnHeader As Integer
        Dim formatX As Excel.XlFileFormat
        Dim ws As Excel.Worksheet

        Try
            ' Only sExcelB selects the xlExcel5 format; any other value saves as
            ' xlOpenXMLWorkbook. strFormat is still used unchanged as the file extension.
            If strFormat = sExcelB Then
                formatX = Excel.XlFileFormat.xlExcel5
            Else
                formatX = Excel.XlFileFormat.xlOpenXMLWorkbook
            End If

            xlsApp = myApp.Workbooks.Add()
            ws = xlsApp.Sheets.Add()
            ws.Name = sExportSheet

            myDoc.sheets(strSheetname).copy(xlsApp.sheets(sExportSheet))
            xlsApp.Sheets(sExportSheet).Delete()

            'delete all but the first sheet
            For iColumnHeader = xlsApp.Sheets.Count To 2 Step -1
                ' Deleting from the highest index down keeps the remaining indices valid while the
                ' count shrinks.
                xlsApp.Sheets(iColumnHeader).Delete()
            Next iColumnHeader
            ' Renaming after the deletions sets the exact source name, even if the copy received a
            ' suffix because its name clashed with a default sheet.
            xlsApp.Sheets(1).Name = strSheetname

            xlsApp.SaveAs(strOutputdirectory & "\" & strSheetname & "." & strFormat, formatX)

            xlsApp.Close()


        Catch ex As Exception
            LogMessage(sErrExtractSheet & ex.Message, LogMessageEnum.eError, True, False)
            Try
                ' Closes the new workbook without saving; any error from Close is swallowed so
                ' that the original error is the one logged.
                If Not (xlsApp Is Nothing) Then xlsApp.Close(False)
            Catch
            End Try
        Finally
            xlsApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as ExtractSheet for every sheet of myDoc, writing one file per sheet named
    ''' after that sheet. An exception on any sheet ends the loop; files already saved remain.
    ''' </summary>
    Public Sub SplitSheets(ByVal strOutputdirectory As String, ByVal strFormat As String)
        Dim xlsApp As Object
        Dim SheetCount As Integer
        Dim formatX As Excel.XlFileFormat
        Dim ws As Excel.Worksheet

        Try
            If strFormat = sExcelB Then
                formatX = Excel.XlFileFormat.xlExcel5
            Else
                formatX = Excel.XlFileFormat.xlOpenXMLWorkbook
            End If

            '-------------------------------------------------
            'loop through sheets and process ONE sheet at a time
            For Each SheetName As Object In myDoc.Sheets
                LogMessage("   Splitting sheet [" & SheetName.Name & "] to: [" & strOutputdirectory & "\" & SheetName.Name & "." & strFormat & "]", LogMessageEnum.eNormal, gAutoLog, False)
                ' Each sheet gets its own new workbook, which is closed after SaveAs before the
                ' next sheet starts.
                xlsApp = myApp.Workbooks.Add()
                ws = xlsApp.Sheets.Add()
                ws.Name = sExportSheet

                myDoc.Sheets(SheetName.Name).copy(xlsApp.sheets(sExportSheet))
                xlsApp.Sheets(sExportSheet).Delete()

                'delete all but the first sheet
                For SheetCount = xlsApp.Sheets.Count To 2 Step -1
                    xlsApp.Sheets(SheetCount).Delete()
                Next SheetCount
                xlsApp.Sheets(1).Name = SheetName.Name

                xlsApp.SaveAs(strOutputdirectory & "\" & SheetName.Name & "." & strFormat, formatX)

                xlsApp.Close()

            Next SheetName
            '--------------------------------------------------

            LogMessage("   " & myDoc.Sheets.Count.ToString & " sheets processed.", LogMessageEnum.eNormal, gAutoLog, False)

        Catch ex As Exception
            LogMessage(sErrExtractSheets & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            xlsApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Teardown in a fixed order: restore alerts, close the workbook without saving, release the
    ''' COM references, Quit, then kill the process if it survives. It can be called when nothing is
    ''' open: each step checks for Nothing, and a ProcesID of 0 skips the kill.
    ''' </summary>
    Public Sub FinalizeDocument()
        'finalize, close and release everything
        Try
            mySheet = Nothing
            If Not (myApp Is Nothing) Then
                myApp.DisplayAlerts = True
            End If
            If Not (myDoc Is Nothing) Then
                myDoc.Close(False, objMissing, objMissing)
            End If

        Catch ex As Exception
            ' Second attempt to close the workbook if anything before it threw; a further failure
            ' is ignored because the Finally block still releases it.
            Try
                If Not (myDoc Is Nothing) Then
                    myDoc.Close(False, objMissing, objMissing)
                End If
            Catch ex2 As Exception
            End Try

        Finally
            'finally release objects
            'OK or ERROR makes no difference

            If Not (myDoc Is Nothing) Then
                Marshal.ReleaseComObject(myDoc)
                myDoc = Nothing
            End If


            If Not (myApp Is Nothing) Then
                myApp.Quit()

                ' Process.Close only frees the handle held here; it does not end Excel.
                If Not (lProcess Is Nothing) Then lProcess.Close() 'see if buggy office closes

                Marshal.FinalReleaseComObject(myApp)
                myApp = Nothing

                ' Forcing a collection and waiting for finalizers releases any COM wrappers still
                ' alive, which Excel may need before it can exit.
                System.GC.Collect()
                System.GC.WaitForPendingFinalizers()

                lProcess = Nothing
            End If

            Try
                If ProcesID <> 0 Then
                    ' GetProcessById throws when no process has this id; the empty Catch absorbs
                    ' that, since the process having already exited is the hoped-for case.
                    lProcess = Process.GetProcessById(ProcesID)

                    If Not (lProcess Is Nothing) Then
                        lProcess.WaitForExit(1000)
                        If Not (lProcess.HasExited) Then
                            'app still runs
                            lProcess.Kill()
                            Thread.Sleep(50)
                            LogMessage("frmMain::FinalizeDocument:  Excel-Process with ID:" & ProcesID.ToString & " successfully killed.", LogMessageEnum.eNormal, gAutoLog, False)
                            Try
                                lProcess.Close()
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Reset on every path so that a later call never targets a process id the system may
            ' have reused.
            ProcesID = 0

        End Try
    End Sub

    ''' <summary>
    ''' Data is a positional array: 2 is the output path, 5 and 6 are Booleans as text, 7 is the
    ''' quality, 8 and 9 are the page range, 10 is the orientation, 11 the paper size, 12 the
    ''' scaling mode, and 13 to 15 the page counts or zoom. A shorter array throws and yields False.
    ''' </summary>
    Public Function Export2PDF(ByVal Data() As String) As Boolean
        Try

            'CONSTANTS
            Dim param_OptimizeFor = Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityStandard
            If Data(7) = "minimum size (publishing online)" Then
                param_OptimizeFor = Microsoft.Office.Interop.Excel.XlFixedFormatQuality.xlQualityMinimum
            End If

            Dim param_IncludeDocProperties As Boolean
            Dim param_IgnorePrintAreas As Boolean

            param_IgnorePrintAreas = False
            ' Implicit String-to-Boolean conversion accepts "True"/"False" or numeric text;
            ' anything else throws and is caught below.
            param_IncludeDocProperties = Data(5)   'Export to pdf doc Properties
            param_IgnorePrintAreas = Data(6)             'dont take printareas into account

            Dim param_From As Object = System.Type.Missing
            ' Type.Missing lets Excel use its default, the first or last page, when no bound is
            ' given.
            If Data(8) <> "" Then param_From = Data(8)
            Dim param_To As Object = System.Type.Missing
            If (Data(9) <> "") Then param_To = Data(9)

            ' Page setup is applied to every sheet before the whole workbook is exported. A paper
            ' size such as "A4" is prefixed to "xlPaperA4", while "xlPaperA4" or numeric text is
            ' parsed as is. An unknown name throws and the export returns False.
            For Each xlSheet As Object In myDoc.Sheets

                ' Only "horizontal" changes orientation; "vertikal" leaves each sheet's own
                ' setting.
                Select Case Data(10)
                    Case "horizontal"
                        xlSheet.PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

                    Case "vertikal"
                        'allways coded in ft3 file
                End Select

                'A0, A1 etc or "unbekannt"
                If (Data(11) <> "" And Data(11) <> "unbekannt") Then xlSheet.PageSetup.PaperSize = DirectCast([Enum].Parse(GetType(Microsoft.Office.Interop.Excel.XlPaperSize), If(Char.IsLetter(Data(11)(0)) AndAlso Not Data(11).StartsWith("xlPaper"), "xlPaper" & Data(11), Data(11))), Microsoft.Office.Interop.Excel.XlPaperSize)

                ' original pagebreaks set in Daten-Layout-Datei (.ft3)
                '[Seitenansicht]-[Seitenumbruch] is of importance!
                Select Case Data(12)
                    ' Setting Zoom to False switches the sheet to fit-to-pages mode; "beliebig"
                    ' leaves scaling as it is, and FitToPagesTall is not touched in this mode.
                    Case "bestmöglich (Fitting)"
                        'starten und Seitenzahl festlegen
                        If Data(13) <> "beliebig" Then
                            'fix pagecount
                            xlSheet.PageSetup.Zoom = False
                            xlSheet.PageSetup.FitToPagesWide = CInt(Data(13))
                        End If

                    Case "fixe Seitenzahl"
                        'Wide and Tall as given
                        xlSheet.PageSetup.Zoom = False
                        xlSheet.PageSetup.FitToPagesWide = CInt(Data(14))
                        xlSheet.PageSetup.FitToPagesTall = CInt(Data(15))

                        ' -> pagewide and paggetall > 1 can be ignored

                    Case "Zoom"
                        ' Zoom mode takes Data(14) as a percentage, which Excel accepts only from
                        ' 10 to 400.
                        xlSheet.PageSetup.FitToPagesWide = False
                        'Wide and Tall same
                        xlSheet.PageSetup.Zoom = CInt(Data(14))

                End Select

            Next xlSheet

            'take specified export area instead of print areas
            If (Data(11) <> "" And Data(11) <> "unbekannt") Then LogMessage("   Using specified ExportArea instead of print ranges: " & Data(11), LogMessageEnum.eNormal, gAutoLog)

            ' These blocks only log the settings already applied in the loop.
            Select Case Data(10)
                Case "horizontal" : LogMessage("   Landscape", LogMessageEnum.eNormal, gAutoLog)
                Case "vertikal" : LogMessage("   Portrait", LogMessageEnum.eNormal, gAutoLog)
            End Select

            Select Case Data(12)
                Case "bestmöglich (Fitting)"
                    If Data(13) <> "beliebig" Then
                        LogMessage("   Minimum pages: " & Data(13), LogMessageEnum.eNormal, gAutoLog)
                    End If
                Case "fixe Seitenzahl"
                    LogMessage("   page format: " & Data(14) & " x " & Data(15) & " pages.", LogMessageEnum.eNormal, gAutoLog)
            End Select

            ' ExportAsFixedFormat writes all sheets to Data(2); the final False keeps the PDF from
            ' being opened after publishing.
            LogMessage("   Exporting pdf to: [" & Data(2) & "]...", LogMessageEnum.eNormal, gAutoLog)

            'Save document into PDF Format
            myDoc.ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, Data(2), param_OptimizeFor, param_IncludeDocProperties, param_IgnorePrintAreas, param_From, param_To, False)
            Return True

        Catch ex As Exception
            ' Errors with an empty message are not logged, but the result is still False.
            If ex.Message.Trim <> "" Then LogMessage(sErrPDFExport & ex.Message, LogMessageEnum.eError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Worksheet.SaveAs with xlCSV writes only mySheet, so OpenDocument must have been called with
    ''' bSelectSheet True. With alerts off, an existing target causes no prompt.
    ''' </summary>
    Public Function Export2CSV(ByVal strOutputfile As String) As Boolean
        'if target should be deleted, it is done in main
        Try
            'saveas text--------------------
            mySheet.SaveAs(strOutputfile, Microsoft.Office.Interop.Excel.XlFileFormat.xlCSV)
            Return True


        Catch ex As Exception
            LogMessage(sErrCSVExport & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same as Export2CSV but in the MS-DOS text format.
    ''' </summary>
    Public Function Export2DOS(ByVal strOutputfile As String) As Boolean
        'if target should be deleted, it is done in main
        Try
            mySheet.SaveAs(strOutputfile, Microsoft.Office.Interop.Excel.XlFileFormat.xlTextMSDOS)
            Return True
        Catch ex As Exception
            LogMessage(sErrDOSExport & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

End Class
