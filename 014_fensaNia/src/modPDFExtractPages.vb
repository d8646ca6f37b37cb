' Splits pages out of a PDF into separate one-page files, driven by a string array. Entry 1 is the
' PDF opened, entry 2 supplies the output folder and base name, and entry 3 holds the page
' selection. The selection is a comma list, "*" for every page, or a single number, and each
' chosen page n is written to "<folder>\<base> - n.pdf". Before every extraction the current
' operation is closed and the source reopened. Small helpers below wrap the library calls and path
' functions behind Object parameters.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Module modPDFExtractPages

    Friend Sub RunPDFExtractPages(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFOperation = Nothing

        PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"

        Try
            LogMessage("modPDFExtractPages:RunPDFExtractPages(""SourcePDF: " & Data(3) & """, Save As: """ & Data(1) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            ' An empty selection falls back to page 2, so the single-page branch below handles it.
            If Data(3) = "" Then
                Data(3) = "2"
            End If
            _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
            Dim PagesCount As Integer = _PDFDocument.PagesCount

            ' A comma anywhere selects the list form, so "4," extracts just page 4, and empty
            ' entries such as the one after a trailing comma are skipped. With entry 2
            ' "C:\out\report.pdf" and selection "3,5", the files "C:\out\report - 3.pdf" and
            ' "C:\out\report - 5.pdf" are written.
            If ContainsText(Data(3), ",") Then
                For index As Integer = 0 To Data(3).Split(","c).Length - 1
                    If Not Data(3).Split(","c)(index) = "" Then
                        LogMessage("Extracting page " & CInt(Data(3).Split(","c)(index)).ToString() & " to " & Path.GetDirectoryName(Data(2)) & "\" & GetFileTitle(Data(2)) & " - " & CInt(Data(3).Split(","c)(index)).ToString() & ".pdf", LogMessageEnum.eNormal, gAutoLog, False)
                        ' Each page is taken from a newly opened operation on the source, and the
                        ' previous operation is closed first.
                        _PDFDocument.Close()
                        _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
                        _PDFDocument.ExtractPage(Path.GetDirectoryName(Data(2)) & "\" & GetFileTitle(Data(2)) & " - " & CInt(Data(3).Split(","c)(index)).ToString() & ".pdf", CInt(Data(3).Split(","c)(index)))
                    End If
                Next
            ElseIf Data(3) = "*" Then
                ' PagesCount was read once from the first opening, so pages 1 through that count
                ' are written.
                For index As Integer = 1 To PagesCount
                    LogMessage("Extracting page " & index.ToString() & " to " & Path.GetDirectoryName(Data(2)) & "\" & Path.GetFileNameWithoutExtension(Data(2)) & " - " & index.ToString() & ".pdf", LogMessageEnum.eNormal, gAutoLog, False)
                    _PDFDocument.Close()
                    _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
                    _PDFDocument.ExtractPage(GetFolderName(Data(2)) & "\" & GetFileTitle(Data(2)) & " - " & index.ToString() & ".pdf", index)
                Next
            Else
                LogMessage("Extracting page " & Data(3) & " to " & Path.GetDirectoryName(Data(2)) & "\" & Path.GetFileNameWithoutExtension(Data(2)) & " - " & Data(3) & ".pdf", LogMessageEnum.eNormal, gAutoLog, False)
                ClosePdfOperation(_PDFDocument)
                _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
                ' Integer.Parse rejects anything that is not a plain integer, and that failure
                ' sends control to the Catch block.
                ExtractPdfPage( _
                    _PDFDocument,
                    Path.GetDirectoryName(Data(2)) & "\" & Path.GetFileNameWithoutExtension(Data(2)) & " - " & Data(3) & ".pdf",
                    Integer.Parse(Data(3)))
            End If

            LogMessage("DONE", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            ' Errors are logged with True as the third argument instead of gAutoLog. Abort is then
            ' attempted and its own failure is swallowed. Exit Sub still runs the Finally block,
            ' so Close follows Abort.
            LogMessage("modPDFExtractPages:MAIN - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
            Try
                AbortPdfOperation(_PDFDocument)
            Catch eex As Exception

            End Try
            Exit Sub
        Finally
            ' Close runs after both success and failure, but only when an operation was created.
            If _PDFDocument IsNot Nothing Then
                ClosePdfOperation(_PDFDocument)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Casts both arguments to String and uses String.Contains, an ordinal, case-sensitive test.
    ''' </summary>
    Friend Function ContainsText(text As Object, part As Object) As Boolean
        Return DirectCast(text, String).Contains(DirectCast(part, String))
    End Function

    Friend Function GetFileTitle(fileName As Object) As Object
        Return Path.GetFileNameWithoutExtension(DirectCast(fileName, String))
    End Function

    Friend Function GetFolderName(fileName As Object) As Object
        Return Path.GetDirectoryName(DirectCast(fileName, String))
    End Function

    ''' <summary>
    ''' These wrappers cast the Object argument back to PDFTech.PDFOperation, so any other type
    ''' raises InvalidCastException.
    ''' </summary>
    Friend Sub ClosePdfOperation(pdfOperation As Object)
        DirectCast(pdfOperation, PDFTech.PDFOperation).Close()
    End Sub

    Friend Sub ExtractPdfPage(pdfOperation As Object, fileName As Object, pageNumber As Integer)
        DirectCast(pdfOperation, PDFTech.PDFOperation).ExtractPage(DirectCast(fileName, String), pageNumber)
    End Sub

    Friend Sub AbortPdfOperation(pdfOperation As Object)
        DirectCast(pdfOperation, PDFTech.PDFOperation).Abort()
    End Sub

End Module
