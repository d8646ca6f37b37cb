Option Strict Off
Option Explicit On

Module modPDFRemovePages

    ''' <summary>
    ''' Data(1) is the source PDF, Data(2) the output and Data(3) the pages to remove, a comma list of
    ''' page numbers such as "1,2,5".
    ''' </summary>
    Friend Sub RunPDFRemovePages(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFDocument = Nothing

        Try
            LogMessage("modPDFRemovePages:RunPDFRemovePages(""" & Data(1) & """, Pages: """ & Data(3) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            _PDFDocument = New PDFTech.PDFDocument(Data(2))
            ' Remove all pages
            _PDFDocument.Pages.Delete(_PDFDocument.CurrentPage)
            _PDFDocument.LoadPdf(Data(1), "")
            ' The pages are found before any is removed, so each number means a page of the source.
            ' A number that is not a page makes CInt or the index throw and ends in the handler.
            Dim remove As New List(Of PDFTech.PDFPage)
            For Each page As String In Data(3).Split(","c)
                If page.Trim <> "" Then remove.Add(_PDFDocument.Pages(CInt(page) - 1))
            Next
            For Each page As PDFTech.PDFPage In remove
                _PDFDocument.Pages.Delete(page)
            Next
            _PDFDocument.Save()
            LogMessage("modPDFRemovePages:RunPDFRemovePages - " & remove.Count.ToString() & " pages removed", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("modPDFRemovePages:RunPDFRemovePages - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
            Try
                _PDFDocument.Abort()
            Catch eex As Exception
            End Try
        End Try

    End Sub

End Module
