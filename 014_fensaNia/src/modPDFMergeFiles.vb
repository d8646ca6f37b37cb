Option Strict Off
Option Explicit On

Module modPDFMergeFiles

    ''' <summary>
    ''' Data(1) holds the source PDFs, one per line (Chr(10)); their pages are written in that order to
    ''' Data(2).
    ''' </summary>
    Friend Sub RunPDFMergeFiles(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFDocument = Nothing

        Try
            LogMessage("modPDFMergeFiles:RunPDFMergeFiles - Output File : " & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
            _PDFDocument = New PDFTech.PDFDocument(Data(2))
            ' Remove all pages
            _PDFDocument.Pages.Delete(_PDFDocument.CurrentPage)
            ' Empty lines, such as the one after the last name, are skipped.
            For Each source As String In Split(Data(1), Chr(10))
                If source.Trim <> "" Then
                    LogMessage("modPDFMergeFiles:RunPDFMergeFiles - Adding " & source.Trim, LogMessageEnum.eNormal, gAutoLog, False)
                    _PDFDocument.LoadPdf(source.Trim, "")
                End If
            Next
            _PDFDocument.Save()
            LogMessage("modPDFMergeFiles:RunPDFMergeFiles - " & _PDFDocument.Pages.Count.ToString() & " pages written", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("modPDFMergeFiles:RunPDFMergeFiles - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
            Try
                _PDFDocument.Abort()
            Catch eex As Exception
            End Try
        End Try

    End Sub

End Module
