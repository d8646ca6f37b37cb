Option Explicit On

Imports System.Drawing.Imaging

''' <summary>
''' Reads the EXIF fields of an image file, as Read EXIF (modReadEXIF) asks for them. The image is
''' opened once; a field the file does not hold reads as "" or 0.
''' </summary>
Friend Class modEXIF

    Private lItems As New Dictionary(Of Integer, PropertyItem)
    Private lWidth, lHeight As Integer
    Private lResX, lResY As Single

    Friend Sub New(ByVal strFile As String)
        Using img As Image = Image.FromFile(strFile)
            lWidth = img.Width
            lHeight = img.Height
            lResX = img.HorizontalResolution
            lResY = img.VerticalResolution
            For Each p As PropertyItem In img.PropertyItems
                lItems(p.Id) = p
            Next
        End Using
    End Sub

#Region "Tag readers"
    Private Function TagText(ByVal id As Integer) As String
        If Not lItems.ContainsKey(id) Then Return ""
        Return System.Text.Encoding.ASCII.GetString(lItems(id).Value).TrimEnd(Chr(0))
    End Function

    ' Windows XP tags (title) are UTF-16.
    Private Function TagUnicode(ByVal id As Integer) As String
        If Not lItems.ContainsKey(id) Then Return ""
        Return System.Text.Encoding.Unicode.GetString(lItems(id).Value).TrimEnd(Chr(0))
    End Function

    Private Function TagNumber(ByVal id As Integer) As Long
        If Not lItems.ContainsKey(id) Then Return 0
        Dim v As Byte() = lItems(id).Value
        Select Case lItems(id).Type
            Case 3 : Return BitConverter.ToUInt16(v, 0)
            Case 4, 9 : Return BitConverter.ToInt32(v, 0)
            Case Else : Return v(0)
        End Select
    End Function

    ' Rational (type 5) or signed rational (type 10): numerator / denominator.
    Private Function TagRational(ByVal id As Integer) As Double
        If Not lItems.ContainsKey(id) Then Return 0
        Dim v As Byte() = lItems(id).Value
        Dim d As Double = BitConverter.ToInt32(v, 4)
        If d = 0 Then Return 0
        Return BitConverter.ToInt32(v, 0) / d
    End Function

    ' EXIF dates read "yyyy:MM:dd HH:mm:ss".
    Private Function TagDate(ByVal id As Integer) As Date
        Dim d As Date
        Date.TryParseExact(TagText(id), "yyyy:MM:dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
        Return d
    End Function

    Private Function TagName(ByVal id As Integer, ByVal names As String()) As String
        If Not lItems.ContainsKey(id) Then Return ""
        Dim n As Long = TagNumber(id)
        If n >= 0 AndAlso n < names.Length Then Return names(CInt(n))
        Return n.ToString
    End Function
#End Region

    Friend ReadOnly Property Artist As String
        Get
            Return TagText(&H13B)
        End Get
    End Property
    Friend ReadOnly Property Copyright As String
        Get
            Return TagText(&H8298)
        End Get
    End Property
    Friend ReadOnly Property Description As String
        Get
            Return TagText(&H10E)
        End Get
    End Property
    Friend ReadOnly Property Title As String
        Get
            Return TagUnicode(&H9C9B)
        End Get
    End Property
    ' The first 8 bytes name the character code of the comment.
    Friend ReadOnly Property UserComment As String
        Get
            Dim s As String = TagText(&H9286)
            If s.Length > 8 Then Return s.Substring(8).TrimEnd(Chr(0), " "c)
            Return ""
        End Get
    End Property
    Friend ReadOnly Property EquipmentMaker As String
        Get
            Return TagText(&H10F)
        End Get
    End Property
    Friend ReadOnly Property EquipmentModel As String
        Get
            Return TagText(&H110)
        End Get
    End Property
    Friend ReadOnly Property Software As String
        Get
            Return TagText(&H131)
        End Get
    End Property
    Friend ReadOnly Property Width As Integer
        Get
            Return lWidth
        End Get
    End Property
    Friend ReadOnly Property Height As Integer
        Get
            Return lHeight
        End Get
    End Property
    Friend ReadOnly Property ResolutionX As Single
        Get
            Return lResX
        End Get
    End Property
    Friend ReadOnly Property ResolutionY As Single
        Get
            Return lResY
        End Get
    End Property
    Friend ReadOnly Property DateTimeLastModified As Date
        Get
            Return TagDate(&H132)
        End Get
    End Property
    Friend ReadOnly Property DateTimeOriginal As Date
        Get
            Return TagDate(&H9003)
        End Get
    End Property
    Friend ReadOnly Property DateTimeDigitized As Date
        Get
            Return TagDate(&H9004)
        End Get
    End Property
    Friend ReadOnly Property ISO As Long
        Get
            Return TagNumber(&H8827)
        End Get
    End Property
    Friend ReadOnly Property FocalLength As Double
        Get
            Return TagRational(&H920A)
        End Get
    End Property

    Friend ReadOnly Property _Aperture As String
        Get
            If Not lItems.ContainsKey(&H829D) Then Return ""
            Return "F/" & TagRational(&H829D).ToString("0.0")
        End Get
    End Property
    Friend ReadOnly Property _ExposureTime As String
        Get
            Dim t As Double = TagRational(&H829A)
            If t <= 0 Then Return ""
            If t < 1 Then Return "1/" & Math.Round(1 / t).ToString & " s"
            Return t.ToString & " s"
        End Get
    End Property
    Friend ReadOnly Property _SubjectDistance As String
        Get
            If Not lItems.ContainsKey(&H9206) Then Return ""
            Return TagRational(&H9206).ToString & " m"
        End Get
    End Property
    Friend ReadOnly Property _FlashMode As String
        Get
            If Not lItems.ContainsKey(&H9209) Then Return ""
            If (TagNumber(&H9209) And 1) = 1 Then Return "Flash fired"
            Return "Flash did not fire"
        End Get
    End Property
    Friend ReadOnly Property _ExposureMeteringMode As String
        Get
            Return TagName(&H9207, {"Unknown", "Average", "Center weighted average", "Spot", "Multi spot", "Pattern", "Partial"})
        End Get
    End Property
    Friend ReadOnly Property _ExposureProgram As String
        Get
            Return TagName(&H8822, {"Not defined", "Manual", "Normal", "Aperture priority", "Shutter priority", "Creative", "Action", "Portrait", "Landscape"})
        End Get
    End Property
    Friend ReadOnly Property _LightSource As String
        Get
            Return TagName(&H9208, {"Unknown", "Daylight", "Fluorescent", "Tungsten", "Flash"})
        End Get
    End Property
    Friend ReadOnly Property _Orientation As String
        Get
            Return TagName(&H112, {"", "Top left", "Top right", "Bottom right", "Bottom left", "Left top", "Right top", "Right bottom", "Left bottom"})
        End Get
    End Property

End Class
