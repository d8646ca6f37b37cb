' Automates Word to create or open a document, type text at the cursor, add page breaks and save
' it. A caller sets Executable, then calls CreateDocument or OpenDocument; each runs OpenApp,
' stores the file name in myDocName and activates the document. AppendParagraph and
' InsertPageBreak work through the application's Selection, so they act on the active document at
' the current cursor. FinalizeWordDocument saves under myDocName, then closes and quits whether or
' not the save worked, returning the save result.
#Region "Imports Statements"
Imports System.Threading
Imports System.Diagnostics
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office
Imports System.Reflection
#End Region

Public Class clsWordDoc
   ' --- Properties...

#Region "Enumerations & Constants"
   ''' <summary>
   ''' Values index sFonts by position; USE_DEFAULT (0) and TNR (2) both give Times New Roman.
   ''' </summary>
   Public Enum cwdFonts
      USE_DEFAULT
      Arial
      TNR
      Courier
      Comic
   End Enum

#End Region

#Region "Class Variables"
   Private lProcess As Diagnostics.Process
   ''' <summary>
   ''' Order must match cwdFonts, as AppendParagraph indexes this array with the enum value.
   ''' </summary>
   Private sFonts() As String = {"Times New Roman", "Arial", "Times New Roman", "Courier", "Comic Sans MS"}
   Private objMissing As Object = System.Reflection.Missing.Value
   Private myApp As Object
   Private myDoc As Microsoft.Office.Interop.Word.Document
   Private myDocName As String
   Private lExecutable As String

#End Region

#Region "Class Properties"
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
      ' Waits in 250 ms steps, pumping messages, while the started process lookup yields Nothing,
      ' then pauses one second before creating the Word object.
      Do While System.Diagnostics.Process.GetProcessById(lProcess.Id) Is Nothing
         System.Windows.Forms.Application.DoEvents()
         Thread.Sleep(250)
      Loop
      Thread.Sleep(1000)

      myApp = New Microsoft.Office.Interop.Word.Application
      myApp.Visible = False
      myApp.DisplayAlerts = False

      Return True

HandleError:
      LogMessage(">>> ERROR in OpenApp: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Public Function CreateDocument(ByVal sName As String, ByVal sOrientation As String) As Boolean
      ' --- Top-level function to create a default document...
      On Error GoTo HandleError

      If Not OpenApp() Then
         Return False
      End If

      myDocName = sName
      ' All four arguments are Missing, so Word creates the document with its defaults.
      myDoc = myApp.Documents.Add(objMissing, objMissing, objMissing, objMissing)
      ' --- Set up Print Preview...
      Select Case sOrientation
         ' Only the exact lowercase strings change orientation; any other value keeps the page
         ' setup Word gives the new document.
         Case "portrait"
            myDoc.PageSetup.Orientation = WdOrientation.wdOrientPortrait
         Case "landscape"
            myDoc.PageSetup.Orientation = WdOrientation.wdOrientLandscape
      End Select
      ' Activation makes the application Selection belong to this document, which AppendParagraph
      ' and InsertPageBreak rely on.
      myDoc.Activate()

      Return True

HandleError:
      LogMessage(">>> ERROR in CreateDocument: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Public Function OpenDocument(ByVal sName As String) As Boolean
      ' --- Top-level function to open an existing document...
      On Error GoTo HandleError

      If Not OpenApp() Then
        Return False
      End If

      myDocName = sName
      myDoc = myApp.Documents.Open(sName)
      ' --- Set active...
      myDoc.Activate()

      Return True

HandleError:
      LogMessage(">>> ERROR in OpenDocument: " & Err.Description, LogMessageEnum.eError, True)
      Return False

   End Function

   Public Sub AppendParagraph(ByVal sText As String, Optional ByVal iFont As cwdFonts = cwdFonts.USE_DEFAULT)
      ' --- Assume that Cursor (ie. Selection) is already matched where the paragraph should start...
      '     so all we need to do is to format the font (optional) and add the provided text...
      myApp.Selection.Font.Name = sFonts(iFont)
      ' The font is set on the selection first so the typed text takes it, for example Courier (3)
      ' gives "Courier".
      myApp.Selection.TypeText(sText)

   End Sub

	Public Sub InsertPageBreak()
      ' With no argument InsertBreak inserts a page break at the selection.
      myApp.Selection.InsertBreak()

   End Sub

   Public Function FinalizeWordDocument(ByVal strDoc As String) As Boolean
      Dim bSaved As Boolean = False

      Try
         ' Writes to the name stored by CreateDocument or OpenDocument.
         myDoc.SaveAs(myDocName)
         bSaved = True
      Catch ex As Exception
        LogMessage(">>> ERROR: The document could not be saved [" & ex.Message & "]", LogMessageEnum.eError, True)
        bSaved = False
      End Try
      ' Runs even after a failed save, and False discards the unsaved changes.
      myDoc.Close(False, objMissing, objMissing)
      myApp.Quit()

    myApp = Nothing
    myDoc = Nothing

    Return bSaved
  End Function

#End Region

End Class
