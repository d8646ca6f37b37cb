' Stand-in for the GdPicture 9 imaging SDK (namespace GdPicture9): GdPictureImaging, LicenseManager,
' GdPictureStatus, TiffCompression; only the members the imaging commands call. The images are
' System.Drawing bitmaps (GDI+); a caller holds each by a number, 0 meaning none. Formats GDI+ cannot
' write (WMF, XPM) end with UnsupportedFormat.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace GdPicture9

    Public Enum GdPictureStatus
        OK = 0
        GenericError
        InvalidParameter
        FileNotFound
        UnsupportedFormat
    End Enum

    Public Enum TiffCompression
        TiffCompressionAUTO
    End Enum

    ' The SDK's licence registration: this stand-in registers no key.
    Public Class LicenseManager
        Public Function RegisterKEY(ByVal key As String) As Boolean
            Return False
        End Function
    End Class

    Public Class GdPictureImaging
        Implements IDisposable

        Private ReadOnly lImages As New Dictionary(Of Integer, Bitmap)
        Private lNextID As Integer = 1
        Private lStat As GdPictureStatus = GdPictureStatus.OK

        Public Function GetStat() As GdPictureStatus
            Return lStat
        End Function

        ' Loads a copy of the file, so the file is not kept open.
        Public Function CreateGdPictureImageFromFile(ByVal path As String) As Integer
            If Not IO.File.Exists(path) Then Return Fail(GdPictureStatus.FileNotFound)
            Try
                Using img As Image = Image.FromFile(path)
                    Return Add(New Bitmap(img))
                End Using
            Catch ex As Exception
                Return Fail(GdPictureStatus.UnsupportedFormat)
            End Try
        End Function

        ' Four grey separation plates (dark = ink) of one size make an RGB image: each channel is
        ' its plate's lightness times the black plate's lightness.
        Public Function CreateGdPictureImageFromCMYKSep(ByVal cyan As Integer, ByVal magenta As Integer, ByVal yellow As Integer, ByVal black As Integer) As Integer
            Dim plates() As Integer = {cyan, magenta, yellow, black}
            If plates.Any(Function(p) Not lImages.ContainsKey(p)) Then Return Fail(GdPictureStatus.InvalidParameter)
            Dim w As Integer = lImages(cyan).Width, h As Integer = lImages(cyan).Height
            If plates.Any(Function(p) lImages(p).Width <> w OrElse lImages(p).Height <> h) Then Return Fail(GdPictureStatus.InvalidParameter)
            Dim light(3)() As Byte
            For i As Integer = 0 To 3
                Dim px() As Byte = Pixels(lImages(plates(i)))
                light(i) = New Byte(w * h - 1) {}
                For j As Integer = 0 To w * h - 1
                    light(i)(j) = CByte((CInt(px(j * 4)) * 114 + CInt(px(j * 4 + 1)) * 587 + CInt(px(j * 4 + 2)) * 299) \ 1000)
                Next
            Next
            Dim result(w * h * 4 - 1) As Byte
            For j As Integer = 0 To w * h - 1
                result(j * 4) = CByte(CInt(light(2)(j)) * light(3)(j) \ 255)
                result(j * 4 + 1) = CByte(CInt(light(1)(j)) * light(3)(j) \ 255)
                result(j * 4 + 2) = CByte(CInt(light(0)(j)) * light(3)(j) \ 255)
                result(j * 4 + 3) = 255
            Next
            Dim bmp As New Bitmap(w, h, PixelFormat.Format32bppArgb)
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To h - 1
                Marshal.Copy(result, y * w * 4, data.Scan0 + y * data.Stride, w * 4)
            Next
            bmp.UnlockBits(data)
            Return Add(bmp)
        End Function

        Public Function GetWidth(ByVal id As Integer) As Integer
            Return If(lImages.ContainsKey(id), lImages(id).Width, 0)
        End Function

        Public Function GetHeight(ByVal id As Integer) As Integer
            Return If(lImages.ContainsKey(id), lImages(id).Height, 0)
        End Function

        ' Resizes the image in place: the number keeps standing for it.
        Public Function Resize(ByVal id As Integer, ByVal width As Integer, ByVal height As Integer, ByVal mode As Drawing2D.InterpolationMode) As GdPictureStatus
            If Not lImages.ContainsKey(id) OrElse width < 1 OrElse height < 1 Then Return Status(GdPictureStatus.InvalidParameter)
            Dim bmp As New Bitmap(width, height, PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.InterpolationMode = mode
                g.DrawImage(lImages(id), 0, 0, width, height)
            End Using
            lImages(id).Dispose()
            lImages(id) = bmp
            Return Status(GdPictureStatus.OK)
        End Function

        Public Function SaveAsJPEG(ByVal id As Integer, ByVal path As String, ByVal quality As Integer) As GdPictureStatus
            Return Save(id, path, ImageFormat.Jpeg, Encoder.Quality, quality)
        End Function

        Public Function SaveAsPNG(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            Return Save(id, path, ImageFormat.Png)
        End Function

        Public Function SaveAsBMP(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            Return Save(id, path, ImageFormat.Bmp)
        End Function

        Public Function SaveAsGIF(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            Return Save(id, path, ImageFormat.Gif)
        End Function

        ' AUTO compresses with LZW; the quality applies to JPEG only.
        Public Function SaveAsTIFF(ByVal id As Integer, ByVal path As String, ByVal compression As TiffCompression, ByVal quality As Integer) As GdPictureStatus
            Return Save(id, path, ImageFormat.Tiff, Encoder.Compression, CLng(EncoderValue.CompressionLZW))
        End Function

        ' An uncompressed 32-bit Targa file: an 18-byte header, then the rows from the bottom up.
        Public Function SaveAsTGA(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            If Not lImages.ContainsKey(id) Then Return Status(GdPictureStatus.InvalidParameter)
            Try
                Dim bmp As Bitmap = lImages(id)
                Dim px() As Byte = Pixels(bmp)
                Using f As New IO.BinaryWriter(IO.File.Create(path))
                    f.Write(New Byte() {0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 0})
                    f.Write(CUShort(bmp.Width)) : f.Write(CUShort(bmp.Height))
                    f.Write(New Byte() {32, 8})
                    For y As Integer = bmp.Height - 1 To 0 Step -1
                        f.Write(px, y * bmp.Width * 4, bmp.Width * 4)
                    Next
                End Using
                Return Status(GdPictureStatus.OK)
            Catch ex As Exception
                Return Status(GdPictureStatus.GenericError)
            End Try
        End Function

        Public Function SaveAsWMF(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            Return Status(GdPictureStatus.UnsupportedFormat)
        End Function

        Public Function SaveAsXPM(ByVal id As Integer, ByVal path As String) As GdPictureStatus
            Return Status(GdPictureStatus.UnsupportedFormat)
        End Function

        Public Function ReleaseGdPictureImage(ByVal id As Integer) As GdPictureStatus
            If Not lImages.ContainsKey(id) Then Return Status(GdPictureStatus.InvalidParameter)
            lImages(id).Dispose()
            lImages.Remove(id)
            Return Status(GdPictureStatus.OK)
        End Function

        Public Sub ClearGdPicture()
            For Each bmp As Bitmap In lImages.Values
                bmp.Dispose()
            Next
            lImages.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ClearGdPicture()
        End Sub

        Private Function Add(ByVal bmp As Bitmap) As Integer
            lImages(lNextID) = bmp
            lNextID += 1
            lStat = GdPictureStatus.OK
            Return lNextID - 1
        End Function

        Private Function Fail(ByVal stat As GdPictureStatus) As Integer
            lStat = stat
            Return 0
        End Function

        Private Function Status(ByVal stat As GdPictureStatus) As GdPictureStatus
            lStat = stat
            Return stat
        End Function

        Private Function Save(ByVal id As Integer, ByVal path As String, ByVal format As ImageFormat, Optional ByVal param As Encoder = Nothing, Optional ByVal value As Long = 0) As GdPictureStatus
            If Not lImages.ContainsKey(id) Then Return Status(GdPictureStatus.InvalidParameter)
            Try
                If param Is Nothing Then
                    lImages(id).Save(path, format)
                Else
                    Dim codec As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = format.Guid)
                    Using ps As New EncoderParameters(1)
                        ps.Param(0) = New EncoderParameter(param, value)
                        lImages(id).Save(path, codec, ps)
                    End Using
                End If
                Return Status(GdPictureStatus.OK)
            Catch ex As Exception
                Return Status(GdPictureStatus.GenericError)
            End Try
        End Function

        ' The image as 32-bit BGRA bytes, row after row.
        Private Shared Function Pixels(ByVal bmp As Bitmap) As Byte()
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim px(w * h * 4 - 1) As Byte
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            For y As Integer = 0 To h - 1
                Marshal.Copy(data.Scan0 + y * data.Stride, px, y * w * 4, w * 4)
            Next
            bmp.UnlockBits(data)
            Return px
        End Function

    End Class

End Namespace
