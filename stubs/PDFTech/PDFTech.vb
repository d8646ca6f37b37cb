' Stand-in for the PDFTech PDF library (namespace PDFTech): only the types and members 014 names. The PDF
' engine is not rebuilt: opening or creating a document fails with a clear error, so nothing after it runs.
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
        Friend Function Missing() As Exception
            Return New NotSupportedException("No PDF engine is installed here (PDFTech is not available).")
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
        Public Sub SetActiveFont(ByVal name As String, ByVal style As PDFFontStyles, ByVal size As Double)
        End Sub
        Public Sub AddText(ByVal text As String)
        End Sub
        Public Sub Add1DBarcode(ByVal barcode As Object, ByVal x As Double, ByVal y As Double)
        End Sub
        Public Sub Add2DBarcode(ByVal barcode As Barcodes.Barcode2D.PDFBarcode2D, ByVal x As Double, ByVal y As Double)
        End Sub
    End Class

    Public Class Watermark
        Public Sub SetText(ByVal text As String, ByVal angle As Object, ByVal color As System.Drawing.Color, ByVal outline As Boolean, ByVal tiled As Boolean)
        End Sub
        Public Sub SetPicture(ByVal file As String, ByVal stretch As Boolean, ByVal tiled As Boolean)
        End Sub
    End Class

    Public Class PDFPage
        Public ReadOnly Property Body As New Canvas
        Public ReadOnly Property Watermark As New Watermark
    End Class

    Public Class PDFPages
        Inherits List(Of PDFPage)
        Public Overloads Sub Delete(ByVal page As PDFPage)
            Remove(page)
        End Sub
    End Class

    Public Class PDFGoToPageAction
    End Class

    Public Class PDFOutlineNode
        Public Property Expanded As Boolean
        Public Property Color As System.Drawing.Color
        Public Property Style As System.Drawing.FontStyle
    End Class

    Public Class PDFOutlines
        Public Function Add(ByVal parent As PDFOutlineNode, ByVal title As String, ByVal action As PDFGoToPageAction, ByVal charset As Charset) As PDFOutlineNode
            Return New PDFOutlineNode
        End Function
        Public Function AddChild(ByVal parent As PDFOutlineNode, ByVal title As String, ByVal action As PDFGoToPageAction, ByVal charset As Charset) As PDFOutlineNode
            Return New PDFOutlineNode
        End Function
    End Class

    Public Class PDFControl
        Public Property Name As String = ""
    End Class

    Public Class PDFEdit
        Inherits PDFControl
        Public Property Text As String = ""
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
        Public ReadOnly Property Fields As New PDFControls
        Public Property FlattenFormFields As Boolean
    End Class

    Public Class PDFDocument
        Public Shared Property License As String = ""

        Public Sub New(ByVal fileName As String)
            Throw Engine.Missing
        End Sub

        Public Sub New(ByVal fileName As String, ByVal options As PDFCreationOptions)
            Throw Engine.Missing
        End Sub

        Public Property AutoLaunch As Boolean
        Public ReadOnly Property DocumentInfo As New DocumentInfo
        Public ReadOnly Property Pages As New PDFPages
        Public ReadOnly Property CurrentPage As PDFPage
        Public ReadOnly Property Outlines As New PDFOutlines
        Public ReadOnly Property AcroForm As New PDFAcroForm

        Public Sub LoadPdf(ByVal fileName As String, ByVal password As String)
        End Sub
        Public Function CreateGoToPageAction(ByVal page As Integer, ByVal top As Double) As PDFGoToPageAction
            Return New PDFGoToPageAction
        End Function
        Public Sub Save()
        End Sub
        Public Sub Abort()
        End Sub
    End Class

    Public Class SplitFileInfo
        Public beginPageNumber As Integer
        Public endPageNumber As Integer
        Public fileName As String
    End Class

    Public Class PDFOperation
        Public Sub New(ByVal fileName As String, ByVal password As String)
            Throw Engine.Missing
        End Sub

        Public ReadOnly Property PagesCount As Integer
        Public Function ExtractText(ByVal fromPage As Integer, ByVal toPage As Integer, ByVal layout As LayoutType) As String
            Return ""
        End Function
        Public Sub ExtractPage(ByVal fileName As String, ByVal page As Integer)
        End Sub
        Public Sub SplitFile(ByVal files() As SplitFileInfo)
        End Sub
        Public Sub Close()
        End Sub
        Public Sub Abort()
        End Sub
    End Class

End Namespace
