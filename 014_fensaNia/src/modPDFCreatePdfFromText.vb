' Builds a PDF from plain text with the PDFTech library, taking the text either from a file or
' inline from the argument array. RunPDFCreatePdfFromText reads the output path, page size,
' orientation, font name and size, and one margin from fixed positions in Data. It writes the text
' into the current page body and saves the file. Any failure is logged as an error, and the
' document is aborted.
Imports fensaNia.modCommon

Module modPDFCreatePdfFromText

    Friend Sub RunPDFCreatePdfFromText(ByVal Data() As String, ByVal orgData() As String)

        ' The license is set before the PDFDocument is constructed further down.
        PDFTech.PDFDocument.License = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62956)

        ' Starts as Nothing so the Catch block can reach it; if the failure happens before
        ' construction, Abort throws and the inner Catch swallows it.
        Dim vPDFDocument As PDFTech.PDFDocument = Nothing

        Dim pdfCreationOptions As PDFTech.PDFCreationOptions
        Dim vText As String
        Dim vSW As IO.StreamReader

        Try

            vText = ""

            pdfCreationOptions = New PDFTech.PDFCreationOptions

            ' An empty margin gets a default so the Double.Parse calls below do not fail on "".
            If Data(9) = "" Then Data(9) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63006)

            ' Data(5) selects the source: the file named in Data(6), or the inline text in
            ' Data(4).
            If Data(5) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63014) Then
                LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63026) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63076) & Data(6) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63106), LogMessageEnum.eNormal, gAutoLog, False)
                vSW = New IO.StreamReader(Data(6), System.Text.Encoding.Default)
                Try
                    vText = vSW.ReadToEnd
                Finally
                    If Not vSW Is Nothing Then
                        vSW.Dispose()
                    End If
                End Try
            Else
                LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63118) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63168), LogMessageEnum.eNormal, gAutoLog, False)
                ' Inline text has one substring replaced by another before it is written.
                vText = Replace(Data(4), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63200), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63210))
            End If

            With pdfCreationOptions
                ' Enum.Parse is case-sensitive, so Data(2) must match a PDFPageSize member name
                ' exactly; an unknown name throws and lands in the outer Catch.
                .PageSize = [Enum].Parse(GetType(PDFTech.PDFPageSize), Data(2))
                ' Every other value of Data(3) gives Portrait.
                If Data(3) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63218) Then
                    .PageOrientation = PDFTech.PDFPageOrientation.Landscape
                Else
                    .PageOrientation = PDFTech.PDFPageOrientation.Portrait
                End If
                .UnitOfMeasure = PDFTech.UnitOfMeasure.Points
                ' Values are in points, so "36" gives a half-inch margin on all four sides;
                ' parsing follows the current culture's decimal separator.
                .TopMargin = Double.Parse(Data(9))
                .BottomMargin = Double.Parse(Data(9))
                .LeftMargin = Double.Parse(Data(9))
                .RightMargin = Double.Parse(Data(9))
            End With

            vPDFDocument = New PDFTech.PDFDocument(Data(1), pdfCreationOptions)

            vPDFDocument.AutoLaunch = False
            vPDFDocument.DocumentInfo.CreationDate = Now
            vPDFDocument.DocumentInfo.Author = gInfo.Company

            ' Set the current font for the document...
            vPDFDocument.CurrentPage.Body.SetActiveFont(Data(7), PDFTech.PDFFontStyles.NormalStyle, Double.Parse(Data(8)))

            ' Add some text
            vPDFDocument.CurrentPage.Body.AddText(vText)

            vPDFDocument.Save()
            ' Logs the character count of the text that was written.
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63240) & vText.Length.ToString & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63250), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63296), LogMessageEnum.eNormal, gAutoLog, False)

        Catch ex As Exception
            ' Errors are logged with True in the position where the normal messages pass gAutoLog.
            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63316) & gCommandName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(63346) & ex.Message, LogMessageEnum.eError, True, False)
            Try
                vPDFDocument.Abort() ' try never to leave the locked file open
            Catch exInner As Exception
            End Try
        End Try

    End Sub

End Module
