' Stand-in for MindFusion.Utilities (the diagram library's unit conversion helper). Own code,
' written from the callers.
Imports System.Drawing
Imports MindFusion.Drawing

Namespace MindFusion

    Public NotInheritable Class Utilities

        Private Sub New()
        End Sub

        ''' <summary>Converts a rectangle in device pixels to the graphics' page unit (page scale and
        ''' transform left out), e.g. 32 pixels at 96 dpi give 8.47 millimetres.</summary>
        Public Shared Function DeviceToDoc(graphics As IGraphics, rect As Rectangle) As RectangleF
            Dim dpiX As Single = 96, dpiY As Single = 96
            Dim gdi As GdiGraphics = TryCast(graphics, GdiGraphics)
            If gdi IsNot Nothing Then
                dpiX = gdi.Graphics.DpiX
                dpiY = gdi.Graphics.DpiY
            End If
            Dim fx As Single = UnitsPerInch(graphics.PageUnit, dpiX) / dpiX
            Dim fy As Single = UnitsPerInch(graphics.PageUnit, dpiY) / dpiY
            Return New RectangleF(rect.X * fx, rect.Y * fy, rect.Width * fx, rect.Height * fy)
        End Function

        ''' <summary>Units of the given kind in one inch; pixel-like units count as the device's dpi.</summary>
        Friend Shared Function UnitsPerInch(unit As GraphicsUnit, dpi As Single) As Single
            Select Case unit
                Case GraphicsUnit.Millimeter
                    Return 25.4F
                Case GraphicsUnit.Inch
                    Return 1
                Case GraphicsUnit.Point
                    Return 72
                Case GraphicsUnit.Document
                    Return 300
                Case Else
                    Return dpi
            End Select
        End Function

    End Class

End Namespace
