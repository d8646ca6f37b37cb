' Stand-in for the barcode classes of the PDFTech PDF library (namespace PDFTech.Barcodes): the types and
' members 014 names. ZXing.Net encodes the symbologies it has a writer for, and the modules are drawn on
' the PDF page as filled rectangles; a symbology it lacks is not valid here.
Imports XDraw = PdfSharp.Drawing

Namespace PDFTech.Barcodes

    Public Enum BearerBarStyle
        None = 0
        Frame = 1
        TopAndBottom = 2
    End Enum

    Public Enum Code128
        cs128Auto = 0
        cs128A = 1
        cs128B = 2
        cs128C = 3
    End Enum

    Public Enum Code16kMode
        Auto = 0
        ModeA = 1
        ModeB = 2
        ModeC = 3
    End Enum

    Public Enum DataMatrixEncoding
        Auto = 0
        Ascii = 1
        C40 = 2
        Text = 3
        Base256 = 4
    End Enum

    Public Enum QRCodeEncoding
        Auto = 0
        Numeric = 1
        AlphaNumeric = 2
        Byte8Bit = 3
    End Enum

    Friend Module Symbols

        Friend Function Encode(ByVal text As String, ByVal format As ZXing.BarcodeFormat?, Optional ByVal hints As Dictionary(Of ZXing.EncodeHintType, Object) = Nothing) As ZXing.Common.BitMatrix
            If text = "" OrElse Not format.HasValue Then Return Nothing
            If hints Is Nothing Then hints = New Dictionary(Of ZXing.EncodeHintType, Object)
            hints(ZXing.EncodeHintType.MARGIN) = 0
            Try
                Return New ZXing.MultiFormatWriter().encode(text, format.Value, 0, 0, hints)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ' Each dark run of a matrix row as one rectangle of moduleWidth x moduleHeight points per module.
        Friend Sub DrawModules(ByVal g As XDraw.XGraphics, ByVal m As ZXing.Common.BitMatrix, ByVal x As Double, ByVal y As Double, ByVal moduleWidth As Double, ByVal moduleHeight As Double)
            For row As Integer = 0 To m.Height - 1
                Dim col As Integer = 0
                Do While col < m.Width
                    Dim first As Integer = col
                    Do While col < m.Width AndAlso m(col, row)
                        col += 1
                    Loop
                    If col > first Then g.DrawRectangle(XDraw.XBrushes.Black, x + first * moduleWidth, y + row * moduleHeight, (col - first) * moduleWidth, moduleHeight)
                    col += 1
                Loop
            Next
        End Sub

    End Module

End Namespace

Namespace PDFTech.Barcodes.Barcode1D

    Public MustInherit Class PDFBarcode1D
        Protected Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
            Me.Text = text
            Me.unitofmeasure = unit
        End Sub
        Public Property Text As String
        Public Property Checksumstyle As Object
        Public Property Barheight As Double
        Public Property BearerBarStyle As BearerBarStyle
        Public Property Bearerbarwidth As Double
        Public Property Scale As Double = 1
        Public Property showtext As Boolean
        Public Property unitofmeasure As UnitOfMeasure
        Public ReadOnly Property Name As String
            Get
                Return [GetType]().Name
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Encode(Text, Format) IsNot Nothing
            End Get
        End Property

        ' The ZXing writer of each class; the other symbologies have none.
        Private ReadOnly Property Format As ZXing.BarcodeFormat?
            Get
                Select Case Name
                    Case "Codabar" : Return ZXing.BarcodeFormat.CODABAR
                    Case "Code39" : Return ZXing.BarcodeFormat.CODE_39
                    Case "Code93" : Return ZXing.BarcodeFormat.CODE_93
                    Case "Code_128", "UccEan128" : Return ZXing.BarcodeFormat.CODE_128
                    Case "Ean13", "Jan13", "Isbn" : Return ZXing.BarcodeFormat.EAN_13
                    Case "Ean8", "Jan8" : Return ZXing.BarcodeFormat.EAN_8
                    Case "Interleaved2of5", "Itf14" : Return ZXing.BarcodeFormat.ITF
                    Case "Msi" : Return ZXing.BarcodeFormat.MSI
                    Case "UpcA" : Return ZXing.BarcodeFormat.UPC_A
                    Case "Upc_E" : Return ZXing.BarcodeFormat.UPC_E
                End Select
                Return Nothing
            End Get
        End Property

        ' The bars at (x, y) in points, one point per module times Scale, Barheight high (15 mm when not
        ' set), the bearer bars around them and the text below when showtext.
        Friend Sub Draw(ByVal g As XDraw.XGraphics, ByVal x As Double, ByVal y As Double)
            Dim bars As ZXing.Common.BitMatrix = Encode(Text, Format)
            Dim u As Double = Points(unitofmeasure)
            Dim height As Double = If(Barheight > 0, Barheight * u, 15 * Points(UnitOfMeasure.Millimeter))
            Dim width As Double = bars.Width * Scale
            DrawModules(g, bars, x, y, Scale, height)
            Dim bearer As Double = If(Bearerbarwidth > 0, Bearerbarwidth * u, 2)
            If BearerBarStyle = BearerBarStyle.TopAndBottom Then
                g.DrawRectangle(XDraw.XBrushes.Black, x, y - bearer, width, bearer)
                g.DrawRectangle(XDraw.XBrushes.Black, x, y + height, width, bearer)
            ElseIf BearerBarStyle = BearerBarStyle.Frame Then
                g.DrawRectangle(New XDraw.XPen(XDraw.XColors.Black, bearer), x - bearer / 2, y - bearer / 2, width + bearer, height + bearer)
            End If
            If showtext Then g.DrawString(Text, Font("", 8), XDraw.XBrushes.Black, x + width / 2, y + height + bearer + 1, XDraw.XStringFormats.TopCenter)
        End Sub
    End Class

        Public Class AustraliaPost
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Codabar
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code11
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code32
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code39
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code93
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code_128
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class DeutschePostIdentcode
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class DeutschePostLeitcode
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Ean13
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Ean8
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Industrial2of5
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class IntelligentMail
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Interleaved2of5
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Isbn
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Ismn
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Issn
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Itf14
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Jan13
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Jan8
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Kix
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Msi
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class NumlyNumber
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Opc
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Pharmacode
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Planet
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Postnet
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Pzn
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class RoyalMail
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Scc14
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class SingaporePost
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Sscc18
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class SwissPostParcel
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Telepen
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class UccEan128
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class UpcA
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Upc_E
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class UspsFim
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
            Public Sub New(ByVal value As Integer)
                MyBase.New(CStr(value), UnitOfMeasure.Points)
            End Sub
        End Class

        Public Class UspsHorizontalBars
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
            Public Sub New(ByVal value As Integer)
                MyBase.New(CStr(value), UnitOfMeasure.Points)
            End Sub
        End Class

        Public Class UspsPicUccEan128
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class UspsSackLabel
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class UspsTrayLabel
            Inherits PDFBarcode1D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

