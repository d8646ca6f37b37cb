' One test per PDF command through the comClass as the hosts call it (dialog, Ok, run on its SetupData),
' each output read back with PdfPig (barcodes: pages drawn by ghostscript, read by zbarimg); then the error paths the commands share.
Imports UglyToad.PdfPig

Public Class CommandTests

    Friend Const Plugin As String = "ixvolorfensaNia.comClass"
    Private ReadOnly dir As String = NewDir()
    Private ReadOnly p As Object = NewPlugin(Plugin, dir)

    ' A PDF with one page per text, made with PdfPig's writer.
    Private Function Pdf(ByVal name As String, ParamArray pages() As String) As String
        Dim b As New Writer.PdfDocumentBuilder
        Dim font = b.AddStandard14Font(Fonts.Standard14Fonts.Standard14Font.Helvetica)
        For Each t As String In pages
            b.AddPage(Content.PageSize.A4).AddText(t, 12, New Core.PdfPoint(50, 700), font)
        Next
        File.WriteAllBytes(Path.Combine(dir, name), b.Build())
        Return Path.Combine(dir, name)
    End Function

    ' The text of each page of a PDF.
    Private Function Pages(ByVal file As String) As String()
        Using d As PdfDocument = PdfDocument.Open(file)
            Return d.GetPages().Select(Function(pg) pg.Text).ToArray()
        End Using
    End Function

    ' The pages (1,2,...) on which zbarimg reads the text, each page drawn by ghostscript.
    Private Function Stamped(ByVal file As String, ByVal text As String) As String
        Process.Start("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=pnggray -r150 -o " & dir & "/page%d.png " & file).WaitForExit()
        Dim found As New List(Of Integer)
        For n As Integer = 1 To Directory.GetFiles(dir, "page*.png").Length
            Using zbar As Process = Process.Start(New ProcessStartInfo("zbarimg", "-q --raw " & dir & "/page" & n & ".png") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                If zbar.StandardOutput.ReadToEnd().Trim() = text Then found.Add(n)
            End Using
        Next
        Return String.Join(",", found)
    End Function

    ' The dialog filled control by control (name, text, name, text ...).
    Private Shared Function Fill(ParamArray pairs() As String) As Action(Of Form)
        Return Sub(f)
                   For i As Integer = 0 To pairs.Length - 1 Step 2
                       Ctl(f, pairs(i)).Text = pairs(i + 1)
                   Next
               End Sub
    End Function

    ' Setup through the dialog, then the run on the data it saved; the run must succeed.
    Private Sub SetupAndRun(ByVal cmd As String, ByVal edit As Action(Of Form), Optional ByVal data As String = "", Optional ByVal vars As String = "")
        Run(p, cmd, Setup(p, cmd, data, edit, vars))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
    End Sub

    Private Function Variable(ByVal name As String) As String
        Return CStr(p.UserVarData(Array.IndexOf(CType(p.UserVarName, String()), name)))
    End Function

    <Fact>
    Public Sub Manager_ListsThePdfCommandsWithTheirIcons()
        Assert.Equal("PDFAddBookmarks,PDFAddWatermarkText,PDFCompareFiles,PDFCompress,PDFCreatePdfFromText,PDFDraw1Dbarcode," &
                     "PDFDraw2Dbarcode,PDFExtractPages,PDFExtractText,PDFFillAcroForm,PDFSplitPages,PDFGetNumPages,PDFMergeFiles,PDFRemovePages",
                     ListCommands(Plugin))
    End Sub

    <Fact>
    Public Sub AddBookmarks_TitleOverOneBookmarkPerPage()
        SetupAndRun("PDFAddBookmarks", Fill("txtSourcefile", Pdf("in.pdf", "one", "two"), "txtOutput", dir & "/out.pdf", "txtTitle", "Report", "txtBookmarkText", "Page "))
        Using d As PdfDocument = PdfDocument.Open(dir & "/out.pdf")
            Dim marks As Outline.Bookmarks = Nothing
            Assert.True(d.TryGetBookmarks(marks))
            Assert.Equal("Report", marks.Roots.Single.Title)
            Assert.Equal({"Page 1", "Page 2"}, marks.Roots.Single.Children.Select(Function(c) c.Title).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AddWatermarkText_StampsEveryPage()
        SetupAndRun("PDFAddWatermarkText", Fill("txtSourcefile", Pdf("in.pdf", "one", "two"), "txtOutput", dir & "/out.pdf", "txtWatermarkText", "DRAFT", "cmbFontName", "Arial"))
        Assert.All(Pages(dir & "/out.pdf"), Sub(t) Assert.Contains("DRAFT", t))
        Assert.StartsWith("two", Pages(dir & "/out.pdf")(1))
    End Sub

    <Fact>
    Public Sub CompareFiles_ReportsTheDifferingLines()
        SetupAndRun("PDFCompareFiles", Fill("txtSourcefile1", Pdf("a.pdf", "same", "alpha"), "txtSourcefile2", Pdf("b.pdf", "same", "beta"), "txtOutput", dir & "/diff.txt", "txtToPage", "0"))
        Dim report As String = File.ReadAllText(dir & "/diff.txt")
        Assert.Contains("alpha", report)
        Assert.Contains("beta", report)
        Assert.DoesNotContain("same", report)
    End Sub

    ' Lines that only the second text has are differences too.
    <Fact>
    Public Sub CompareFiles_ReportsLinesOnlyTheSecondFileHas()
        Dim b As New Writer.PdfDocumentBuilder
        Dim font = b.AddStandard14Font(Fonts.Standard14Fonts.Standard14Font.Helvetica)
        Dim page = b.AddPage(Content.PageSize.A4)
        page.AddText("same", 12, New Core.PdfPoint(50, 700), font)
        page.AddText("extra", 12, New Core.PdfPoint(50, 600), font)
        File.WriteAllBytes(dir & "/b.pdf", b.Build())
        SetupAndRun("PDFCompareFiles", Fill("txtSourcefile1", Pdf("a.pdf", "same"), "txtSourcefile2", dir & "/b.pdf", "txtOutput", dir & "/diff.txt", "txtToPage", "0"))
        Assert.Contains("extra", File.ReadAllText(dir & "/diff.txt"))
    End Sub

    <Fact>
    Public Sub Compress_EndsInAnErrorWithoutTheCompressor()
        Run(p, "PDFCompress", Setup(p, "PDFCompress", "", Fill("txtSourcefile", Pdf("in.pdf", "one"), "txtOutput", dir & "/out.pdf")))
        Assert.True(CBool(p.RunError))
        Assert.Contains("PDFCompress", CStr(p.ErrorMessage))
        Assert.False(File.Exists(dir & "/out.pdf"))
    End Sub

    <Fact>
    Public Sub Compress_ReopenedStepKeepsItsSettings()
        Dim saved As String = Setup(p, "PDFCompress", "", Sub(f)
                                                              Fill("txtSourcefile", dir & "/in.pdf", "txtOutput", dir & "/out.pdf")(f)
                                                              CType(Ctl(f, "cmbSecurityCompatibility"), ComboBox).SelectedIndex = 1
                                                              CType(Ctl(f, "tbMonochrome"), TrackBar).Value = 3
                                                              CType(Ctl(f, "chkRemoveBookmarks"), CheckBox).Checked = True
                                                              CType(Ctl(f, "chkHideToolbars"), CheckBox).Checked = True
                                                              CType(Ctl(f, "optEncryptExcept"), RadioButton).Checked = True
                                                              Ctl(f, "txtOpenPassword").Text = "pw"
                                                          End Sub)
        Assert.Equal(saved, Setup(p, "PDFCompress", saved, Sub(f) Return))
    End Sub

    <Fact>
    Public Sub CreatePdfFromText_WritesTheTextOnAPage()
        SetupAndRun("PDFCreatePdfFromText", Fill("txtOutputfile", dir & "/new.pdf", "cmbPageSize", "A4", "txtText", "Hello PDF world", "cmbFontName", "Arial", "cmbFontSize", "14", "txtMargin", "40"))
        Assert.Equal({"Hello PDF world"}, Pages(dir & "/new.pdf"))
    End Sub

    ' The dialog's default type (Code-128) and page (1) stamp the first page; "0" stamps every page, "last" the last.
    <Theory>
    <InlineData("", "1")>
    <InlineData("0", "1,2,3")>
    <InlineData("last", "3")>
    Public Sub Draw1Dbarcode_DrawsBarsOnTheListedPages(ByVal page As String, ByVal pages As String)
        SetupAndRun("PDFDraw1Dbarcode", Sub(f)
                                            Fill("txtSourcefile", Pdf("in.pdf", "one", "two", "three"), "txtOutput", dir & "/out.pdf", "txtBarcodeText", "HELLO", "txtLocationX", "20", "txtLocationY", "30")(f)
                                            If page <> "" Then Ctl(f, "txtPage").Text = page
                                        End Sub)
        Assert.Equal(pages, Stamped(dir & "/out.pdf", "HELLO"))
    End Sub

    ' The type is the caption of the dialog's page; on a new page (no source) landscape comes from the dialog.
    <Theory>
    <InlineData(3, "txtModuleSizeDataMatrix", "cmbEncoding", "Ascii", False)>
    <InlineData(7, "txtModuleSizeQRCode", "cmbEncodingQRCode", "Auto", True)>
    Public Sub Draw2Dbarcode_DrawsTheTypeOfTheSelectedPage(ByVal page As Integer, ByVal size As String, ByVal encoding As String, ByVal value As String, ByVal landscape As Boolean)
        SetupAndRun("PDFDraw2Dbarcode", Sub(f)
                                            Fill("txtOutput", dir & "/out.pdf", "txtBarcodeText", "HELLO 2D", "txtPage", "1", "txtLocationX", "20")(f)
                                            If Not landscape Then Ctl(f, "txtSourcefile").Text = Pdf("in.pdf", "one")
                                            CType(Ctl(f, "optLandscape"), RadioButton).Checked = landscape
                                            Dim nav As Object = Ctl(f, "navBarcode")
                                            nav.SelectedPage = nav.Pages(page)
                                            Fill(size, "20", encoding, value)(f)
                                        End Sub)
        Using d As PdfDocument = PdfDocument.Open(dir & "/out.pdf")
            Assert.True(d.GetPage(1).Paths.Count > 10)
            Assert.Equal(landscape, d.GetPage(1).Width > d.GetPage(1).Height)
        End Using
    End Sub

    ' The dialog's page box takes First and Last.
    <Theory>
    <InlineData("First", "1")>
    <InlineData("Last", "3")>
    Public Sub Draw2Dbarcode_FirstOrLastPage(ByVal page As String, ByVal pages As String)
        SetupAndRun("PDFDraw2Dbarcode", Sub(f)
                                            Fill("txtSourcefile", Pdf("in.pdf", "one", "two", "three"), "txtOutput", dir & "/out.pdf", "txtBarcodeText", "HELLO 2D", "txtPage", page, "txtLocationX", "20")(f)
                                            Dim nav As Object = Ctl(f, "navBarcode")
                                            nav.SelectedPage = nav.Pages(7)
                                            Fill("txtModuleSizeQRCode", "20", "cmbEncodingQRCode", "Auto")(f)
                                        End Sub)
        Assert.Equal(pages, Stamped(dir & "/out.pdf", "HELLO 2D"))
    End Sub

    <Fact>
    Public Sub ExtractPages_OneFilePerListedPage()
        SetupAndRun("PDFExtractPages", Fill("txtSourcefile", Pdf("in.pdf", "one", "two", "three"), "txtOutput", dir & "/page.pdf", "txtPageNumber", "1,3"))
        Assert.Equal({"one"}, Pages(dir & "/page - 1.pdf"))
        Assert.Equal({"three"}, Pages(dir & "/page - 3.pdf"))
        Assert.False(File.Exists(dir & "/page - 2.pdf"))
    End Sub

    <Fact>
    Public Sub ExtractText_PagesIntoAVariable()
        SetupAndRun("PDFExtractText", Sub(f)
                                          Fill("txtSourcefile1", Pdf("in.pdf", "one", "two", "three"), "txtToPage", "2", "cmbVarName", "<text>")(f)
                                          CType(Ctl(f, "chkEnableVariable"), CheckBox).Checked = True
                                      End Sub, vars:="text]~[wf")
        Assert.Equal({"one", "two"}, Variable("<text>").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    ' The run is the first PDF step of a process of its own (Runner), as in a daemon just started.
    <Fact>
    Public Sub FillAcroForm_FillsAndFlattensTheFields()
        Dim data As String = Setup(p, "PDFFillAcroForm", "]|[]|[City" & vbTab & "Paris;", Fill("txtSourcefile", FormPdf(), "txtOutput", dir & "/filled.pdf"))
        Using runner As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FensaNiaTests.exe") & """ PDFFillAcroForm """ & data & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim errorMessage As String = runner.StandardOutput.ReadToEnd()
            Assert.True(File.Exists(dir & "/filled.pdf"), errorMessage)
        End Using
        Assert.Contains("Paris", Pages(dir & "/filled.pdf")(0))
    End Sub

    <Fact>
    Public Sub SplitPages_FilesOfTheGivenSize()
        SetupAndRun("PDFSplitPages", Fill("txtSourcefile", Pdf("in.pdf", "one", "two", "three"), "txtOutput", dir & "/part.pdf", "txtNumPages", "2"))
        Assert.Equal({"one", "two"}, Pages(dir & "/part-1-2.pdf"))
        Assert.Equal({"three"}, Pages(dir & "/part-3.pdf"))
    End Sub

    <Fact>
    Public Sub GetNumPages_CountIntoTheVariable()
        SetupAndRun("PDFGetNumPages", Fill("txtSourcefile1", Pdf("in.pdf", "one", "two", "three"), "cmbVarName", "${pages}"), vars:="pages]~[wf")
        Assert.Equal("3", Variable("${pages}"))
    End Sub

    <Fact>
    Public Sub MergeFiles_PagesInTheListedOrder()
        SetupAndRun("PDFMergeFiles", Fill("txtSourcefile", Pdf("b.pdf", "three") & vbCrLf & Pdf("a.pdf", "one", "two") & vbCrLf, "txtOutput", dir & "/all.pdf"))
        Assert.Equal({"three", "one", "two"}, Pages(dir & "/all.pdf"))
    End Sub

    <Fact>
    Public Sub RemovePages_KeepsTheOthers()
        SetupAndRun("PDFRemovePages", Fill("txtSourcefile", Pdf("in.pdf", "one", "two", "three"), "txtOutput", dir & "/out.pdf", "txtPages", "2"))
        Assert.Equal({"one", "three"}, Pages(dir & "/out.pdf"))
    End Sub

    ' A missing source, read (page count) or loaded for editing (remove pages), is a run error with its reason.
    <Theory>
    <InlineData("PDFGetNumPages")>
    <InlineData("PDFRemovePages")>
    Public Sub MissingInputIsARunErrorWithItsReason(ByVal cmd As String)
        Run(p, cmd, dir & "/none.pdf]|[" & dir & "/out.pdf]|[1")
        Assert.True(CBool(p.RunError))
        Assert.Contains("none.pdf", CStr(p.ErrorMessage))
        Assert.False(File.Exists(dir & "/out.pdf"))
    End Sub

    ' A PDF whose form has the text field City.
    Private Function FormPdf() As String
        Dim objs() As String = {"<< /Type /Catalog /Pages 2 0 R /AcroForm << /Fields [4 0 R] /DA (/Helv 12 Tf 0 g) /DR << /Font << /Helv 5 0 R >> >> >> >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 300 300] /Annots [4 0 R] /Resources << >> >>",
            "<< /Type /Annot /Subtype /Widget /FT /Tx /T (City) /Rect [20 200 200 230] /P 3 0 R /DA (/Helv 12 Tf 0 g) >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
        Dim sb As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim xref As String = "xref" & vbLf & "0 " & (objs.Length + 1) & vbLf & "0000000000 65535 f " & vbLf
        For i As Integer = 0 To objs.Length - 1
            xref &= sb.Length.ToString("0000000000") & " 00000 n " & vbLf
            sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        sb.Append(xref & "trailer" & vbLf & "<< /Size " & (objs.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & sb.Length & vbLf & "%%EOF" & vbLf)
        File.WriteAllText(dir & "/form.pdf", sb.ToString, Text.Encoding.ASCII)
        Return dir & "/form.pdf"
    End Function

End Class

' One command run as the daemon runs it, in a process of its own: FensaNiaTests.exe command data; prints the run's error.
Module Runner
    Sub Main(ByVal args() As String)
        Dim p As Object = NewPlugin(CommandTests.Plugin, NewDir())
        Run(p, args(0), args(1))
        Console.Write(p.ErrorMessage)
    End Sub
End Module
