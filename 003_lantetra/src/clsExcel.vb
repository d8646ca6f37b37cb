' Drives Excel through late-bound COM objects to build or update one worksheet of a workbook and
' save it. A caller sets Executable, then calls CreateDocument or OpenDocument; each starts the
' application through OpenApp and leaves myApp, myDoc and mySheet pointing at the workbook and
' target sheet. ClearCells, UpdateCell and SaveDocument then act on that sheet, and
' FinalizeDocument saves, closes, quits and clears the references. Every method logs errors
' through LogMessage and reports failure as False, and create or open failures after startup also
' call CloseApp.
#Region "Imports Statements"
Imports System.Threading
Imports System.Diagnostics
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Office
Imports Microsoft.Office.Interop.Excel
Imports System.Reflection

#End Region

Public Class clsExcel
   ' --- Properties...

#Region "Class Variables"
   Private myApp As Object
   Private myDoc As Object
   Private mySheet As Object
   ''' <summary>
   ''' Passed for optional COM parameters so Excel uses its defaults for them.
   ''' </summary>
   Private objMissing As Object = System.Reflection.Missing.Value
   Private lProcess As Diagnostics.Process
   Private lExecutable As String

#End Region

#Region "Class Properties"
	''' <summary>
	''' Must be set before CreateDocument or OpenDocument, because OpenApp launches this path.
	''' </summary>
	Public WriteOnly Property Executable() As String
		Set(ByVal Value As String)
			lExecutable = Value
		End Set
	End Property

#End Region

#Region "Class Methods"
   Public Sub New()

   End Sub

   Private Function OpenApp() As Boolean
      On Error GoTo HandleError

      lProcess = System.Diagnostics.Process.Start(lExecutable, "/Automation -Embedding")
		' Pumps window messages and sleeps 250 ms per pass while the lookup of the started process
		' yields Nothing, then waits one more second before creating the automation object.
		Do While System.Diagnostics.Process.GetProcessById(lProcess.Id) Is Nothing
			System.Windows.Forms.Application.DoEvents()
			Thread.Sleep(250)
		Loop
		Thread.Sleep(1000)

      myApp = New Microsoft.Office.Interop.Excel.Application
      ' Hidden, with alerts off, so saves and closes run without prompting.
      myApp.Visible = False
      myApp.DisplayAlerts = False

      Return True

HandleError:
      LogMessage(">>> ERROR in OpenApp: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Private Sub CloseApp()
      ' Resume Next lets every later step run even if an earlier close fails, so the references
      ' are always cleared.
      On Error Resume Next

      ' False closes without saving, discarding unsaved changes.
      If Not myDoc Is Nothing Then myDoc.Close(False, objMissing, objMissing)
      If Not myApp Is Nothing Then myApp.Quit()

      mySheet = Nothing
      myDoc = Nothing
      myApp = Nothing
   End Sub

   Public Function CreateDocument(ByVal sDocName As String, ByVal sSheetName As String) As Boolean
      On Error GoTo HandleError

      If Not OpenApp() Then
         Return False
      End If

      myDoc = myApp.Workbooks.Add()
      mySheet = myDoc.ActiveSheet()
      mySheet.Name = sSheetName
      ' The workbook is saved at once under its final path, so later Save calls write to sDocName.
      myDoc.SaveAs(sDocName, XlFileFormat.xlWorkbookNormal)

      Return True

HandleError:
      LogMessage(">>> ERROR in CreateDocument: " & Err.Description, LogMessageEnum.eError, True)
      CloseApp()
      Return False

   End Function

   Public Function OpenDocument(ByVal sDocName As String, ByVal sSheetName As String, ByVal strCreateSheet As Boolean) As Boolean
      On Error GoTo HandleError
      Dim objSheets As Object

      If Not OpenApp() Then
         Return False
      End If

      myDoc = myApp.Workbooks.Open(sDocName)

      objSheets = myDoc.Sheets()
      ' mySheet is the loop variable, so a match returns with it already set to the wanted sheet.
      For Each mySheet In objSheets
         If mySheet.Name = sSheetName Then
            Return True
         End If
      Next

      If strCreateSheet Then
         ' The added sheet becomes mySheet, so later cell calls write to it.
         mySheet = myDoc.Worksheets.Add()
         mySheet.Name = sSheetName

         LogMessage("Created worksheet [" & sSheetName & "] in Excel-file [" & sDocName & "]...", LogMessageEnum.eNormal, gAutoLog)

         Return True
      Else
         LogMessage(">>> ERROR: Worksheet [" & sSheetName & "] not found in [" & sDocName & "]", LogMessageEnum.eError, True)

         Return False
      End If

HandleError:
      LogMessage(">>> ERROR in OpenDocument: " & Err.Description, LogMessageEnum.eError, True)
      CloseApp()
      Return False

   End Function

   Public Function FinalizeDocument() As Boolean
      On Error GoTo HandleError

      myDoc.Save()
      myDoc.Close(False, objMissing, objMissing)

      myApp.Quit()

      mySheet = Nothing
      myDoc = Nothing
      myApp = Nothing

      Return True

HandleError:
      LogMessage(">>> ERROR in FinalizeDocument: " & Err.Description, LogMessageEnum.eError, True)
      CloseApp()
      Return False

   End Function

   Public Function ClearCells(ByVal strStart As String, ByVal strEnd As String) As Boolean
      On Error GoTo HandleError

      ' Builds an A1-style range, for example "A1" and "C10" give "A1:C10".
      mySheet.Range(strStart & ":" & strEnd).ClearContents()

      Return True

HandleError:
      LogMessage(">>> ERROR in ClearCells: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Public Function UpdateCell(ByVal lRow As Integer, ByVal lCell As Integer, ByVal lData As String) As Boolean
      On Error GoTo HandleError

      ' Row and column are 1-based, so UpdateCell(2, 3, "x") writes "x" into C2.
      mySheet.Cells(lRow, lCell) = lData

      Return True

HandleError:
      LogMessage(">>> ERROR in UpdateCell: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Public Function SaveDocument() As Boolean
      On Error GoTo HandleError

      ' Saves to the path from SaveAs or Open and leaves the workbook open for more edits.
      myDoc.Save()

      Return True

HandleError:
      LogMessage(">>> ERROR in SaveDocument: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

#End Region

End Class
