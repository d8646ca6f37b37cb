Option Strict Off
Option Explicit On

Module modPDFGetNumPages

    ''' <summary>
    ''' Data(1) is the source PDF; its page count goes into the variable named by orgData(2), when one
    ''' was picked.
    ''' </summary>
    Friend Sub RunPDFGetNumPages(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFOperation = Nothing

        Try
            LogMessage("modPDFGetNumPages:RunPDFGetNumPages - Source File : " & Data(1) & ".", LogMessageEnum.eNormal, gAutoLog, False)
            _PDFDocument = New PDFTech.PDFOperation(Data(1), "")
            Dim PagesCount As Integer = _PDFDocument.PagesCount
            _PDFDocument.Close()
            LogMessage("modPDFGetNumPages:RunPDFGetNumPages - " & PagesCount.ToString() & " pages", LogMessageEnum.eNormal, gAutoLog, False)

            If orgData(2) <> "" Then
                Save2Variable(orgData(2), PagesCount.ToString())
                LogMessage("modPDFGetNumPages:RunPDFGetNumPages(""" & orgData(2) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            End If
        Catch ex As Exception
            LogMessage("modPDFGetNumPages:RunPDFGetNumPages - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
        End Try

    End Sub

End Module
