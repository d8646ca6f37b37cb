' Stand-in for MindFusion.Drawing (the diagram library's drawing layer): the graphics wrapper that
' node Draw overrides paint through, and the brush and pen objects that items carry. Own code,
' written from the callers.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace MindFusion.Drawing

    ''' <summary>What a node's Draw override paints on: the screen, the overview or a printer page.</summary>
    Public Interface IGraphics
        Inherits IDisposable
        Property PageUnit As GraphicsUnit
        Sub DrawImage(image As Image, point As PointF)
        Sub DrawString(s As String, font As Font, brush As Brush, layoutRectangle As RectangleF, format As StringFormat)
    End Interface

    ''' <summary>IGraphics over a System.Drawing.Graphics.</summary>
    Public Class GdiGraphics
        Implements IGraphics

        Private ReadOnly mGraphics As Graphics

        Public Sub New(graphics As Graphics)
            mGraphics = graphics
        End Sub

        Friend ReadOnly Property Graphics As Graphics
            Get
                Return mGraphics
            End Get
        End Property

        Public Property PageUnit As GraphicsUnit Implements IGraphics.PageUnit
            Get
                Return mGraphics.PageUnit
            End Get
            Set(value As GraphicsUnit)
                mGraphics.PageUnit = value
            End Set
        End Property

        ''' <summary>The image keeps its pixel size, converted to the page unit (as Utilities.DeviceToDoc does).</summary>
        Public Sub DrawImage(image As Image, point As PointF) Implements IGraphics.DrawImage
            If image Is Nothing Then Exit Sub
            Dim size As RectangleF = Utilities.DeviceToDoc(Me, New Rectangle(0, 0, image.Width, image.Height))
            mGraphics.DrawImage(image, New RectangleF(point, size.Size))
        End Sub

        ''' <summary>The text is laid out in device pixels with the font scaled to the page unit, page scale
        ''' and transform (Mono's GDI+ draws text wrongly in other page units).</summary>
        Public Sub DrawString(s As String, font As Font, brush As Brush, layoutRectangle As RectangleF, format As StringFormat) Implements IGraphics.DrawString
            If String.IsNullOrEmpty(s) OrElse brush Is Nothing Then Exit Sub
            Dim g As Graphics = mGraphics
            Dim unitPx As Single = g.DpiY / Utilities.UnitsPerInch(g.PageUnit, g.DpiY) * g.PageScale
            Dim pts() As PointF = {layoutRectangle.Location, New PointF(layoutRectangle.Right, layoutRectangle.Bottom), PointF.Empty, New PointF(0, 1)}
            Using m As Matrix = g.Transform
                m.TransformPoints(pts)
            End Using
            For i As Integer = 0 To pts.Length - 1
                pts(i) = New PointF(pts(i).X * unitPx, pts(i).Y * unitPx)
            Next
            Dim pxPerUnitY As Single = CSng(Math.Sqrt((pts(3).X - pts(2).X) ^ 2 + (pts(3).Y - pts(2).Y) ^ 2))
            Dim emPx As Single = font.SizeInPoints / 72 * Utilities.UnitsPerInch(g.PageUnit, g.DpiY) * pxPerUnitY
            If emPx <= 0.5F Then Exit Sub
            Dim savedTransform As Matrix = g.Transform
            Dim savedUnit As GraphicsUnit = g.PageUnit
            Dim savedScale As Single = g.PageScale
            Try
                g.ResetTransform()
                g.PageUnit = GraphicsUnit.Pixel
                g.PageScale = 1
                Using f As New Font(font.FontFamily, emPx, font.Style, GraphicsUnit.Pixel), b As System.Drawing.Brush = brush.CreateGdiBrush()
                    g.DrawString(s, f, b, RectangleF.FromLTRB(pts(0).X, pts(0).Y, pts(1).X, pts(1).Y), format)
                End Using
            Finally
                g.PageUnit = savedUnit
                g.PageScale = savedScale
                g.Transform = savedTransform
                savedTransform.Dispose()
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            mGraphics.Dispose()
        End Sub
    End Class

    ''' <summary>A fill; items hold their own brush object.</summary>
    Public MustInherit Class Brush
        Friend MustOverride Function CreateGdiBrush() As System.Drawing.Brush
        Friend MustOverride ReadOnly Property Color As Color
    End Class

    Public Class SolidBrush
        Inherits Brush

        Private ReadOnly mColor As Color

        Public Sub New(color As Color)
            mColor = color
        End Sub

        ''' <summary>The colour as text: "#AARRGGBB", "#RRGGBB" or a colour name.</summary>
        Public Sub New(color As String)
            mColor = ColorText.Parse(color)
        End Sub

        Friend Overrides ReadOnly Property Color As Color
            Get
                Return mColor
            End Get
        End Property

        Friend Overrides Function CreateGdiBrush() As System.Drawing.Brush
            Return New System.Drawing.SolidBrush(mColor)
        End Function
    End Class

    ''' <summary>A line style; each link holds its own pen, so setting Color changes that link only.</summary>
    Public Class Pen
        Public Property Color As Color
        Public Property DashStyle As DashStyle = DashStyle.Solid
        Friend Property Width As Single

        Friend Sub New(color As Color, width As Single)
            Me.Color = color
            Me.Width = width
        End Sub

        ''' <summary>The designer's pen text, fields split by "/": the second is the colour (#AARRGGBB), the
        ''' third the width in diagram units; the others are not used here.</summary>
        Public Sub New(definition As String)
            Dim parts() As String = definition.Split("/"c)
            Color = Color.Black
            If parts.Length > 1 AndAlso parts(1) <> "" Then Color = ColorText.Parse(parts(1))
            If parts.Length > 2 AndAlso parts(2) <> "" Then
                Width = Single.Parse(parts(2), Globalization.CultureInfo.InvariantCulture)
            End If
        End Sub

        Friend Function Clone() As Pen
            Return New Pen(Color, Width) With {.DashStyle = DashStyle}
        End Function

        ''' <summary>A width of 0 draws one device pixel wide.</summary>
        Friend Function CreateGdiPen() As System.Drawing.Pen
            Dim p As New System.Drawing.Pen(Color, Width)
            p.DashStyle = DashStyle
            Return p
        End Function
    End Class

    Friend Module ColorText
        Friend Function Parse(text As String) As Color
            If text.StartsWith("#") AndAlso text.Length = 9 Then
                Return Color.FromArgb(Convert.ToInt32(text.Substring(1), 16))
            End If
            Return ColorTranslator.FromHtml(text)
        End Function
    End Module

End Namespace
