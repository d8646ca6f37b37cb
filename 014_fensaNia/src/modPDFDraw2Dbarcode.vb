' Stamps one 2D barcode onto chosen pages of a PDF, driven by positional fields in the Data array.
' Page options come from Data(5) to Data(9), and the output document is named by Data(2). That
' document can take the pages of the file in Data(1) in place of its blank page. The barcode type
' in Data(12) picks a class and its settings from Data(13) and Data(14). A barcode that validates
' is placed at Data(10) and Data(11) on the pages matched by Data(4) and the document is saved; an
' invalid barcode or any exception aborts the document.
Imports PDFTech
Imports PDFTech.Barcodes

Module modPDFDraw2Dbarcode
    ''' <summary>
    ''' Data is changed in place (Data(4) gets quoted, Data(3) has its escapes replaced), so the
    ''' caller's array holds these values afterwards. Indexes up to 14 are read for some barcode
    ''' types, so a shorter array throws inside the Try and is logged by the Catch.
    ''' </summary>
    Friend Sub RunPDFDraw2Dbarcode(ByVal Data As String(), ByVal orgData As String())
        Dim PDF As PDFDocument = Nothing

        PDFDocument.License = "(PDF_LICENSE_KEY_PLACEHOLDER)"
        Try
            ' Informative
            LogMessage("RunPDFDraw2Dbarcode:Start Data=" & Data(2) & " - Template=", LogMessageEnum.eNormal, gAutoLog, False)

            ' A page number is quoted so that it matches as a whole below; First and Last stay as they are
            If Data(4) <> "First" And Data(4) <> "Last" Then Data(4) = """" & Data(4) & """"

            ' Informative
            LogMessage("barcodeType: " & Data(12), LogMessageEnum.eNormal, gAutoLog, False)

            ' build up barcode text
            Data(3) = Data(3).Replace("\\n", vbLf)
            ' Informative
            LogMessage("Barcode text= " & Data(3), LogMessageEnum.eNormal, gAutoLog, False)

            'New options
            Dim PDFOptions As New PDFTech.PDFCreationOptions
            ' With millimetres set here, the custom page size, the margins and the barcode
            ' position parsed below are all in millimetres.
            PDFOptions.UnitOfMeasure = PDFTech.UnitOfMeasure.Millimeter

            ' Enum.Parse is case-sensitive here and throws ArgumentException for a name that is
            ' not a PDFPageSize member, which sends control to the Catch.
            PDFOptions.PageSize = [Enum].Parse(GetType(PDFTech.PDFPageSize), Data(5))
            LogMessage("Pagesize " & Data(5), LogMessageEnum.eNormal, gAutoLog, False)
            ' Data(6) and Data(7) are read only for the exact value "Custom"; named sizes ignore
            ' them.
            If Data(5) = ("Custom") Then
                PDFOptions.PageWidth = Double.Parse(Data(6))
                PDFOptions.PageHeight = Double.Parse(Data(7))
                LogMessage("Pagewidth " & Data(6), LogMessageEnum.eNormal, gAutoLog, False)
                LogMessage("PageHeight " & Data(7), LogMessageEnum.eNormal, gAutoLog, False)
            End If
            ' Any value other than exactly "Landscape", including an empty string, gives portrait.
            Select Case Data(8)
                Case "Landscape"
                    PDFOptions.PageOrientation = PDFTech.PDFPageOrientation.Landscape
                    LogMessage("PageOrientation Landscape", LogMessageEnum.eNormal, gAutoLog, False)
                Case Else
                    PDFOptions.PageOrientation = PDFTech.PDFPageOrientation.Portrait
                    LogMessage("PageOrientation Portrait", LogMessageEnum.eNormal, gAutoLog, False)
            End Select

            ' One value sets all four margins. Double.Parse follows the current culture, so the
            ' decimal separator in Data(9), Data(10) and Data(11) must match it.
            PDFOptions.TopMargin = Double.Parse(Data(9))
            PDFOptions.LeftMargin = Double.Parse(Data(9))
            PDFOptions.BottomMargin = Double.Parse(Data(9))
            PDFOptions.RightMargin = Double.Parse(Data(9))
            LogMessage("Margins= " & Data(9), LogMessageEnum.eNormal, gAutoLog, False)

            ' Create Doc
            PDF = New PDFDocument(Data(2), PDFOptions)
            ' An empty Data(1) keeps the new document's single blank page as the page to stamp;
            ' otherwise that page is deleted first, so the result holds only the loaded pages.
            If Data(1) <> "" Then
                PDF.Pages.Delete(PDF.CurrentPage)
                PDF.LoadPdf(Data(1), "")
            End If

            ' Create barcode
            Dim innerBarcode As Object = Nothing
            ' innerBarcode is an Object so each branch can store a different barcode class and set
            ' its properties by late binding; a wrong property name or value fails only at run
            ' time.
            Select Case Data(12)
                Case "Aztec"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.AztecCode(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    ' Layer count is optional for Aztec; an empty Data(13) keeps the library's
                    ' default.
                    If Data(13) <> "" Then
                        innerBarcode.LayerCount = Double.Parse(Data(13))
                        LogMessage("Layercount= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                Case "Code 16k"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.Code16k(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    ' Code 16k always parses Data(13) as a Code16kMode name, so an empty value
                    ' throws.
                    innerBarcode.Mode = CType([Enum].Parse(GetType(PDFTech.Barcodes.Code16kMode), Data(13)), PDFTech.Barcodes.Code16kMode)
                    LogMessage("Mode= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)

                Case "Compact PDF417"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.CompactPdf417(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    If Data(13) <> "" Then
                        innerBarcode.Columns = Double.Parse(Data(13))
                        LogMessage("Columns= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                Case "Data Matrix"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.DataMatrix(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    ' Data Matrix, QR Code and Semacode always read both Data(13) as a height and
                    ' Data(14) as an encoding name; either one empty throws.
                    innerBarcode.Height = Double.Parse(Data(13))
                    LogMessage("Height= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    innerBarcode.Encoding = CType([Enum].Parse(GetType(PDFTech.Barcodes.DataMatrixEncoding), Data(14)), PDFTech.Barcodes.DataMatrixEncoding)
                    LogMessage("Encoding= " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)

                Case "Macro PDF417"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.MacroPdf417(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    If Data(13) <> "" Then
                        innerBarcode.Columns = Double.Parse(Data(13))
                        LogMessage("Columns= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                Case "Micro PDF417"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.MicroPdf417(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    If Data(13) <> "" Then
                        innerBarcode.Columns = Double.Parse(Data(13))
                        LogMessage("Columns= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    If Data(14) <> "" Then
                        ' The level is parsed as a Double and late binding converts it to the
                        ' property's own type on assignment.
                        innerBarcode.ErrorCorrectionLevel = Double.Parse(Data(14))
                        LogMessage("ErrorCorrectionLevel= " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                Case "PDF417"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.PDF417(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    If Data(13) <> "" Then
                        innerBarcode.Columns = Double.Parse(Data(13))
                        LogMessage("Columns= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    If Data(14) <> "" Then
                        innerBarcode.ErrorCorrectionLevel = Double.Parse(Data(14))
                        LogMessage("Error Correction Level= " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                Case "QR Code"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.QRCode(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    innerBarcode.Height = Double.Parse(Data(13))
                    LogMessage("Height= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    innerBarcode.Encoding = CType([Enum].Parse(GetType(PDFTech.Barcodes.QRCodeEncoding), Data(14)), PDFTech.Barcodes.QRCodeEncoding)
                    LogMessage("Encoding= " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)

                Case "Semacode"
                    innerBarcode = New PDFTech.Barcodes.Barcode2D.Semacode(Data(3), PDFTech.UnitOfMeasure.Millimeter)
                    innerBarcode.Height = Double.Parse(Data(13))
                    LogMessage("Height= " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                    ' Semacode takes its encoding from the DataMatrixEncoding names.
                    innerBarcode.Encoding = CType([Enum].Parse(GetType(PDFTech.Barcodes.DataMatrixEncoding), Data(14)), PDFTech.Barcodes.DataMatrixEncoding)
                    LogMessage("Encoding= " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)
                Case Else
                    LogMessage("Wrong barcode type! Valid types are: Aztec - Code 16k - Compact PDF417 - Data Matrix - Macro PDF417 - Micro PDF417 - PDF417 - QR Code - Semacode", LogMessageEnum.eWarning, gAutoLog, False)
                    ' This returns before any page is stamped, and neither Save nor Abort is
                    ' called on the document.
                    Exit Sub
            End Select

            ' Add barcodes
            If innerBarcode.Validate Then
                LogMessage("PageList=" & Data(11) + " BarcodeLeftMargin=" & Data(10), LogMessageEnum.eNormal, gAutoLog, False)

                For n As Int32 = 0 To PDF.Pages.Count - 1
                    ' First is the first page, Last the last; else a page matches when its number
                    ' appears wrapped in quotes. For example, "2" was quoted above to become "\"2\"",
                    ' which matches only the second page (n = 1).
                    If (Data(4) = "First" And n = 0) Or (Data(4) = "Last" And n = PDF.Pages.Count - 1) Or Data(4).Contains("""" & (n + 1).ToString & """") Then
                        ' The one barcode object is added to every matching page, with Data(10)
                        ' and Data(11) as the two position arguments.
                        PDF.Pages(n).Body.Add2DBarcode(CType(innerBarcode, PDFTech.Barcodes.Barcode2D.PDFBarcode2D), Double.Parse(Data(10)), Double.Parse(Data(11)))
                        LogMessage("Barcode inserted in page " & (n + 1).ToString, LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Next
                'save
                PDF.Save()
            Else
                ' Passing True logs this error whatever gAutoLog holds; Abort then discards the
                ' document so no file is saved.
                LogMessage("Barcode is not valid.", LogMessageEnum.eError, True, False)
                PDF.Abort()
            End If
            ' Reached after both the save and the abort path.
            LogMessage("Finished.", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            ' Every exception from parsing, loading, building or saving ends here and is logged
            ' whatever gAutoLog holds.
            LogMessage("RunPDFDraw2Dbarcode: " & gCommandName & " error: " & ex.Message, LogMessageEnum.eError, True, False)
            ' The inner Try ignores any failure from Abort, including the NullReferenceException
            ' raised when the exception came before PDF was assigned.
            Try
                PDF.Abort()
            Catch
            End Try
        End Try
    End Sub

End Module
