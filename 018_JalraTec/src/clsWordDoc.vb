''' <summary>
''' Drives Microsoft Word through COM to build or open one document, type text and page breaks at
''' the current selection, then save and shut Word down. CreateDocument or OpenDocument must be
''' called first, because each starts Word through OpenApp and sets the shared myApp and myDoc.
''' AppendParagraph and InsertPageBreak then act on that selection, and FinalizeWordDocument comes
''' last to save, close and release everything. Most failures are logged through LogMessage and
''' returned as False, but the two typing methods ignore errors.
''' </summary>
Public Class clsWordDoc
    ''' <summary>
    ''' Each value is used as an index into sFonts by AppendParagraph, so TNR = 2 selects sFonts(2).
    ''' </summary>
    Public Enum cwdFonts
        USE_DEFAULT = 0
        Arial = 1
        TNR = 2
        Courier = 3
        Comic = 4
    End Enum

    ''' <summary>
    ''' The started process and its id are kept so that FinalizeWordDocument can find Word again by
    ''' id and kill it if Quit leaves it running.
    ''' </summary>
    Private lProcess As Process
    Private sFonts As String()
    Private objMissing As Object
    ''' <summary>
    ''' Declared as Object, so calls such as Selection and Documents are resolved late, at run time.
    ''' </summary>
    Private myApp As Object
    Private myDoc As Microsoft.Office.Interop.Word.Document
    Private ProcesID As Integer

    Private Function OpenApp() As Boolean

        Try

            'open MS Word
            Dim sPath As String = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\Winword.exe " & gInfo.Company, "", ""))

            ' If the registry gives no existing file, the error is logged and False is returned,
            ' so the caller stops before it touches myApp.
            If Not System.IO.File.Exists(sPath) Then
                LogMessage("Possible Error. Can not find Microsoft Word Applicaton executable", LogMessageEnum.eError, True)
                Return False
            End If

            lProcess = Process.Start(sPath, "winword.exe")
            ProcesID = lProcess.Id
            ' Polls every 250 ms for the process while still pumping UI messages, then waits one
            ' more second before the COM object is created.
            Do While Process.GetProcessById(ProcesID) Is Nothing
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(250)
            Loop
            System.Threading.Thread.Sleep(1000)

            ' Word is kept hidden and its alerts are turned off, so no dialog can block the
            ' automation.
            myApp = New Microsoft.Office.Interop.Word.ApplicationClass()
            myApp.Visible = False
            myApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
            Return True

        Catch excError As Exception
            LogMessage("An unknown error occured trying to open word application" & excError.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

    Public Function CreateDocument(ByVal sName As String, ByVal sOrientation As String) As Boolean

        'create a new default document

        Try

            ' Every create or open starts Word again and overwrites myApp, lProcess and ProcesID.
            If Not OpenApp() = True Then
                Return False
            End If

            myDoc = myApp.Documents.Add(objMissing, objMissing, objMissing, objMissing)


            ' The match is exact and case-sensitive, so any other string keeps the template's
            ' orientation.
            Select Case sOrientation
                Case "Portrait"
                    myDoc.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientPortrait
                Case "Landscape"
                    myDoc.PageSetup.Orientation = Microsoft.Office.Interop.Word.WdOrientation.wdOrientLandscape
            End Select

            ' Activating the document makes myApp.Selection point into it, which is where
            ' AppendParagraph and InsertPageBreak type.
            myDoc.Activate()

            Return True

        Catch excError As Exception
            LogMessage("Could not Create Document - " & excError.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

    Public Function OpenDocument(ByVal sName As String) As Boolean

        Try

            If Not OpenApp() = True Then
                Return False
            End If

            myDoc = myApp.Documents.Open(sName)
            myDoc.Activate()


            Return True

        Catch excError As Exception
            LogMessage("Could not open existing document - " & excError.Message, LogMessageEnum.eError, True)
            Return False
        End Try

    End Function

    Public Sub AppendParagraph(ByVal sText As String, Optional ByVal iFont As cwdFonts = cwdFonts.USE_DEFAULT)
        Try
            ' The font is set on the selection before typing, so it applies to the text typed
            ' next.
            myApp.Selection.Font.Name = sFonts(iFont)
            myApp.Selection.TypeText(sText)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub InsertPageBreak()
        Try
            ' With no arguments, InsertBreak inserts a page break at the selection.
            myApp.Selection.InsertBreak()
        Catch excError As Exception
        End Try
    End Sub

    Public Function FinalizeWordDocument(Optional ByVal strDoc As String = "") As Boolean

        'opens the working document, saves it to strDoc
        '
        Try

            ' An empty path skips the save, and the document is then closed without saving, so its
            ' changes are lost.
            If Not strDoc = "" Then
                myDoc.SaveAs(strDoc)
            End If

            FinalizeWordDocument = True

        Catch excError As Exception
            LogMessage("Unable to save document. " & excError.Message & " - File Still Open in MS Word", LogMessageEnum.eError, True)
            FinalizeWordDocument = False
        End Try
        Try
            myApp.Visible = True
            ' Passing False to Close discards unsaved changes, and the same close is tried once
            ' more if the first attempt throws.
            myDoc.Close(False, objMissing, objMissing)
        Catch ex As Exception
            myDoc.Close(False, objMissing, objMissing)
        Finally
            Try
                'System Object Cleanup
                If Not myDoc Is Nothing Then
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(myDoc)
                    myDoc = Nothing
                End If
                ' Word is quit before its COM references are released, and the collection passes
                ' free any wrappers that are still held.
                If Not myApp Is Nothing Then
                    myApp.Quit()
                    lProcess.Close()
                    System.Runtime.InteropServices.Marshal.FinalReleaseComObject(myApp)
                    myApp = Nothing
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    lProcess = Nothing
                End If
                Try
                    ' If Word can still be found by the saved id, it gets one second to exit and
                    ' is then killed.
                    lProcess = Process.GetProcessById(ProcesID)
                    If Not lProcess Is Nothing Then
                        lProcess.WaitForExit(1000)
                        If lProcess.HasExited = False Then
                            lProcess.Kill()
                            Threading.Thread.Sleep(50)
                            LogMessage("Attempt to close word application", LogMessageEnum.eNormal, gAutoLog)
                            lProcess.Close()
                        End If
                    End If
                Catch ex As Exception
                End Try

            Catch excError As Exception
                LogMessage("Unknown error clean up word objects for remaining process. Message:" + excError.Message + ".", LogMessageEnum.eError, True)
            End Try
        End Try

    End Function

End Class
