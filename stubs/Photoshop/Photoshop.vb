' Stand-in for the Photoshop COM type library (namespace Photoshop) that 016 modPhotoshopAutomation
' compiles against. Photoshop itself is a host program and is not rebuilt: the code creates it by
' CLSID, which finds no server here, so these are only the types and members that code names.
Namespace Photoshop

    Public Enum PsDialogModes
        psDisplayAllDialogs = 1
        psDisplayErrorDialogs = 2
        psDisplayNoDialogs = 3
    End Enum

    Public Enum PsTypeUnits
        psTypePixels = 1
        psTypeMM = 4
        psTypePoints = 5
    End Enum

    Public Enum PsUnits
        psPixels = 1
        psMM = 4
    End Enum

    Public Enum PsChangeMode
        psConvertToGrayscale = 1
    End Enum

    Public Enum PsTiffEncodingType
        psNoTIFFCompression = 1
        psTiffLZW = 2
        psTiffJPEG = 3
        psTiffZIP = 4
    End Enum

    Public Enum PsExtensionType
        psLowercase = 2
        psUppercase = 3
    End Enum

    Public Interface Preferences
        Property TypeUnits As PsTypeUnits
        Property RulerUnits As PsUnits
    End Interface

    Public Interface Document
        Sub ResizeImage(Optional ByVal Width As Object = Nothing, Optional ByVal Height As Object = Nothing, Optional ByVal Resolution As Object = Nothing)
        Sub ChangeMode(ByVal DestinationMode As PsChangeMode)
        Sub Save()
        Sub SaveAs(ByVal SaveIn As String, Optional ByVal Options As Object = Nothing, Optional ByVal AsCopy As Object = Nothing, Optional ByVal ExtensionType As PsExtensionType = PsExtensionType.psLowercase)
        Sub Close()
    End Interface

    Public Interface Application
        Property Visible As Boolean
        Property DisplayDialogs As PsDialogModes
        ReadOnly Property Preferences As Preferences
        Function Open(ByVal Document As String) As Document
        Sub Quit()
    End Interface

    Public Class BMPSaveOptions
        Public Property OS2Format As Boolean
    End Class

    Public Class JPEGSaveOptions
        Public Property Quality As Integer
    End Class

    Public Class TiffSaveOptions
        Public Property SaveImageCompression As PsTiffEncodingType
        Public Property JPEGQuality As Integer
    End Class

    Public Class PNGSaveOptions
    End Class

End Namespace
