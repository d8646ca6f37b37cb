' Stamps one image file as a watermark on every page of a PDF and writes the result to a new path.
' The input pages are loaded into a document bound to the output path. Each page's watermark is
' then set from the image at Data(3), and the document is saved. Progress lines go to the log. On
' any exception the error is logged with the command name and the document is aborted.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modPDFAddWatermarkImage

	Friend Sub RunPDFAddWatermarkImage(ByVal Data() As String, ByVal orgData() As String)
        'Purpose: This command will add a watermark to each PDF Page
        'The watermark is in the form of an image.
        'Parameters:
        '1 - Input File Path
        '2 - Output File Path
        '3 - Image File Path
        Dim udtPDFDoc As PDFTech.PDFDocument
        Dim lngPDFPageCount As Integer = 0

        PDFTech.PDFDocument.License = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57314) 'It's a license key

        Try

            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57364) & Data(3) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57424) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57458), LogMessageEnum.eNormal, gAutoLog, False)

            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57470), LogMessageEnum.eNormal, gAutoLog, False)
            ' The document is created without creation options, so no viewer page mode is set,
            ' unlike the bookmark command.
            udtPDFDoc = New PDFTech.PDFDocument(Data(2))
            ' Remove all pages
            udtPDFDoc.Pages.Delete(udtPDFDoc.CurrentPage)
            udtPDFDoc.LoadPdf(Data(1), "")

            Dim udtPage As PDFTech.PDFPage
            ' Every page gets the same image path with the same two fixed flags, so the picture
            ' placement cannot be changed through Data.
            For Each udtPage In udtPDFDoc.Pages
                udtPage.Watermark.SetPicture(Data(3), True, False)
            Next udtPage
            ' Save writes to the output path given at construction, not to the input file.
            udtPDFDoc.Save()
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57518) & Data(3) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57550) & Data(2) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57604), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57610), LogMessageEnum.eNormal, gAutoLog, False)

        Catch excError As Exception
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57630) & gCommandName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57660) & excError.Message, LogMessageEnum.eError, True, False)
            ' Abort runs in its own Try, so a failure while discarding the document cannot hide
            ' the error logged above.
            Try
                udtPDFDoc.Abort()
            Catch
            End Try
        End Try
    End Sub
End Module
