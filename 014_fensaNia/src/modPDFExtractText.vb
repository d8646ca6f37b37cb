' Extracts the text of a page range from a PDF with a chosen layout mode, then stores it in a
' variable, a text file, or both. Entry 1 names the PDF, entries 2 and 3 give the first and last
' page ("*" meaning the last), and entry 8 gives the layout. Entries 4 and 6 are "true" flags,
' with orgData(5) and entry 7 as their targets. Page numbers are parsed first, then the document
' is opened to resolve defaults. Text is extracted and the document closed before any saving
' happens.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Module modPDFExtractText

    Friend Sub RunPDFExtractText(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFOperation = Nothing

        PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"

        Try
            LogMessage(ConcatText("modPDFExtractText:RunPDFExtractText - Source File : ", Data(1), "."), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("modPDFExtractText:RunPDFExtractText - Layout: " & Data(8) & ".", LogMessageEnum.eNormal, gAutoLog, False)

            'Extract along with layout:
            Dim AllText As String = ""

            ' Integer.Parse throws on a blank or non-numeric start page, before the document is
            ' opened.
            Dim PageFrom As Integer = Integer.Parse(Data(2))
            Dim PageTo As Integer
            If Data(3) = "*" Then
                ' Zero marks "to the end" and is replaced by PagesCount once the document is open.
                PageTo = 0
            Else
                PageTo = Integer.Parse(Data(3))
            End If

            Dim message As String

            ' The message only chooses log wording, while the range actually used comes from
            ' PageFrom and PageTo. StrComp with binary compare returns 0 only for an exact match.
            If Data(2) = "1" And CompareTextValues(Data(3), "*", False) = 0 Then
                message = "Extracting text from all pages..."
            ElseIf Data(2) = "1" Then
                message = "Extracting text from page(s) from 1 to " & Data(3) & "."
            ElseIf Data(3) = "*" Then
                message = "Extracting text from pages " & Data(2) & " to end of document"
            Else
                message = "Extracting text from pages " & Data(2) & " to " & Data(3) & "."
            End If

            LogMessage("modPDFExtractText:RunPDFExtractText - " & message, LogMessageEnum.eNormal, gAutoLog, False)

            _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
            ' A start page of 0 is treated as page 1, so "0" and "1" extract the same range.
            If PageFrom = 0 Then
                PageFrom = 1
            End If
            If PageTo = 0 Then
                PageTo = _PDFDocument.PagesCount
            End If
            Dim Layout As PDFTech.LayoutType
            ' Matching is exact and case-sensitive, so any other text, including an empty entry,
            ' selects top-to-bottom layout.
            Select Case Data(8)
                Case "Only Original"
                    Layout = PDFTech.LayoutType.Original
                Case "Don't Change Position"
                    Layout = PDFTech.LayoutType.DontChangePosition
                Case Else
                    Layout = PDFTech.LayoutType.Set_top_to_bottom
            End Select

            AllText = _PDFDocument.ExtractText(PageFrom, PageTo, Layout)
            _PDFDocument.Close()
            ' The count is PageTo - PageFrom + 1. Pages 3 to 5 give 3 and a single page gives 1. A
            ' start past the end, such as 5 to 3, gives -1, which logs the warning.
            If PageTo - PageFrom + 1 = 1 Then
                LogMessage("modPDFExtractText:RunPDFExtractText - 1 page was processed - extracted " & GetTextLength(AllText).ToString() & " characters", LogMessageEnum.eNormal, gAutoLog, False)
            ElseIf PageTo - PageFrom + 1 > 1 Then
                LogMessage("modPDFExtractText:RunPDFExtractText - " & (PageTo - PageFrom + 1).ToString() & " pages processed - extracted " & AllText.Length.ToString() & " characters", LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage("modPDFExtractText:RunPDFExtractText - Error - Page(s) not processed", LogMessageEnum.eWarning, gAutoLog, False)
            End If

            ' The flags are the "true"/"false" the setup dialog writes. Both saves can run for one
            ' extraction.
            If Data(4) = "true" Then
                ' The variable name is read from orgData rather than from Data.
                Save2Variable(orgData(5), AllText)
                LogMessage("modPDFExtractText:RunPDFExtractText(""" & orgData(5) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            End If

            If Data(6) = "true" Then
                ' WriteAllText creates the file at entry 7 or overwrites it.
                File.WriteAllText(Data(7), AllText)
                LogMessage("modPDFExtractText:RunPDFExtractText(""" & Data(7) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            End If

            LogMessage("modPDFExtractText:RunPDFExtractText - Done", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("modPDFExtractText:RunPDFExtractText - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
            Try
                ' Nothing closes the document on failure; Abort is attempted instead. The inner
                ' Try also absorbs the failure when the exception came before the document was
                ' created and _PDFDocument is still Nothing.
                _PDFDocument.Abort()
            Catch eex As Exception
            End Try
            Exit Sub
        End Try

    End Sub

    Friend Function ConcatText(text1 As Object, text2 As Object, text3 As Object) As Object
        Return DirectCast(text1, String) & DirectCast(text2, String) & DirectCast(text3, String)
    End Function

    ''' <summary>
    ''' Casts both values to String; binary compare makes case significant, and text compare ignores
    ''' it.
    ''' </summary>
    Friend Function CompareTextValues(text1 As Object, text2 As Object, ignoreCase As Boolean) As Integer
        Return StrComp(DirectCast(text1, String), DirectCast(text2, String), If(ignoreCase, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Function GetTextLength(text As Object) As Integer
        Return DirectCast(text, String).Length
    End Function
End Module
