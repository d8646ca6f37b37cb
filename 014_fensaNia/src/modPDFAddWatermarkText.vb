' Writes a text watermark onto every page of a PDF and saves the result to a new path. Data
' supplies the input and output paths, the text, two Boolean flags, a color name and a rotation
' value. The input pages are loaded into a document bound to the output path, and the color name
' is mapped to a fixed set of colors. The flags are converted and logged, then the same watermark
' settings are applied to each page before saving. On any exception inside the Try the error is
' logged with the command name and the document is aborted.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modPDFAddWatermarkText

	Friend Sub RunPDFAddWatermarkText(ByVal Data() As String, ByVal orgData() As String)
        'Purpose: This command will add a watermark to each PDF Page
        'The watermark is in the form of text.
        'Parameters:
        '1 - Input File Path
        '2 - Output File Path
        '3 - Watermark Text
        '4 - Tiled
        '5 - Outline
        '6 - Watermark Color
        '7 - Rotation Angle

        Dim udtPDFDoc As PDFTech.PDFDocument
        Dim udtWatermarkColor As System.Drawing.Color

        PDFTech.PDFDocument.License = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57668) 'It's a license key

        ' Unlike the other two commands, the document is created before the Try. An exception from
        ' this constructor is therefore not logged here and passes to the caller.
        udtPDFDoc = New PDFTech.PDFDocument(Data(2))

        Try
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57718) & Data(3) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57776) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57810), LogMessageEnum.eNormal, gAutoLog, False)
            ' The document's current page is deleted before loading, so the saved file is made of
            ' the pages read from Data(1).
            udtPDFDoc.Pages.Delete(udtPDFDoc.CurrentPage)
            udtPDFDoc.LoadPdf(Data(1), "")

            Dim strStringArray() As String = Split(Data(3), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57822), , VB.CompareMethod.Text)
            ' Only the listed names select a color. Any other value, including an empty one, falls
            ' to Case Else and gives black, the same result as the first case.
            Select Case Data(6)
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57838)
                    udtWatermarkColor = System.Drawing.Color.Black
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57852)
                    udtWatermarkColor = System.Drawing.Color.White
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57866)
                    udtWatermarkColor = System.Drawing.Color.Gray
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57878)
                    udtWatermarkColor = System.Drawing.Color.Red
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57888)
                    udtWatermarkColor = System.Drawing.Color.Blue
                Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57900)
                    udtWatermarkColor = System.Drawing.Color.Green
                Case Else
                    udtWatermarkColor = System.Drawing.Color.Black
            End Select

            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57914) & Data(7), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(57958) & Data(6), LogMessageEnum.eNormal, gAutoLog, False)
            ' CBool is applied to Data(4) and Data(5) before any page is touched. A value it
            ' cannot convert throws here, so no watermark is written and the document is aborted.
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58004) & CBool(Data(4)).ToString, LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58050) & CBool(Data(5)).ToString, LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58108), LogMessageEnum.eNormal, gAutoLog, False)
            Dim udtPage As PDFTech.PDFPage
            For Each udtPage In udtPDFDoc.Pages
                ' Data(5), the outline flag, is passed before Data(4), the tiled flag, which is
                ' the reverse of their input order. Every page gets the same text, rotation, color
                ' and flags.
                udtPage.Watermark.SetText(Data(3), Data(7), udtWatermarkColor, CBool(Data(5)), CBool(Data(4)))
            Next udtPage
            udtPDFDoc.Save()
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58156) & Data(2) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58234), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58240), LogMessageEnum.eNormal, gAutoLog, False)

        Catch excError As Exception
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58260) & gCommandName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58290) & excError.Message, LogMessageEnum.eError, True, False)
            ' Abort runs in its own Try, so a failure while discarding the document cannot replace
            ' the error already logged.
            Try
                udtPDFDoc.Abort()
            Catch
            End Try
        End Try
    End Sub
End Module
