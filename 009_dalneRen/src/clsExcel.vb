' Drives Excel through COM automation to open a workbook, pick a worksheet and save it as a text
' file. OpenDocument starts the executable, attaches a hidden application and selects the sheet.
' Export2CSV or Export2DOS then saves that sheet, and FinalizeDocument closes the workbook unsaved
' and quits Excel. Each public method logs its error and returns False rather than throwing.
Imports Microsoft.Office.Interop.Excel
Imports System.Reflection

Public Class clsExcel
    ''' <summary>
    ''' Typed as Object, so calls on it are late-bound and resolved at run time.
    ''' </summary>
    Private myApp As Object
    Private myDoc As Object
    Private mySheet As Object
    ''' <summary>
    ''' Passed in place of omitted optional COM arguments.
    ''' </summary>
    Private objMissing As Object = Missing.Value
    Private lProcess As Process
    Private lExecutable As String

    Public WriteOnly Property Executable() As String
        Set(ByVal value As String)
            lExecutable = value
        End Set
    End Property

    Private Function OpenApp() As Boolean
        On Error GoTo ErrorHandler

        ' Starts Excel from the given path with automation switches. The loop then waits for the
        ' process, pumping window messages every 250 ms, and a further one-second pause follows.
        lProcess = Process.Start(lExecutable, "/Automation -Embedding")

        While Process.GetProcessById(lProcess.Id) Is Nothing
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(250)
        End While

        System.Threading.Thread.Sleep(1000)

        myApp = New ApplicationClass
        myApp.Visible = False
        myApp.DisplayAlerts = False

        ' Returning here keeps the success path from falling into the error handler below.
        Return True
ErrorHandler:
        LogMessage(">>> ERROR in OpenApp: " & Err.Description, LogMessageEnum.eError, True)
        Return False
    End Function

    Public Function OpenDocument(ByVal sDocName As String, ByVal sSheetName As String) As Boolean
        Dim i As Integer
        Dim sSheet As Object

        On Error GoTo ErrorHandler

        If OpenApp() = False Then Return False
        myDoc = myApp.Workbooks.Open(sDocName)

        ' An empty name keeps whichever sheet the workbook opened on. Otherwise the sheets are
        ' searched by index from 1 up to Count.
        If sSheetName <> "" Then
            For i = 1 To myDoc.Sheets.Count
                sSheet = myDoc.Sheets(i)
                If sSheet.Name = sSheetName Then
                    myDoc.Sheets(i).Activate()
                    mySheet = myDoc.ActiveSheet
                    Return True
                End If
            Next i

            LogMessage(">>> ERROR: Worksheet [" & sSheetName & "] not found in [" & sDocName & "]", LogMessageEnum.eError, True)
            Return False
        Else
            mySheet = myDoc.ActiveSheet
            Return True
        End If
ErrorHandler:
        LogMessage(">>> ERROR in OpenDocument: " & Err.Description, LogMessageEnum.eError, True)
        Return False
    End Function

    Public Function FinalizeDocument() As Boolean
        On Error GoTo ErrorHandler


        ' Passing False closes the workbook without saving its changes.
        myDoc.Close(False, objMissing, objMissing)
        myApp.Quit()

        mySheet = Nothing
        myDoc = Nothing
        myApp = Nothing

        Return True
ErrorHandler:
        LogMessage(">>> ERROR in FinalizeDocument: " & Err.Description, LogMessageEnum.eError, True)
        ' CloseApp repeats the close and quit with errors ignored, then clears all three
        ' references.
        CloseApp()
        Return False
    End Function

    Private Sub CloseApp()
        On Error Resume Next

        If Not myDoc Is Nothing Then myDoc.Close(False, objMissing, objMissing)
        If Not myApp Is Nothing Then myApp.Quit()

        mySheet = Nothing
        myDoc = Nothing
        myApp = Nothing
    End Sub


    Public Function Export2CSV(ByVal strOutputfile As String) As Boolean
        On Error GoTo ErrorHandler

        ' Needs OpenDocument to have set mySheet. Export2DOS below differs only in using the
        ' MS-DOS text format.
        mySheet.SaveAs(strOutputfile, XlFileFormat.xlCSV)

        Return True
ErrorHandler:
        LogMessage(">>> ERROR in Export2CSV: " & Err.Description, LogMessageEnum.eError, True)
        Return False
    End Function

    Public Function Export2DOS(ByVal strOutputfile As String) As Boolean
        On Error GoTo ErrorHandler

        mySheet.SaveAs(strOutputfile, XlFileFormat.xlTextMSDOS)

        Return True
ErrorHandler:
        LogMessage(">>> ERROR in Export2DOS: " & Err.Description, LogMessageEnum.eError, True)
        Return False
    End Function
End Class
