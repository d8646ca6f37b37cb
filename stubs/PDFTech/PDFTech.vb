' Stand-in for the PDFTech PDF library (namespace PDFTech): only the types and members 014 names. PDFsharp
' writes the documents (new pages and text, loaded and appended pages, bookmarks, watermarks, form fields,
' extracted and split pages); PdfPig reads their page counts and text.
Imports SharpPdf = PdfSharp.Pdf
Imports SharpIO = PdfSharp.Pdf.IO
Imports XDraw = PdfSharp.Drawing
Imports Pig = UglyToad.PdfPig

Namespace PDFTech

    Public Enum PDFPageSize
        Custom = 0
        Letter = 1
        A4 = 2
        A3 = 3
        Legal = 4
        A5 = 5
        B4 = 6
        B5 = 7
        Executive = 8
        Tabloid = 9
        Ledger = 10
        Statement = 11
        Folio = 12
        Quarto = 13
        A0 = 14
        A1 = 15
        A2 = 16
        A6 = 17
        B3 = 18
        Envelope10 = 19
    End Enum

    Public Enum PDFPageOrientation
        Portrait = 0
        Landscape = 1
        poPortrait = 0
        poLandscape = 1
    End Enum

    Public Enum UnitOfMeasure
        Points = 0
        Millimeter = 1
        Inch = 2
        uomPoints = 0
        uomMillimeter = 1
        uomInch = 2
    End Enum

    Public Enum LayoutType
        eRawLayout = 0
        Original = 1
        DontChangePosition = 2
        Set_top_to_bottom = 3
    End Enum

    Public Enum PageMode
        UseNone = 0
        UseOutlines = 1
        UseThumbs = 2
        FullScreen = 3
    End Enum

    Public Enum Charset
        eANSI = 0
        eUnicode = 1
    End Enum

    Public Enum PDFFontStyles
        NormalStyle = 0
        Bold = 1
        Italic = 2
        BoldItalic = 3
    End Enum

    Friend Module Engine

        ' PDFsharp finds no fonts of its own outside Windows: every family is drawn with the Segoe WP faces
        ' that come with the package.
        Private Class PackageFonts
            Implements PdfSharp.Fonts.IFontResolver
            Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
                Return New PdfSharp.Fonts.FontResolverInfo(If(isBold, "SegoeWPBold", "SegoeWP"), False, isItalic)
            End Function
            Public Function GetFont(ByVal faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
                Return If(faceName = "SegoeWPBold", PdfSharp.WPFonts.FontDataHelper.SegoeWPBold, PdfSharp.WPFonts.FontDataHelper.SegoeWP)
            End Function
        End Class

        ' Set before any document is opened or made (PDFDocument): filling a form field draws its value at once.
        Friend Sub UseFonts()
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PackageFonts
        End Sub

        Friend Function Font(ByVal name As String, ByVal size As Double, Optional ByVal style As PDFFontStyles = PDFFontStyles.NormalStyle) As XDraw.XFont
            Return New XDraw.XFont(If(name = "", "Arial", name), size, CType(style, XDraw.XFontStyleEx))
        End Function

        ' Points per unit.
        Friend Function Points(ByVal unit As UnitOfMeasure) As Double
            Select Case unit
                Case UnitOfMeasure.Millimeter : Return 72 / 25.4
                Case UnitOfMeasure.Inch : Return 72
            End Select
            Return 1
        End Function

    End Module

    Public Class ViewerPreferences
        Public Property PageMode As PageMode = PageMode.UseNone
    End Class

    Public Class PDFCreationOptions
        Public Property UnitOfMeasure As UnitOfMeasure = UnitOfMeasure.Points
        Public Property PageSize As PDFPageSize = PDFPageSize.A4
        Public Property PageOrientation As PDFPageOrientation = PDFPageOrientation.Portrait
        Public Property PageWidth As Double
        Public Property PageHeight As Double
        Public Property TopMargin As Double
        Public Property LeftMargin As Double
        Public Property BottomMargin As Double
        Public Property RightMargin As Double
        Public ReadOnly Property Viewer As New ViewerPreferences
    End Class

    Public Class DocumentInfo
        Public Property Author As String = ""
        Public Property CreationDate As Date
    End Class

    Public Class Canvas
        Private ReadOnly owner As PDFDocument, page As PDFPage
        Private activeFont As XDraw.XFont

        Friend Sub New(ByVal owner As PDFDocument, ByVal page As PDFPage)
            Me.owner = owner
            Me.page = page
        End Sub

        Public Sub SetActiveFont(ByVal name As String, ByVal style As PDFFontStyles, ByVal size As Double)
            activeFont = Font(name, size, style)
        End Sub

        ' Writes the text line by line inside the margins, wrapping at spaces, going on to new pages of the
        ' same size.
        Public Sub AddText(ByVal text As String)
            If activeFont Is Nothing Then SetActiveFont("", PDFFontStyles.NormalStyle, 12)
            Dim o As PDFCreationOptions = owner.Options, u As Double = Points(o.UnitOfMeasure)
            Dim target As PDFPage = page, g As XDraw.XGraphics = target.Graphics()
            Dim y As Double = o.TopMargin * u, lineHeight As Double = activeFont.GetHeight()
            Dim width As Double = target.Page.Width.Point - (o.LeftMargin + o.RightMargin) * u
            Dim put = Sub(line As String)
                          If y + lineHeight > target.Page.Height.Point - o.BottomMargin * u Then
                              g.Dispose()
                              target = owner.AddPage()
                              g = target.Graphics()
                              y = o.TopMargin * u
                          End If
                          g.DrawString(line, activeFont, XDraw.XBrushes.Black, o.LeftMargin * u, y, XDraw.XStringFormats.TopLeft)
                          y += lineHeight
                      End Sub
            For Each paragraph As String In text.Replace(vbCrLf, vbLf).Split(CChar(vbLf), CChar(vbCr))
                Dim line As String = ""
                For Each word As String In paragraph.Split(" "c)
                    If line <> "" AndAlso g.MeasureString(line & " " & word, activeFont).Width > width Then
                        put(line)
                        line = word
                    Else
                        line = If(line = "", word, line & " " & word)
                    End If
                Next
                put(line)
            Next
            g.Dispose()
        End Sub

        Public Sub Add1DBarcode(ByVal barcode As Object, ByVal x As Double, ByVal y As Double)
            Using g As XDraw.XGraphics = page.Graphics()
                CType(barcode, Barcodes.Barcode1D.PDFBarcode1D).Draw(g, x * Points(owner.Options.UnitOfMeasure), y * Points(owner.Options.UnitOfMeasure))
            End Using
        End Sub

        Public Sub Add2DBarcode(ByVal barcode As Barcodes.Barcode2D.PDFBarcode2D, ByVal x As Double, ByVal y As Double)
            Using g As XDraw.XGraphics = page.Graphics()
                barcode.Draw(g, x * Points(owner.Options.UnitOfMeasure), y * Points(owner.Options.UnitOfMeasure))
            End Using
        End Sub
    End Class

    Public Class Watermark
        Private ReadOnly page As PDFPage

        Friend Sub New(ByVal page As PDFPage)
            Me.page = page
        End Sub

        ' The text in the named font across the middle of the page, along its diagonal or level, at half
        ' opacity when semi-transparent (the setup dialog's font, diagonal and semi-transparent choices).
        Public Sub SetText(ByVal text As String, ByVal fontName As Object, ByVal color As System.Drawing.Color, ByVal semiTransparent As Boolean, ByVal diagonal As Boolean)
            Dim w As Double = page.Page.Width.Point, h As Double = page.Page.Height.Point
            Dim lines() As String = text.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim f As XDraw.XFont = Font(CStr(fontName), 48)
            Using g As XDraw.XGraphics = page.Graphics()
                g.TranslateTransform(w / 2, h / 2)
                If diagonal Then g.RotateTransform(-Math.Atan2(h, w) * 180 / Math.PI)
                For i As Integer = 0 To lines.Length - 1
                    g.DrawString(lines(i), f, New XDraw.XSolidBrush(XDraw.XColor.FromArgb(If(semiTransparent, 128, 255), color.R, color.G, color.B)), 0, (i - (lines.Length - 1) / 2) * f.GetHeight(), XDraw.XStringFormats.Center)
                Next
            End Using
        End Sub

        ' The image over the whole page when stretched, else at its own size, centred or repeated over the page.
        Public Sub SetPicture(ByVal file As String, ByVal stretch As Boolean, ByVal tiled As Boolean)
            Dim w As Double = page.Page.Width.Point, h As Double = page.Page.Height.Point
            Using g As XDraw.XGraphics = page.Graphics(), img As XDraw.XImage = XDraw.XImage.FromFile(file)
                If stretch Then
                    g.DrawImage(img, 0, 0, w, h)
                ElseIf tiled Then
                    For x As Double = 0 To w Step img.PointWidth
                        For y As Double = 0 To h Step img.PointHeight
                            g.DrawImage(img, x, y)
                        Next
                    Next
                Else
                    g.DrawImage(img, (w - img.PointWidth) / 2, (h - img.PointHeight) / 2)
                End If
            End Using
        End Sub
    End Class

    Public Class PDFPage
        Friend ReadOnly Page As SharpPdf.PdfPage

        Friend Sub New(ByVal owner As PDFDocument, ByVal page As SharpPdf.PdfPage)
            Me.Page = page
            Body = New Canvas(owner, Me)
            Watermark = New Watermark(Me)
        End Sub

        Public ReadOnly Property Body As Canvas
        Public ReadOnly Property Watermark As Watermark

        Friend Function Graphics() As XDraw.XGraphics
            Return XDraw.XGraphics.FromPdfPage(Page, XDraw.XGraphicsPdfPageOptions.Append)
        End Function
    End Class

    Public Class PDFPages
        Inherits List(Of PDFPage)
        Public Overloads Sub Delete(ByVal page As PDFPage)
            Remove(page)
            page.Page.Owner.Pages.Remove(page.Page)
        End Sub
    End Class

    Public Class PDFGoToPageAction
        Friend PageIndex As Integer
    End Class

    Public Class PDFOutlineNode
        Friend ReadOnly Outline As SharpPdf.PdfOutline

        Friend Sub New(ByVal outline As SharpPdf.PdfOutline)
            Me.Outline = outline
        End Sub

        Public Property Expanded As Boolean
            Get
                Return Outline.Opened
            End Get
            Set(ByVal value As Boolean)
                Outline.Opened = value
            End Set
        End Property
        Public WriteOnly Property Color As System.Drawing.Color
            Set(ByVal value As System.Drawing.Color)
                Outline.TextColor = XDraw.XColor.FromArgb(value.ToArgb)
            End Set
        End Property
        Public WriteOnly Property Style As System.Drawing.FontStyle
            Set(ByVal value As System.Drawing.FontStyle)
                Outline.Style = CType(If(value.HasFlag(System.Drawing.FontStyle.Italic), 1, 0) Or If(value.HasFlag(System.Drawing.FontStyle.Bold), 2, 0), SharpPdf.PdfOutlineStyle)
            End Set
        End Property
    End Class

    Public Class PDFOutlines
        Private ReadOnly owner As PDFDocument

        Friend Sub New(ByVal owner As PDFDocument)
            Me.owner = owner
        End Sub

        Public Function Add(ByVal parent As PDFOutlineNode, ByVal title As String, ByVal action As PDFGoToPageAction, ByVal charset As Charset) As PDFOutlineNode
            If parent IsNot Nothing Then Return AddChild(parent, title, action, charset)
            Return New PDFOutlineNode(owner.Document.Outlines.Add(title, owner.Pages(action.PageIndex).Page))
        End Function
        Public Function AddChild(ByVal parent As PDFOutlineNode, ByVal title As String, ByVal action As PDFGoToPageAction, ByVal charset As Charset) As PDFOutlineNode
            Return New PDFOutlineNode(parent.Outline.Outlines.Add(title, owner.Pages(action.PageIndex).Page))
        End Function
    End Class

    Public Class PDFControl
        Public Property Name As String = ""
    End Class

    Public Class PDFEdit
        Inherits PDFControl
        Friend Field As SharpPdf.AcroForms.PdfTextField
        Public Property Text As String
            Get
                Return Field.Text
            End Get
            Set(ByVal value As String)
                Field.Text = value
            End Set
        End Property
    End Class

    Public Class PDFControls
        Inherits List(Of PDFControl)
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As PDFControl
            Get
                Return Find(Function(c) c.Name = name)
            End Get
        End Property
    End Class

    Public Class PDFAcroForm
        Private ReadOnly owner As PDFDocument

        Friend Sub New(ByVal owner As PDFDocument)
            Me.owner = owner
        End Sub

        ' The fields of the loaded document; a text field is an edit box.
        Public ReadOnly Property Fields As PDFControls
            Get
                Dim list As New PDFControls
                If owner.Document.AcroForm IsNot Nothing Then
                    For i As Integer = 0 To owner.Document.AcroForm.Fields.Count - 1
                        Dim field As SharpPdf.AcroForms.PdfAcroField = owner.Document.AcroForm.Fields(i)
                        If TypeOf field Is SharpPdf.AcroForms.PdfTextField Then
                            list.Add(New PDFEdit With {.Name = field.Name, .Field = CType(field, SharpPdf.AcroForms.PdfTextField)})
                        Else
                            list.Add(New PDFControl With {.Name = field.Name})
                        End If
                    Next
                End If
                Return list
            End Get
        End Property
        Public Property FlattenFormFields As Boolean
    End Class

    Public Class PDFDocument
        Public Shared Property License As String = ""
        Private ReadOnly fileName As String
        Private lCurrentPage As PDFPage
        Friend Document As New SharpPdf.PdfDocument
        Friend ReadOnly Options As PDFCreationOptions

        Shared Sub New()
            UseFonts()
        End Sub

        Public Sub New(ByVal fileName As String)
            Me.New(fileName, New PDFCreationOptions)
        End Sub

        ' A new document with one empty page, written to fileName on Save.
        Public Sub New(ByVal fileName As String, ByVal options As PDFCreationOptions)
            Me.fileName = fileName
            Me.Options = options
            Outlines = New PDFOutlines(Me)
            AcroForm = New PDFAcroForm(Me)
            AddPage()
        End Sub

        Public Property AutoLaunch As Boolean
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property Pages As New PDFPages
        Public ReadOnly Property Outlines As PDFOutlines
        Public ReadOnly Property AcroForm As PDFAcroForm
        Public ReadOnly Property CurrentPage As PDFPage
            Get
                Return lCurrentPage
            End Get
        End Property

        Friend Function AddPage() As PDFPage
            Dim p As SharpPdf.PdfPage = Document.AddPage()
            Dim size As PdfSharp.PageSize
            If Options.PageSize = PDFPageSize.Custom Then
                p.Width = XDraw.XUnit.FromPoint(Options.PageWidth * Points(Options.UnitOfMeasure))
                p.Height = XDraw.XUnit.FromPoint(Options.PageHeight * Points(Options.UnitOfMeasure))
            ElseIf [Enum].TryParse(Options.PageSize.ToString, size) Then
                p.Size = size
            End If
            If Options.PageOrientation = PDFPageOrientation.Landscape Then p.Orientation = PdfSharp.PageOrientation.Landscape
            lCurrentPage = New PDFPage(Me, p)
            Pages.Add(lCurrentPage)
            Return lCurrentPage
        End Function

        ' Loaded into a document with no pages, the file itself is edited (its form fields and bookmarks
        ' stay); loaded after other pages, its pages are appended.
        Public Sub LoadPdf(ByVal fileName As String, ByVal password As String)
            If Pages.Count = 0 Then
                Document = SharpIO.PdfReader.Open(fileName, password, SharpIO.PdfDocumentOpenMode.Modify)
                For Each p As SharpPdf.PdfPage In Document.Pages
                    Pages.Add(New PDFPage(Me, p))
                Next
            Else
                Using source As SharpPdf.PdfDocument = SharpIO.PdfReader.Open(fileName, password, SharpIO.PdfDocumentOpenMode.Import)
                    For Each p As SharpPdf.PdfPage In source.Pages
                        Pages.Add(New PDFPage(Me, Document.AddPage(p)))
                    Next
                End Using
            End If
            If Pages.Count > 0 Then lCurrentPage = Pages(Pages.Count - 1)
        End Sub

        Public Function CreateGoToPageAction(ByVal page As Integer, ByVal top As Double) As PDFGoToPageAction
            Return New PDFGoToPageAction With {.PageIndex = page}
        End Function

        Public Sub Save()
            Document.PageMode = CType([Enum].Parse(GetType(SharpPdf.PdfPageMode), Options.Viewer.PageMode.ToString), SharpPdf.PdfPageMode)
            If DocumentInfo.Author <> "" Then Document.Info.Author = DocumentInfo.Author
            If DocumentInfo.CreationDate <> Nothing Then Document.Info.CreationDate = DocumentInfo.CreationDate
            If AcroForm.FlattenFormFields Then FlattenFields()
            Document.Save(fileName)
        End Sub

        ' Each field's value drawn on its page inside its box; the boxes and the form are removed.
        Private Sub FlattenFields()
            For Each page As SharpPdf.PdfPage In Document.Pages
                For i As Integer = page.Annotations.Count - 1 To 0 Step -1
                    Dim widget As SharpPdf.Annotations.PdfAnnotation = page.Annotations(i)
                    If widget.Elements.GetName("/Subtype") <> "/Widget" Then Continue For
                    Dim value As String = widget.Elements.GetString("/V")
                    If value = "" AndAlso widget.Elements.GetDictionary("/Parent") IsNot Nothing Then value = widget.Elements.GetDictionary("/Parent").Elements.GetString("/V")
                    Dim box As SharpPdf.PdfRectangle = widget.Rectangle
                    Using g As XDraw.XGraphics = XDraw.XGraphics.FromPdfPage(page, XDraw.XGraphicsPdfPageOptions.Append)
                        g.DrawString(value, Font("", 10), XDraw.XBrushes.Black, New XDraw.XRect(box.X1 + 2, page.Height.Point - box.Y2, box.Width, box.Height), XDraw.XStringFormats.CenterLeft)
                    End Using
                    page.Annotations.Remove(widget)
                Next
            Next
            Document.Internals.Catalog.Elements.Remove("/AcroForm")
        End Sub

        Public Sub Abort()
            Document.Dispose()
        End Sub
    End Class

    Public Class SplitFileInfo
        Public beginPageNumber As Integer
        Public endPageNumber As Integer
        Public fileName As String
    End Class

    Public Class PDFOperation
        Private ReadOnly fileName As String, password As String
        Private ReadOnly reader As Pig.PdfDocument

        Public Sub New(ByVal fileName As String, ByVal password As String)
            Me.fileName = fileName
            Me.password = password
            reader = Pig.PdfDocument.Open(fileName, New Pig.ParsingOptions With {.Password = password})
        End Sub

        Public ReadOnly Property PagesCount As Integer
            Get
                Return reader.NumberOfPages
            End Get
        End Property

        ' The text of the pages in reading order, a line break after each line and page.
        Public Function ExtractText(ByVal fromPage As Integer, ByVal toPage As Integer, ByVal layout As LayoutType) As String
            Dim text As New System.Text.StringBuilder
            For i As Integer = fromPage To toPage
                text.AppendLine(UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor.ContentOrderTextExtractor.GetText(reader.GetPage(i)))
            Next
            Return text.ToString
        End Function

        Public Sub ExtractPage(ByVal fileName As String, ByVal page As Integer)
            CopyPages(fileName, page, page)
        End Sub

        Public Sub SplitFile(ByVal files() As SplitFileInfo)
            For Each f As SplitFileInfo In files
                CopyPages(f.fileName, f.beginPageNumber, f.endPageNumber)
            Next
        End Sub

        Private Sub CopyPages(ByVal target As String, ByVal first As Integer, ByVal last As Integer)
            Using source As SharpPdf.PdfDocument = SharpIO.PdfReader.Open(fileName, password, SharpIO.PdfDocumentOpenMode.Import), copy As New SharpPdf.PdfDocument
                For i As Integer = first To last
                    copy.AddPage(source.Pages(i - 1))
                Next
                copy.Save(target)
            End Using
        End Sub

        Public Sub Close()
            reader.Dispose()
        End Sub
        Public Sub Abort()
            reader.Dispose()
        End Sub
    End Class

End Namespace