End Namespace

Namespace PDFTech.Barcodes.Barcode2D

    Public MustInherit Class PDFBarcode2D
        Protected Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
            Me.Text = text
            Me.UnitOfMeasure = unit
        End Sub
        Public Property Text As String
        Public Property UnitOfMeasure As UnitOfMeasure
        Public Property Mode As Code16kMode
        Public Property Encoding As Object
        Public Property Height As Double
        Public Property LayerCount As Double
        Public Property Columns As Double
        Public Property ErrorCorrectionLevel As Object

        Public Function Validate() As Boolean
            Return Symbol() IsNot Nothing
        End Function

        ' The modules from ZXing's writer for the class; Code 16k and Micro PDF417 have none.
        Private Function Symbol() As ZXing.Common.BitMatrix
            Dim hints As New Dictionary(Of ZXing.EncodeHintType, Object)
            Select Case [GetType]().Name
                Case "AztecCode"
                    If LayerCount <> 0 Then hints(ZXing.EncodeHintType.AZTEC_LAYERS) = CInt(LayerCount)
                    Return Encode(Text, ZXing.BarcodeFormat.AZTEC, hints)
                Case "DataMatrix", "Semacode" : Return Encode(Text, ZXing.BarcodeFormat.DATA_MATRIX)
                Case "QRCode" : Return Encode(Text, ZXing.BarcodeFormat.QR_CODE)
                Case "PDF417", "MacroPdf417", "CompactPdf417"
                    hints(ZXing.EncodeHintType.PDF417_COMPACT) = TypeOf Me Is CompactPdf417
                    Return Encode(Text, ZXing.BarcodeFormat.PDF_417, hints)
            End Select
            Return Nothing
        End Function

        ' The symbol at (x, y) in points with square modules, Height high (20 mm when not set).
        Friend Sub Draw(ByVal g As XDraw.XGraphics, ByVal x As Double, ByVal y As Double)
            Dim m As ZXing.Common.BitMatrix = Symbol()
            Dim size As Double = If(Height > 0, Height * Points(UnitOfMeasure), 20 * Points(UnitOfMeasure.Millimeter)) / m.Height
            DrawModules(g, m, x, y, size, size)
        End Sub
    End Class

        Public Class AztecCode
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Code16k
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class CompactPdf417
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class DataMatrix
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class MacroPdf417
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class MicroPdf417
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class PDF417
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class QRCode
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

        Public Class Semacode
            Inherits PDFBarcode2D
            Public Sub New(ByVal text As String, ByVal unit As UnitOfMeasure)
                MyBase.New(text, unit)
            End Sub
        End Class

End Namespace
