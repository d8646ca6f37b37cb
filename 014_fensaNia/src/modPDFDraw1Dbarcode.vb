''' <summary>
''' Stamps a one-dimensional barcode onto selected pages of a new PDF file, optionally built from a
''' template PDF, with every setting taken by position from the string array Data. Page size,
''' orientation and margins are parsed first, then the document is created and the template loaded,
''' then a barcode object is chosen by the type name in Data(5) and configured through late binding.
''' Only if the library reports the barcode valid is it drawn on the matching pages and the file
''' saved; otherwise the document is aborted. Any exception is logged and the document is aborted,
''' with no error returned to the caller.
''' </summary>
Module modPDFDraw1Dbarcode

    Friend Sub RunPDFDraw1Dbarcode(ByVal Data() As String, ByVal orgData() As String)
        ' The license key is set on the shared library property before any PDFDocument is
        ' constructed, so it applies to the document created below.
        PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"
        Dim aPDF As PDFTech.PDFDocument = Nothing
        Dim lOutput As PDFTech.PDFCreationOptions
        Try
            'Anzeige<command>PDFDraw1Dbarcode|PDFTemplName|PDFOutFile|barcodetype|barcode|txtFont|bold|vpos|hpos|showText|PageDefinition|PageWidthMM|PageHeightMM|PageOrientation|Margin|xTiff</command>
            Call LogMessage("CALLED 1D-BARCODE DRAWING [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog, False)
            If Data(4) = "0" Then Data(4) = "all" ' the dialog's "0 = all pages"
            ' Any explicit page list is wrapped in semicolons so the page loop can match whole
            ' numbers only; for example "3" becomes ";3;" and "2;4" becomes ";2;4;", while "all"
            ' and "last" stay as keywords.
            If Data(4) <> "all" And Data(4) <> "last" Then Data(4) = ";" & Data(4) & ";"
            Call LogMessage("USING FONT: " & Data(5), LogMessageEnum.eNormal, gAutoLog, False)
            ' Removes every occurrence of the given character from the barcode text before it is
            ' logged and passed to the barcode constructor.
            Data(3) = Data(3).Replace("­", "")
            Call LogMessage("BARCODE TEXT: " & Data(3), LogMessageEnum.eNormal, gAutoLog, False)
            lOutput = New PDFTech.PDFCreationOptions
            ' Millimetres are set first so that the page width, height and margin values parsed
            ' below are read in that unit.
            lOutput.UnitOfMeasure = PDFTech.UnitOfMeasure.uomMillimeter
            ' Data(12) must be a member name of PDFPageSize; an unknown name makes Enum.Parse
            ' throw, which goes to the Catch block before any document exists.
            lOutput.PageSize = [Enum].Parse(GetType(PDFTech.PDFPageSize), Data(12))
            Call LogMessage("PAGE FORMAT: " & Data(12), LogMessageEnum.eNormal, gAutoLog, False)
            ' Width and height from Data(13) and Data(14) are only read for the "Custom" size; for
            ' named sizes those fields are ignored.
            If Data(12) = "Custom" Then
                lOutput.PageWidth = Double.Parse(Data(13))
                lOutput.PageHeight = Double.Parse(Data(14))
                Call LogMessage("PAGE WIDTH: " & Data(13), LogMessageEnum.eNormal, gAutoLog, False)
                Call LogMessage("PAGE HEIGHT: " & Data(14), LogMessageEnum.eNormal, gAutoLog, False)
            End If
            ' Only the exact text "Portrait" selects portrait; any other value, including an empty
            ' string, gives landscape.
            Select Case Data(15)
                Case "Portrait"
                    lOutput.PageOrientation = PDFTech.PDFPageOrientation.poPortrait
                    Call LogMessage("PAGE ORIENTATION: Portrait", LogMessageEnum.eNormal, gAutoLog, False)
                Case Else
                    lOutput.PageOrientation = PDFTech.PDFPageOrientation.poLandscape
                    Call LogMessage("PAGE ORIENTATION: Landscape", LogMessageEnum.eNormal, gAutoLog, False)
            End Select
            ' The one margin value in Data(16) is applied to all four sides, so a value of 10
            ' gives a 10 mm margin everywhere.
            lOutput.TopMargin = Double.Parse(Data(16))
            lOutput.LeftMargin = Double.Parse(Data(16))
            lOutput.BottomMargin = Double.Parse(Data(16))
            lOutput.RightMargin = Double.Parse(Data(16))
            Call LogMessage("PAGE MARGIN °: " & Data(16), LogMessageEnum.eNormal, gAutoLog, False)
            ' Data(2) is the output path given to the constructor; the later Save writes to it,
            ' and Abort discards the document without saving.
            aPDF = New PDFTech.PDFDocument(Data(2), lOutput) 'New output file
            If Data(1) <> "" Then 'Load template?
                ' When a template path is given, the document's current page is deleted before the
                ' template is loaded, so the page loop below runs over the loaded pages.
                aPDF.Pages.Delete(aPDF.CurrentPage)
                aPDF.LoadPdf(Data(1), "")
            End If
            ' Declared as Object so that the many barcode classes can share one variable and the
            ' property sets below are resolved at run time; an unmatched type name leaves it
            ' Nothing, and the first member access then throws into the Catch block.
            Dim a1DBarcode As Object
            a1DBarcode = Nothing
            Select Case Data(5)
                Case "AustraliaPost"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.AustraliaPost(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Codabar"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Codabar(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Code-128"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Code_128(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                    ' Code-128 and Swiss Post Parcel are the only types given an explicit
                    ' automatic checksum style; all others keep the library default.
                    a1DBarcode.Checksumstyle = PDFTech.Barcodes.Code128.cs128Auto
                Case "Code-11"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Code11(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Code-32 or Italian Pharmacode"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Code32(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Code 39"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Code39(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Code-93"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Code93(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Deutsche Post - Identcode"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.DeutschePostIdentcode(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Deutsche Post - Leitcode"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.DeutschePostLeitcode(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "EAN-13"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Ean13(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "EAN-8"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Ean8(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Industrial 2 of 5"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Industrial2of5(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Intelligent Mail"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.IntelligentMail(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Interleaved 2 of 5"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Interleaved2of5(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "ISBN"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Isbn(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "ISMN"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Ismn(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "ISSN"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Issn(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "ITF14"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Itf14(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "JAN-13"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Jan13(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "JAN-8"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Jan8(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "KIX"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Kix(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "MSI"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Msi(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Numly Number"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.NumlyNumber(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "OPC"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Opc(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Pharmacode"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Pharmacode(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Planet"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Planet(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Postnet"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Postnet(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "PZN"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Pzn(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Royal Mail (UK) Code"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.RoyalMail(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "SCC-14 Shipping Code"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Scc14(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Singapore Post (4-State)"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.SingaporePost(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "SSCC-18"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Sscc18(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "Swiss Post Parcel"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.SwissPostParcel(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                    a1DBarcode.Checksumstyle = PDFTech.Barcodes.Code128.cs128Auto
                Case "Telepen (Alpha)"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Telepen(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "UCC/EAN-128"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UccEan128(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "UPC-E"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.Upc_E(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "UPC-A"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UpcA(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "USPS FIM"
                    ' USPS FIM and Horizontal Bars take an integer instead of text plus unit, so
                    ' Data(3) must convert with CInt; text such as "A1" throws
                    ' InvalidCastException into the Catch block.
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UspsFim(CInt(Data(3)))
                Case "USPS Horizontal Bars"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UspsHorizontalBars(CInt(Data(3)))
                Case "USPS Pic UCC/EAN-128"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UspsPicUccEan128(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "USPS Sack Label"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UspsSackLabel(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
                Case "USPS Tray Label"
                    a1DBarcode = New PDFTech.Barcodes.Barcode1D.UspsTrayLabel(Data(3), PDFTech.UnitOfMeasure.uomMillimeter)
            End Select
            With a1DBarcode
                ' The unit is set again on the object, which also covers the two USPS types whose
                ' constructors take no unit.
                .unitofmeasure = PDFTech.UnitOfMeasure.uomMillimeter
                ' CType from String to Boolean accepts "True" or "False" and numeric strings,
                ' where "0" is False and any other number True; anything else throws.
                .showtext = CType(Data(17), Boolean)
                ' An empty height or scale field leaves the library's default for that property.
                If Data(6) <> "" Then
                    .Barheight = Double.Parse(Data(6))
                    Call LogMessage("BARCODE HEIGHT: " & Data(6), LogMessageEnum.eNormal, gAutoLog, False)
                End If
                If Data(7) <> "" Then
                    .Scale = Double.Parse(Data(7))
                    Call LogMessage("BARCODE WIDTH (scaling): " & Data(7), LogMessageEnum.eNormal, gAutoLog, False)
                End If
                ' Bearer bars are only configured when Data(5) matches one of these exact names;
                ' every other type keeps its default bearer settings and Data(10) and Data(11) are
                ' ignored.
                Select Case Data(5)
                    Case "Code 39", "Code-93", "Code-32 or Italian Pharmacode", "Code-128", "Code-11", _
                    "DeutschePost Leitcode", "DeutschePost Identcode", "Industrial-2-of-5", _
                    "Interleaved 2-of-5", "MSI", "KIX", "Planet", "Postnet", "RoyalMail"
                        ' Data(10) must be a member name of BearerBarStyle, otherwise Enum.Parse
                        ' throws into the Catch block.
                        .BearerBarStyle = [Enum].Parse(GetType(PDFTech.Barcodes.BearerBarStyle), Data(10))
                        Call LogMessage("BARCODE BEARER BARS STYLE: " & Data(10), LogMessageEnum.eNormal, gAutoLog, False)
                        If Data(11) <> "" Then
                            .Bearerbarwidth = Double.Parse(Data(11))
                            Call LogMessage("BARCODE BEARER BAR WIDTH: " & Data(11), LogMessageEnum.eNormal, gAutoLog, False)
                        End If
                End Select

            End With
            Call LogMessage("BARCODE NAME: " & _
            a1DBarcode.ToString, LogMessageEnum.eNormal, gAutoLog, False)
            Call LogMessage("BARCODE TYPE: " & _
            a1DBarcode.Name.ToString, LogMessageEnum.eNormal, gAutoLog, False)
            ' IsValid is the library's own check of the text against the chosen symbology, and it
            ' alone decides between saving and aborting the file.
            If a1DBarcode.IsValid Then
                Call LogMessage("BARCODE POSITION: " & Data(9) & " x " & Data(8), LogMessageEnum.eNormal, gAutoLog, False)
                ' The loop index is zero-based while page numbers in the selection are one-based;
                ' with a list of ";2;4;" and four pages, j = 1 and j = 3 match and the other pages
                ' are skipped.
                For j As Integer = 0 To aPDF.Pages.Count - 1
                    ' "all" is every page, "last" the last; else the list was wrapped in
                    ' semicolons above, so "1", "1;3" and ";1;3;" all match their pages.
                    If Data(4) = "all" Or (Data(4) = "last" And j = aPDF.Pages.Count - 1) Or Data(4).Contains(";" & (j + 1).ToString & ";") Then
                    ' Data(8) and Data(9) are passed as the two position arguments, in
                    ' millimetres, and the page body is cast to Canvas to reach Add1DBarcode.
                    Call CType(aPDF.Pages(j).Body, PDFTech.Canvas).Add1DBarcode(a1DBarcode, Double.Parse(Data(8)), Double.Parse(Data(9)))
                    Call LogMessage("BARCODE STAMPED ON PAGE: " & (j + 1).ToString, LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Next
                ' The file is written once, after all selected pages have been stamped; if no page
                ' number matched, it is saved without any barcode.
                aPDF.Save()
            Else
                Call LogMessage("ERROR: Cannot draw 1D Barcode. Aborting...", LogMessageEnum.eError, True, False)
                aPDF.Abort()
            End If
            Call LogMessage("1D BARCODE SUCCESSFULLY DRAWING", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            ' gCommandName and the message text go into the error log, while the exception itself
            ' is not passed on to the caller.
            Call LogMessage("ERROR on " & gCommandName & " command [DETAIL: " & ex.Message, LogMessageEnum.eError, True, False)
            ' The nested Try covers failures that happened before aPDF was assigned, where Abort
            ' would throw a NullReferenceException, and any error raised by Abort itself; both are
            ' swallowed.
            Try
                aPDF.Abort()
            Catch ex1 As Exception

            End Try
            Exit Sub
        End Try
    End Sub

End Module
