Imports MindFusion.Drawing
Imports MindFusion.Diagramming
Imports System.IO

''' <summary>
''' Draws a diagram node as an image centred above a text label, and keeps the node's size fitted to
''' that content: the constructors and every property setter call CalculateSize and keep the node's
''' top-left location.
''' </summary>
<Serializable()> _
Public Class IconNode
    Inherits MindFusion.Diagramming.DiagramNode
    ''' <summary>
    ''' Image drawn at the top of the node; the copy constructor assigns the same Image reference,
    ''' so a duplicate and its prototype share one Image object.
    ''' </summary>
    Private imgIcon As Image
    Private title As String = ""
    Private lCommand As String = ""
    Private format As StringFormat
    ''' <summary>
    ''' Text color is kept as an HTML color string and converted back with ColorTranslator.FromHtml
    ''' on every Draw, so any value assigned must be one FromHtml can parse.
    ''' </summary>
    Private tcolor As String = ColorTranslator.ToHtml(Color.Blue)
    Private lItalic As Boolean
    Private lBold As Boolean
    Private lStrikeout As Boolean
    ''' <summary>
    ''' One bitmap shared by every node built with the Diagram constructor until its Icon is
    ''' replaced.
    ''' </summary>
    Shared defaultIcon As Image
    Private lCommandIndex As Integer
    Private lCommandData As String = ""
    Private lXpos As Single
    Private lYpos As Single

    ''' <summary>
    ''' Runs once, before the first IconNode is created, to draw a black "?" on a transparent 32x32
    ''' bitmap that becomes the default icon.
    ''' </summary>
    Shared Sub New()
        ' Create a default icon.
        defaultIcon = New Bitmap(32, 32)
        Dim gr As Graphics = Graphics.FromImage(defaultIcon)
        Dim f As Font = New Font("Tahoma", 48, FontStyle.Bold, GraphicsUnit.Pixel)
        gr.FillRectangle(Brushes.Transparent, 0, 0, 32, 32)
        gr.DrawString("?", f, Brushes.Black, 0, 0)
        f.Dispose()
        gr.Dispose()
    End Sub

    Public Sub New(ByVal Prototype As IconNode)
        ' Required for node duplication and drag and drop.
        ' This constructor is called when the node is duplicated. 
        ' Initialize your custom data here.
        ' All other data is duplicated by the base class.
        MyBase.New(Prototype)

        imgIcon = Prototype.imgIcon
        title = Prototype.title
        ' The StringFormat is cloned so each node owns its own alignment settings; this needs the
        ' prototype's format to be set.
        format = DirectCast(Prototype.format.Clone(), StringFormat)
        tcolor = Prototype.tcolor
        lItalic = Prototype.lItalic
        lBold = Prototype.lBold
        lStrikeout = Prototype.lStrikeout
        lCommand = Prototype.lCommand
        lCommandIndex = Prototype.lCommandIndex
        lCommandData = Prototype.lCommandData
        ' Bounds are recomputed only after all fields are copied, because CalculateSize reads the
        ' icon, title and style flags.
        Bounds = New RectangleF(Bounds.Location, CalculateSize())
    End Sub

    Public Sub New(ByVal diagram As Diagram)
        MyBase.New(diagram)

        imgIcon = defaultIcon
        title = "New Command"
        format = New StringFormat()
        format.Alignment = StringAlignment.Center
        format.LineAlignment = StringAlignment.Center

        ' CalculateSize runs after format is created because MeasureString uses it; it also needs
        ' the node's Parent diagram for the measure unit.
        Bounds = New RectangleF(Bounds.Location, CalculateSize())
    End Sub

    Public Overrides Sub Draw(ByVal graphics As IGraphics, ByVal options As RenderOptions)
        ' The icon's pixel size is converted to document units, then the icon is centred
        ' horizontally at the top of Bounds: with Bounds.X 10, width 40 and icon width 8, X is 10
        ' + 20 - 4 = 26.
        Dim rect As New Rectangle(0, 0, imgIcon.Width, imgIcon.Height)
        Dim iRect As RectangleF = MindFusion.Utilities.DeviceToDoc(graphics, rect)
        Dim iRectLoc As New PointF With {.X = Bounds.X + Bounds.Width / 2 - iRect.Width / 2, .Y = Bounds.Y}

        ' The location is passed through the main form's workflow view with DocToClient and then
        ' ClientToDoc before drawing, so Draw depends on frmMain.dvWorkflow existing.
        graphics.DrawImage(imgIcon, frmMain.dvWorkflow.ClientToDoc(frmMain.dvWorkflow.DocToClient(iRectLoc)))
        ' The label gets the rest of the node below the icon's height, and format centres the
        ' title inside that area.
        Dim textRect As RectangleF = RectangleF.FromLTRB(Bounds.X, Bounds.Y + iRect.Height, Bounds.Right, Bounds.Bottom)
        graphics.DrawString(title, MyBase.Font, New SolidBrush(ColorTranslator.FromHtml(tcolor)), textRect, format)
    End Sub 'Draw

    Public Overrides Sub DrawShadow(ByVal graphics As IGraphics, ByVal options As RenderOptions)
        ' This image node does not have shadow.
    End Sub 'DrawShadow

    ''' <summary>
    ''' Returns the content size in the diagram's units: width is the larger of icon and text
    ''' widths, height is their sum. An icon of 8 by 8 with text measuring 20 by 4 gives 20 by 12.
    ''' </summary>
    Private Function CalculateSize() As SizeF

        ' A throwaway 1x1 bitmap supplies a Graphics whose PageUnit can be set to the diagram's
        ' MeasureUnit for the pixel-to-document conversion.
        Dim temp As New Bitmap(1, 1)
        Dim gr As Graphics = Graphics.FromImage(temp)
        Dim mfGr As IGraphics = New GdiGraphics(gr)

        mfGr.PageUnit = Parent.MeasureUnit

        Dim rect As New Rectangle(0, 0, imgIcon.Width, imgIcon.Height)
        Dim iRect As RectangleF = MindFusion.Utilities.DeviceToDoc(mfGr, rect)

        mfGr.Dispose()
        temp.Dispose()

        ' Each style flag is added at most once, so the sum equals the bitwise combination; with
        ' no flags set the style stays Regular.
        Dim fFont As FontStyle
        If lItalic Then
            fFont = FontStyle.Italic
        End If
        If lBold Then
            fFont = fFont + FontStyle.Bold
        End If
        If lStrikeout Then
            fFont = fFont + FontStyle.Strikeout
        End If
        ' The base Font is replaced on each call, so the label always uses 8 pt Tahoma with the
        ' current flags, and Draw picks that font up.
        MyBase.Font = New Font("Tahoma", 8, fFont, GraphicsUnit.Point)

        ' A maximum width of Int32.MaxValue measures the title without wrapping at any width.
        Dim sText As SizeF = Parent.MeasureString(title, MyBase.Font, Int32.MaxValue, format)

        Return New SizeF(Math.Max(iRect.Width, sText.Width), iRect.Height + sText.Height)
    End Function 'CalculateSize

    Protected Overrides Sub UpdateCreate(ByVal current As PointF)
        MyBase.UpdateCreate(current)

        ' While the node is being drawn interactively it sits with its top-left at the pointer and
        ' keeps its natural size, ignoring the dragged rectangle.
        Bounds = New RectangleF(current, CalculateSize())
    End Sub

#Region "Save and Load"
    ''' <summary>
    ''' The write order here must match the read order in LoadFrom exactly; the StringFormat is not
    ''' stored, so a loaded node keeps the format its constructor created.
    ''' </summary>
    Protected Overrides Sub SaveTo(ByVal writer As BinaryWriter, ByVal ctx As PersistContext)

        MyBase.SaveTo(writer, ctx) ' Serialize base properties

        ' Serialize properties of this node.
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

    ' Called when a diagram is loaded from an archive
    Protected Overrides Sub LoadFrom(ByVal reader As BinaryReader, ByVal ctx As PersistContext)

        MyBase.LoadFrom(reader, ctx) ' Load base properties

        ' Deserialize properties of this node.
        title = reader.ReadString()
        lCommand = reader.ReadString
        lCommandData = reader.ReadString
        lCommandIndex = reader.ReadInt32
        lItalic = reader.ReadBoolean
        lBold = reader.ReadBoolean
        lStrikeout = reader.ReadBoolean
        tcolor = reader.ReadString
        ' Bounds are not recalculated after loading, so the node keeps the size read by the base
        ' class.
        imgIcon = ctx.LoadImage()
    End Sub
#End Region

    ''' <summary>
    ''' Each setter below stores its value and re-runs CalculateSize, which also rebuilds the base
    ''' Font from the style flags, while keeping the top-left location.
    ''' </summary>
    Public Property Icon() As Image
        Get
            Return imgIcon
        End Get
        Set(ByVal Value As Image)
            imgIcon = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property Label() As String
        Get
            Return title
        End Get
        Set(ByVal Value As String)
            title = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property TextColor() As String
        Get
            Return tcolor
        End Get
        Set(ByVal Value As String)
            tcolor = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property Italic() As Boolean
        Get
            Return lItalic
        End Get
        Set(ByVal Value As Boolean)
            lItalic = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property


    Public Property Bold() As Boolean
        Get
            Return lBold
        End Get
        Set(ByVal Value As Boolean)
            lBold = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property CommandIndex() As Integer
        Get
            Return lCommandIndex
        End Get
        Set(ByVal Value As Integer)
            lCommandIndex = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property CommandData() As String
        Get
            Return lCommandData
        End Get
        Set(ByVal Value As String)
            lCommandData = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property Strikeout() As Boolean
        Get
            Return lStrikeout
        End Get
        Set(ByVal Value As Boolean)
            lStrikeout = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property

    Public Property Command() As String
        Get
            Return lCommand
        End Get
        Set(ByVal Value As String)
            lCommand = Value
            Bounds = New RectangleF(Bounds.Location, CalculateSize())
        End Set
    End Property
End Class
