' Fills AcroForm text fields of a PDF from a packed field list and saves it with the fields
' flattened. A new document is built from entry 2, its current page is removed, and the PDF in
' entry 1 is loaded into it. Fields are then set by name through the helpers at the bottom.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO

Module modPDFFillAcroForm

    ''' <summary>
    ''' Data(1) is the PDF that gets loaded and Data(2) goes to the constructor. Data(3) holds the
    ''' fields as the setup dialog writes them: name, tab (the separator) and value, then ";".
    ''' </summary>
    Friend Sub RunPDFFillAcroForm(ByVal Data() As String, ByVal orgData() As String)

        Dim _PDFDocument As PDFTech.PDFDocument = Nothing

        PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"

        Try
            LogMessage("modPDFFillAcroForm:RunPDFFillAcroForm(""" & Data(1) & """)", LogMessageEnum.eNormal, gAutoLog, False)
            _PDFDocument = New PDFTech.PDFDocument(Data(2))
            ' The deletion happens before LoadPdf, so it acts on the newly constructed document
            ' rather than on the loaded pages.
            _PDFDocument.Pages.Delete(GetCurrentPage(_PDFDocument))
            _PDFDocument.LoadPdf(Data(1), "")
            Dim line As String
            ' For "Name<tab>Ann;City<tab>Oslo;" the loop sets Name to Ann and City to Oslo,
            ' skipping the empty piece after the last ";" and any entry with an empty name. An
            ' entry without a tab has no index 1 and raises an exception, which ends the fill
            ' without saving.
            For Each line In Split(Data(3), ";", -1, CompareMethod.Text)
                If Not line = "" Then
                    If CompareFieldName(Split(line, vbTab, -1, CompareMethod.Text)(0), "", False) <> 0 Then
                        LogMessage(Split(line, vbTab, -1, CompareMethod.Text)(0) & " to " & Split(line, vbTab, -1, CompareMethod.Text)(1), LogMessageEnum.eNormal, gAutoLog, False)
                        ' TryCast yields Nothing when the field is not a PDFEdit, and setting Text
                        ' on Nothing throws, so control goes to the Catch block.
                        TryCast(GetFormField(_PDFDocument.AcroForm.Fields, Split(line, vbTab, -1, CompareMethod.Text)(0)), PDFTech.PDFEdit).Text = Split(line, vbTab, -1, CompareMethod.Text)(1)
                    End If
                End If
            Next
            ' Flattening is requested only after every value has been set, just before Save.
            _PDFDocument.AcroForm.FlattenFormFields = True
            _PDFDocument.Save()
            LogMessage("Done", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("modPDFFillAcroForm:RunPDFFillAcroForm - ERROR - " & gCommandName & vbCrLf & ex.Message(), LogMessageEnum.eError, True, False)
            Try
                _PDFDocument.Abort()
            Catch eex As Exception

            End Try
            Exit Sub
        End Try

    End Sub

    Friend Function GetCurrentPage(doc As Object) As Object
        Return DirectCast(doc, PDFTech.PDFDocument).CurrentPage
    End Function

    Friend Function CompareFieldName(text1 As Object, text2 As Object, ignoreCase As Boolean) As Integer
        Return StrComp(DirectCast(text1, String), DirectCast(text2, String), If(ignoreCase, CompareMethod.Text, CompareMethod.Binary))
    End Function

    Friend Function GetFormField(fields As Object, name As Object) As Object
        Return DirectCast(fields, PDFTech.PDFControls).Item(DirectCast(name, String))
    End Function
End Module
