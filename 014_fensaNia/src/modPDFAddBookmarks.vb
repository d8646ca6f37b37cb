' Adds a two-level bookmark outline to a PDF and writes the result to a new file. The top bookmark
' points at the first page, and under it there is one child bookmark for each page. The input PDF
' path, output path, two labels and an expand flag come from Data. Blank labels get defaults, and
' the input pages are loaded into a document bound to the output path. Then the outline is built
' and saved. On any exception the error is logged with the command name and the document is
' aborted.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modPDFAddBookmarks

	Friend Sub RunPDFAddBookmarks(ByVal Data() As String, ByVal orgData() As String)
        'Purpose: This command will add bookmarks to a PDF.
        'You can specify the bookmark name and page name.
        'Parameters:
        '1 - Input File Path
        '2 - Output File Path
        '3 - Bookmark Name
        '4 - Page Name
        '5 - Expand Bookmarks

        Dim udtPDFCreationOptions As PDFTech.PDFCreationOptions
        Dim lngIndex As Integer

        Dim udtPDFDoc As PDFTech.PDFDocument
        Dim udtAction As PDFTech.PDFGoToPageAction
        Dim udtBookmark As PDFTech.PDFOutlineNode
        Dim udtChildBookmark As PDFTech.PDFOutlineNode

        ' The library license is set before any document object is built in this run.
        PDFTech.PDFDocument.License = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(56922) 'It's a license key

        Try

            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(56972) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57044), LogMessageEnum.eNormal, gAutoLog, False)

            ' Blank labels are replaced with fixed defaults, so the outline and the log lines
            ' never carry an empty label.
            If Data(3) = "" Then
                Data(3) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57056)
            End If
            If Data(4) = "" Then
                Data(4) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57078)
            End If

            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57090) & Data(3) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57136), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57142) & Data(4) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57192), LogMessageEnum.eNormal, gAutoLog, False)
            ' This text comparison only decides whether to log. Data(5) is converted with CBool
            ' further down, and a value CBool cannot parse throws there, ending the run in the
            ' Catch block.
            If Data(5) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57198) Then
                LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57204), LogMessageEnum.eNormal, gAutoLog, False)
            End If

            udtPDFCreationOptions = New PDFTech.PDFCreationOptions
            ' UseOutlines page mode asks viewers to open the output with the bookmark panel shown.
            udtPDFCreationOptions.Viewer.PageMode = PDFTech.PageMode.UseOutlines

            ' The document is bound to the output path when it is created, and the input is only
            ' read into it, so Save writes to Data(2).
            udtPDFDoc = New PDFTech.PDFDocument(Data(2), udtPDFCreationOptions)
            ' Remove all pages
            udtPDFDoc.Pages.Delete(udtPDFDoc.CurrentPage)

            udtPDFDoc.LoadPdf(Data(1), "")

            ' Page index 0 with offset 0 targets the top of the first page. The root bookmark gets
            ' this action and has no parent.
            udtAction = udtPDFDoc.CreateGoToPageAction(0, 0)
            udtBookmark = udtPDFDoc.Outlines.Add(Nothing, Data(3), udtAction, PDFTech.Charset.eANSI)
            udtBookmark.Expanded = CBool(Data(5))
            ' Each child label is the page label plus a 1-based number. For example, three pages
            ' with the label "Page " give "Page 1", "Page 2" and "Page 3", pointing at indexes 0,
            ' 1 and 2. A document with no pages gets only the root.
            For lngIndex = 0 To udtPDFDoc.Pages.Count - 1
                udtAction = udtPDFDoc.CreateGoToPageAction(lngIndex, 0)

                udtChildBookmark = udtPDFDoc.Outlines.AddChild(udtBookmark, Data(4) & (lngIndex + 1).ToString, udtAction, PDFTech.Charset.eANSI)

                udtChildBookmark.Expanded = True
                udtChildBookmark.Color = System.Drawing.Color.Blue
                udtChildBookmark.Style = System.Drawing.FontStyle.Italic
            Next lngIndex
            udtPDFDoc.Save()
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57256), LogMessageEnum.eNormal, gAutoLog, False)

        Catch excError As Exception
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57276) & gCommandName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57306) & excError.Message, LogMessageEnum.eError, True, False)
            Try
                ' Abort runs in its own Try, so a failure while discarding the document cannot
                ' replace the error already logged.
                udtPDFDoc.Abort()
            Catch
            End Try
        End Try
    End Sub
End Module
