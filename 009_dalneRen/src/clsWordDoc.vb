' Drives a hidden Word instance through COM automation to build or open a document, type text into
' it, export it to PDF and shut it down. OpenApp reads an executable path from the registry under
' the key for gInfo.Company, starts it with "/automation" and then creates the Application object.
' CreateDocument and OpenDocument both go through OpenApp and set myDoc, which the editing and
' export methods then use. Either FinalizeWordDocument, which saves first, or FinalizeDocument,
' which discards changes, must end the session: both release the COM objects and kill the started
' process if it outlives one second.
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Threading

Public Class clsWordDoc
  ' Registry key under which the company's key holds Word's AppPath.
  Private Const ksSMKeyRoot As String = "HKEY_LOCAL_MACHINE\Software\"
  ''' <summary>
  ''' Process started by OpenApp; the finalize methods close it and set it to Nothing, then look it
  ''' up again by ProcesID.
  ''' </summary>
  Private lProcess As Process
  ''' <summary>
  ''' Values index sFonts in AppendParagraph, so USE_DEFAULT (0) selects the first entry.
  ''' </summary>
  Public Enum cwdFonts
    USE_DEFAULT
    Arial
    TNR
    Courier
    Comic
  End Enum
  Private sFonts() As String

  ''' <summary>
  ''' Passed for optional COM parameters; it is never assigned here, so it stays Nothing.
  ''' </summary>
  Private objMissing As Object
  Private myApp As Microsoft.Office.Interop.Word.Application
  Private myDoc As Microsoft.Office.Interop.Word.Document
  ''' <summary>
  ''' Kept after lProcess is released so the finalize methods can find the process again and kill it
  ''' if it lingers.
  ''' </summary>
  Private ProcesID As Integer

  ''' <summary>
  ''' Returns False without throwing when the registry value is absent: GetValue then yields "" and
  ''' File.Exists("") is False.
  ''' </summary>
  Private Function OpenApp() As Boolean
    Try
      Dim l_EXEPath As String = My.Computer.Registry.GetValue(ksSMKeyRoot & gInfo.Company, "AppPath", "")
      If File.Exists(l_EXEPath) = False Then
        LogMessage("WDExe not found!", LogMessageEnum.eError, True, False)
        Return False
      End If
      lProcess = Process.Start(l_EXEPath, " /automation")
      ProcesID = lProcess.Id

      While Process.GetProcessById(ProcesID) Is Nothing
        System.Windows.Forms.Application.DoEvents()
        Thread.Sleep(250)
      End While
      ' Fixed one-second pause after the process is found, before the automation object is
      ' created.
      Thread.Sleep(1000)

      myApp = New Microsoft.Office.Interop.Word.Application

      ' Hidden, with alerts suppressed, so no dialog blocks an unattended run.
      myApp.Visible = False
      myApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
      Return True
    Catch ex As Exception
      LogMessage("Opening Word Doc: " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try
  End Function
  ''' <summary>
  ''' sName is not used; only exact "PORTRAIT" or "LANDSCAPE" change orientation, and any other
  ''' value keeps the new document's default. If OpenApp fails, Exit Function returns the default
  ''' False.
  ''' </summary>
  Public Function CreateDocument(ByVal sName As String, sOrientation As String) As Boolean
    '   Fill in any missing params
    Try
      If Not OpenApp() Then
        Exit Function
      End If
      myDoc = myApp.Documents.Add(objMissing, objMissing, objMissing, objMissing)
      Select Case sOrientation
        Case "PORTRAIT"
          myDoc.PageSetup.Orientation = WdOrientation.wdOrientPortrait
        Case "LANDSCAPE"
          myDoc.PageSetup.Orientation = WdOrientation.wdOrientLandscape
      End Select
      ' Activating makes myApp.Selection, which AppendParagraph and InsertPageBreak use, point
      ' into this document.
      myDoc.Activate()
      Return True
    Catch ex As Exception
      LogMessage("Error Creating Document: " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try
  End Function

  Public Function OpenDocument(ByVal sName As String) As Boolean
    Try
      If Not OpenApp() Then
        Exit Function
      End If
      ' sName is a file path handed straight to Word; a missing file throws and is logged, and the
      ' method returns False.
      myDoc = myApp.Documents.Open(sName)
      myDoc.Activate()

      Return True
    Catch ex As Exception
      LogMessage("Error opening Document: " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try
  End Function
  ''' <summary>
  ''' Types at the current selection after setting its font name from sFonts; unlike the other
  ''' methods, errors are rethrown to the caller.
  ''' </summary>
  Public Sub AppendParagraph(ByVal sText As String, Optional ByVal iFont As cwdFonts = cwdFonts.USE_DEFAULT)
    Try
      myApp.Selection.Font.Name = sFonts(iFont)
      myApp.Selection.TypeText(sText)

    Catch ex As Exception
      ' leave bumbling honor to caller - hopefully they have a logger - I don't
      Throw
    End Try
  End Sub
  Public Sub InsertPageBreak()
    Try
      ' Inserts Word's default break type at the selection; any error is silently swallowed.
      myApp.Selection.InsertBreak()

    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Returns True only if SaveAs did not throw, or if there was no document; teardown then runs
  ''' regardless of the save result.
  ''' </summary>
  Public Function FinalizeWordDocument(ByVal strDoc As String) As Boolean
    FinalizeWordDocument = False
    ' first save the doc
    Try
      If myDoc IsNot Nothing Then

        myDoc.SaveAs(strDoc)
      End If
      FinalizeWordDocument = True
    Catch ex As Exception
      ' Blank exception messages are not logged.
      If ex.Message.Trim <> "" Then
        LogMessage("Error saving Document: " & ex.Message, LogMessageEnum.eError, True, False)
      End If
      FinalizeWordDocument = False
    End Try
    Try
      If myApp IsNot Nothing Then
        myApp.Visible = True
      End If
      If myDoc IsNot Nothing Then
        ' Passing False to Close means no save prompt, since saving was already attempted above.
        myDoc.Close(False, objMissing, objMissing)
      End If
    Catch ex As Exception
      Try
        If Not myDoc Is Nothing Then
          myDoc.Close(False, objMissing, objMissing)
        End If
      Catch
      End Try
    Finally
      ' Order matters: release the document, quit Word, then release the Application and force a
      ' collection so the runtime wrappers let go of the COM server.
      Try
        If Not myDoc Is Nothing Then
          ReleaseComObject(myDoc)
          myDoc = Nothing
        End If
        If Not myApp Is Nothing Then
          myApp.Quit()
          lProcess.Close()
          FinalReleaseComObject(myApp)
          myApp = Nothing
          GC.Collect()
          GC.WaitForPendingFinalizers()
          lProcess = Nothing
        End If
        Try

          ' A nonzero id triggers a lookup; GetProcessById throws when the process has already
          ' exited, and the empty Catch absorbs that. A survivor gets 1000 ms to exit before Kill.
          If ProcesID Then
            lProcess = Process.GetProcessById(ProcesID)
            If lProcess Is Nothing = False Then

              lProcess.WaitForExit(1000)
              If lProcess.HasExited = False Then
                lProcess.Kill()
                Thread.Sleep(50)
                LogMessage("Killing follow-on Word process after WaitForExit(): " & ProcesID.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                Try
                  lProcess.Close()
                Catch
                End Try

              End If
            End If
          End If

        Catch

        End Try
      Catch ex As Exception
        If ex.Message.Trim <> "" Then
          LogMessage("Error Releasing Object: " & ex.Message, LogMessageEnum.eError, True, False)
        End If
      End Try

    End Try
  End Function
  ''' <summary>
  ''' Same teardown as FinalizeWordDocument but without saving; Close(False) discards unsaved
  ''' changes.
  ''' </summary>
  Public Sub FinalizeDocument()
    Try
      If myApp IsNot Nothing Then
        myApp.Visible = True
      End If
      If myDoc IsNot Nothing Then
        myDoc.Close(False, objMissing, objMissing)
      End If
    Catch ex As Exception
      Try
        If myDoc IsNot Nothing Then
          myDoc.Close(False, objMissing, objMissing)
        End If
      Catch
      End Try
    Finally
      Try
        If myDoc IsNot Nothing Then
          ReleaseComObject(myDoc)
          myDoc = Nothing
        End If
        If myApp IsNot Nothing Then
          myApp.Quit()
          lProcess.Close()
          FinalReleaseComObject(myApp)
          myApp = Nothing
          GC.Collect()
          GC.WaitForPendingFinalizers()
          lProcess = Nothing


        End If
        Try

          If ProcesID Then
            lProcess = Process.GetProcessById(ProcesID)
            If lProcess Is Nothing = False Then

              lProcess.WaitForExit(1000)
              If lProcess.HasExited = False Then
                lProcess.Kill()
                Thread.Sleep(50)
                LogMessage("Killing follow-on Word process after WaitForExit(): " & ProcesID.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                Try
                  lProcess.Close()
                Catch
                End Try

              End If
            End If
          End If

        Catch

        End Try
      Catch ex As Exception
        If ex.Message.Trim <> "" Then
          LogMessage("Error Releasing Object: " & ex.Message, LogMessageEnum.eError, True, False)
        End If
      End Try


    End Try
  End Sub

  ''' <summary>
  ''' Data fields used: 2 output path, 5 CBool flag, 6 "ONSCREEN" or print, 7 and 8 page range, 9
  ''' orientation, 10 paper size name, 11 "YES" for bookmarks. myDoc must already be set, and an
  ''' array shorter than 12 elements throws, which is logged, and the method returns False.
  ''' </summary>
  Public Function Export2PDF(ByVal Data() As String) As Boolean
    Dim ExportBookmarks As Boolean
    Dim CreateBkMark As WdExportCreateBookmarks
    Dim RangeType As WdExportRange
    Dim StartPage As Integer
    Dim EndPage As Integer
    Dim PDFOptiMode As WdExportOptimizeFor
    Dim ExportDocStruct As Boolean

    Try
      ExportBookmarks = False
      ExportDocStruct = CBool(Data(5))

      StartPage = 1
      If Data(7) <> "" Then
        StartPage = CInt(Data(7))
      End If
      EndPage = 1

      If Data(8) <> "" Then EndPage = CInt(Data(8))
      RangeType = WdExportRange.wdExportFromTo
      ' Both bounds are needed for a page range. For example, "2" and "5" export pages 2 to 5,
      ' while "3" and "" export the whole document and the parsed page numbers are ignored.
      If (Data(7) = "") Or (Data(8) = "") Then
        RangeType = WdExportRange.wdExportAllDocument
      Else
        LogMessage("Export tried again, Printer Issue. InputFile: " & Data(7) & " Export File: " & Data(8), LogMessageEnum.eNormal, gAutoLog, False)
      End If

      CreateBkMark = WdExportCreateBookmarks.wdExportCreateNoBookmarks

      If Data(11) = "YES" Then
        CreateBkMark = WdExportCreateBookmarks.wdExportCreateWordBookmarks
      End If
      PDFOptiMode = WdExportOptimizeFor.wdExportOptimizeForPrint
      If Data(6) = "ONSCREEN" Then
        PDFOptiMode = WdExportOptimizeFor.wdExportOptimizeForOnScreen
      End If

      Select Case Data(6)
        Case "ONSCREEN"
          LogMessage("PDFOptions: Optimizing output for on-screen viewing", LogMessageEnum.eNormal, gAutoLog, False)
        Case Else
          LogMessage("PDFOptions: Optimizing output for print", LogMessageEnum.eNormal, gAutoLog, False)
      End Select

      ' Empty and "LAST USED" leave the paper size unchanged.
      Select Case Data(10)
        Case ""
        Case "LAST USED"
        Case Else
          ' Enum.Parse needs a WdPaperSize member name such as "wdPaperA4"; an unknown name
          ' throws, which is caught, and the export returns False.
          myDoc.PageSetup.PaperSize = CType([Enum].Parse(GetType(WdPaperSize), Data(10)), WdPaperSize)
          LogMessage("Printer Paper Size set to:  " & Data(10), LogMessageEnum.eNormal, gAutoLog, False)
      End Select

      Select Case Data(9)
        Case "PORTRAIT"
          '  this can be snafu by drivers.
          myDoc.PageSetup.Orientation = WdOrientation.wdOrientPortrait
          LogMessage("PDFOptions: Invoking 'Portrait' Flag on document to be printed", LogMessageEnum.eNormal, gAutoLog, False)
        Case "LANDSCAPE"
          myDoc.PageSetup.Orientation = WdOrientation.wdOrientLandscape
          LogMessage("PDFOptions: Invoking 'Landscape' Flag on document to be printed", LogMessageEnum.eNormal, gAutoLog, False)
      End Select

      LogMessage("Trying to print a doc quietly. Printing outputfile: " & Data(2), LogMessageEnum.eNormal, gAutoLog, False)

      ' The arguments are positional: ExportBookmarks (always False) fills OpenAfterExport,
      ' ExportDocStruct fills IncludeDocProps, True fills KeepIRM, and CreateBkMark fills
      ' CreateBookmarks.
      myDoc.ExportAsFixedFormat(Data(2), WdExportFormat.wdExportFormatPDF, ExportBookmarks, PDFOptiMode,
                                RangeType, StartPage, EndPage, WdExportItem.wdExportDocumentContent, ExportDocStruct, True, CreateBkMark)
      Export2PDF = True
    Catch ex As Exception
      LogMessage("Error Printing Doc: " & ex.Message, LogMessageEnum.eError, True, False)
      Export2PDF = False
    End Try

  End Function

End Class
