' Draws a diagram node as an icon with a text caption underneath, and sizes the node to fit both.
' Each property setter stores its value and then resets Bounds from CalculateSize, keeping the
' node's location. CalculateSize also sets Font from the italic, bold and strikeout flags. Draw
' then uses those bounds to center the icon at the top and lay the caption out below it. SaveTo
' and LoadFrom write and read the node's fields in one fixed order after the base node data, and
' the image goes through the persist context.
Imports MindFusion.Diagramming
Imports MindFusion.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO


#Region "IconNode"
<Serializable()> _
Public Class IconNodeRoot
    Inherits DiagramNode
    Private imgIcon As Image
    ''' <summary>
    ''' Caption text that is measured in CalculateSize and drawn beneath the icon.
    ''' </summary>
    Private title As String
    Private lCommand As String
    Private format As StringFormat
    ''' <summary>
    ''' HTML-style color string, parsed with ColorTranslator.FromHtml each time the node is drawn.
    ''' </summary>
    Private tcolor As String
    Private lItalic As Boolean
    Private lBold As Boolean
    Private lStrikeout As Boolean
    Private Shared defaultIcon As Image
    Private lCommandIndex As Integer
    Private lCommandData As String
    Private lXpos, lYpos As Single

    ''' <summary>
    ''' The icon's pixel size is converted to document units so it can be centered in Bounds. The
    ''' caption gets the strip from the icon's bottom edge to the bottom of Bounds. This needs
    ''' imgIcon to be set.
    ''' </summary>
    Public Overrides Sub Draw(ByVal graphics As MindFusion.Drawing.IGraphics, ByVal options As RenderOptions)
        Dim rimg As New Rectangle(0, 0, imgIcon.Width, imgIcon.Height)
        Dim imgSize As RectangleF = MindFusion.Utilities.DeviceToDoc(graphics, rimg)

        Dim rtext As RectangleF = Bounds
        Dim offset As New PointF
        ' Horizontal centering: with Bounds.X at 10, a width of 60 and an icon 48 wide, the icon
        ' starts at 10 + 30 - 24 = 16.
        offset.X = rtext.X + (Bounds.Width / 2) - (imgSize.Width / 2)

        rtext = Bounds
        offset.Y = rtext.Y
        ' The offset goes through the view's DocToClient and then back through ClientToDoc before
        ' the image is drawn.
        graphics.DrawImage(imgIcon, frmMain.dvWorkflow.ClientToDoc(frmMain.dvWorkflow.DocToClient(offset)))

        rtext = Bounds
        Dim textRect As RectangleF = RectangleF.FromLTRB(rtext.X, Bounds.Y + imgSize.Height, Me.Bounds.Right, Me.Bounds.Bottom)

        graphics.DrawString(title, Me.Font, New SolidBrush(System.Drawing.ColorTranslator.FromHtml(tcolor)), textRect, format)
    End Sub

    Public Overrides Sub DrawShadow(ByVal graphics As MindFusion.Drawing.IGraphics, ByVal options As RenderOptions)
        ' do nothing...
    End Sub

    ''' <summary>
    ''' The width is the larger of the icon width and the text width, and the height is their sum.
    ''' For example, an icon of 48×48 document units and text of 30×12 give 48×60. Parent and
    ''' imgIcon must both be non-null.
    ''' </summary>
    Private Function CalculateSize() As SizeF
        Dim fstyle As FontStyle = 0

        ' A 1×1 bitmap provides a Graphics whose PageUnit matches the diagram's measure unit, so
        ' the icon's pixels convert to the same units as the text.
        Dim bmp As New Bitmap(1, 1)
        Dim gfx As Graphics = Graphics.FromImage(bmp)
        Dim stringGraphics As IGraphics = New MindFusion.Drawing.GdiGraphics(gfx)
        stringGraphics.PageUnit = Parent.MeasureUnit

        Dim rimg As New Rectangle(0, 0, imgIcon.Width, imgIcon.Height)
        Dim imgSize As RectangleF = MindFusion.Utilities.DeviceToDoc(stringGraphics, rimg)
        stringGraphics.Dispose()
        bmp.Dispose()

        If lItalic Then
            fstyle = FontStyle.Italic
        End If
        If lBold Then
            ' The FontStyle values are separate bit flags, so adding them combines the styles the
            ' same way Or would.
            fstyle += FontStyle.Bold
        End If
        If lStrikeout Then
            fstyle += FontStyle.Strikeout
        End If
        Me.Font = New Font(Global.JalraTec.My.Resources.fontFamily, 8, fstyle, GraphicsUnit.Point)
        ' Int32.MaxValue as the width lets the caption keep its natural width instead of wrapping.
        Dim strSize As SizeF = Me.Parent.MeasureString(title, Me.Font, Int32.MaxValue, format)
        Return New SizeF(Math.Max(imgSize.Width, strSize.Width), imgSize.Height + strSize.Height)
    End Function

    ''' <summary>
    ''' The base creation update runs, but the start point is kept and the dragged size is replaced
    ''' with the content-fitted size.
    ''' </summary>
    Protected Overrides Sub UpdateCreate(ByVal current As System.Drawing.PointF)
        Dim start As PointF = MyBase.Bounds.Location
        MyBase.UpdateCreate(current)
        MyBase.Bounds = New RectangleF(start, CalculateSize)
    End Sub


    ''' <summary>
    ''' The fields must be written in exactly the order LoadFrom reads them, after the base data.
    ''' Reordering or adding a field breaks files that are already saved.
    ''' </summary>
    Protected Overrides Sub SaveTo(ByVal writer As BinaryWriter, ByVal ctx As MindFusion.Diagramming.PersistContext)
        MyBase.SaveTo(writer, ctx)
        writer.Write(title)
        writer.Write(lCommand)
        writer.Write(lCommandData)
        writer.Write(lCommandIndex)
        writer.Write(lItalic)
        writer.Write(lBold)
        writer.Write(lStrikeout)

        writer.Write(tcolor)
        ctx.SaveImage(imgIcon)
    End Sub

    ''' <summary>
    ''' Reads the fields back in the order SaveTo wrote them. String fields must not have been saved
    ''' as Nothing, because BinaryWriter.Write rejects a null string.
    ''' </summary>
    Protected Overrides Sub LoadFrom(ByVal reader As System.IO.BinaryReader, ByVal ctx As MindFusion.Diagramming.PersistContext)
        MyBase.LoadFrom(reader, ctx)
        title = reader.ReadString
        lCommand = reader.ReadString
        lCommandData = reader.ReadString
        lCommandIndex = reader.ReadInt32
        lItalic = reader.ReadBoolean
        lBold = reader.ReadBoolean
        lStrikeout = reader.ReadBoolean

        tcolor = reader.ReadString
        imgIcon = ctx.LoadImage()
    End Sub

    Public Property Icon() As Image
        Get
            Return imgIcon
        End Get
        Set(ByVal value As Image)
            imgIcon = value
            MyBase.Bounds = New RectangleF(MyBase.Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property Label() As String
        Get
            Return title
        End Get
        Set(ByVal value As String)
            title = value
            Bounds = New RectangleF(Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property TextColor() As String
        Get
            Return tcolor
        End Get
        Set(ByVal value As String)
            tcolor = value
            Bounds = New RectangleF(Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property Italic() As Boolean
        Get
            Return lItalic
        End Get
        Set(ByVal value As Boolean)
            lItalic = value
            MyBase.Bounds = New RectangleF(MyBase.Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property Bold() As Boolean
        Get
            Return lBold
        End Get
        Set(ByVal value As Boolean)
            lBold = value
            Bounds = New RectangleF(Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property CommandIndex() As Integer
        Get
            Return lCommandIndex
        End Get
        Set(ByVal value As Integer)
            lCommandIndex = value
            MyBase.Bounds = New RectangleF(MyBase.Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property CommandData() As String
        Get
            Return lCommandData
        End Get
        Set(ByVal value As String)
            lCommandData = value
            Bounds = New RectangleF(Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property Strikeout() As Boolean
        Get
            Return lStrikeout
        End Get
        Set(ByVal value As Boolean)
            lStrikeout = value
            MyBase.Bounds = New RectangleF(MyBase.Bounds.Location, CalculateSize)
        End Set
    End Property

    Public Property Command() As String
        Get
            Return lCommand
        End Get
        Set(ByVal value As String)
            lCommand = value
            Bounds = New RectangleF(Bounds.Location, CalculateSize)
        End Set
    End Property

    ''' <summary>
    ''' Builds a 48×48 bitmap once for the type. The resource string fontFamily is drawn in black,
    ''' bold, at 48 pixels over a transparent fill.
    ''' </summary>
    Shared Sub New()
        defaultIcon = New Bitmap(48, 48)
        Using g As Graphics = Graphics.FromImage(defaultIcon)
            Dim fnt As New Font(Global.JalraTec.My.Resources.fontFamily, 48, FontStyle.Bold, GraphicsUnit.Pixel)
            g.FillRectangle(Brushes.Transparent, 0, 0, 48, 48)
            g.DrawString(Global.JalraTec.My.Resources.fontFamily, fnt, Brushes.Black, 0F, 0F)
            fnt.Dispose()
        End Using
    End Sub
End Class
#End Region
