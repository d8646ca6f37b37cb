' Stand-in for the barcode classes of the PDFTech PDF library (namespace PDFTech.Barcodes): the types and
' members 014 names. They hold their settings; drawing them needs the PDF engine, which is not here.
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
                Return Text <> ""
            End Get
        End Property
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
