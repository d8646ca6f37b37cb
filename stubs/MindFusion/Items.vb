' Stand-in for the MindFusion.Diagramming item classes (diagram library): nodes, shape nodes, links,
' shapes and the persistence context that node SaveTo/LoadFrom overrides use. Own code, written from
' the callers.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports MindFusion.Drawing

Namespace MindFusion.Diagramming

    ''' <summary>Passed to Draw; the stand-in has no render settings.</summary>
    Public Class RenderOptions
    End Class

    ''' <summary>An item whose text the DiagramView can edit in place (BeginEdit).</summary>
    Public Interface InplaceEditable
    End Interface

    Public MustInherit Class DiagramItem

        Friend mParent As Diagram
        Private mToolTip As String = ""
        Private mHyperLink As String = ""
        Private mTag As Object
        Friend mBrush As MindFusion.Drawing.Brush

        Public ReadOnly Property Parent As Diagram
            Get
                Return mParent
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return mToolTip
            End Get
            Set(value As String)
                mToolTip = If(value, "")
            End Set
        End Property

        Public Property HyperLink As String
            Get
                Return mHyperLink
            End Get
            Set(value As String)
                mHyperLink = If(value, "")
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return mTag
            End Get
            Set(value As Object)
                mTag = value
            End Set
        End Property

        ''' <summary>The fill; an item without its own brush uses the diagram's default.</summary>
        Public Property Brush As MindFusion.Drawing.Brush
            Get
                If mBrush Is Nothing AndAlso mParent IsNot Nothing Then Return DefaultBrush()
                Return mBrush
            End Get
            Set(value As MindFusion.Drawing.Brush)
                mBrush = value
                Changed()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return mParent IsNot Nothing AndAlso mParent.Selection.Items.Contains(Me)
            End Get
            Set(value As Boolean)
                If mParent Is Nothing Then Exit Property
                If value Then
                    mParent.Selection.AddItem(Me)
                Else
                    mParent.Selection.RemoveItem(Me)
                End If
            End Set
        End Property

        ''' <summary>Puts the item under all others.</summary>
        Public Sub ZBottom()
            If mParent Is Nothing Then Exit Sub
            mParent.ZOrder.Remove(Me)
            mParent.ZOrder.Insert(0, Me)
            Changed()
        End Sub

        Public MustOverride Sub Draw(graphics As IGraphics, options As RenderOptions)

        ''' <summary>Drawn before Draw when the diagram's ShadowsStyle is not None.</summary>
        Public Overridable Sub DrawShadow(graphics As IGraphics, options As RenderOptions)
        End Sub

        Protected Overridable Sub SaveTo(writer As BinaryWriter, ctx As PersistContext)
            writer.Write(mToolTip)
            writer.Write(mHyperLink)
            ctx.SaveTag(mTag)
            ctx.SaveBrush(mBrush)
        End Sub

        Protected Overridable Sub LoadFrom(reader As BinaryReader, ctx As PersistContext)
            mToolTip = reader.ReadString()
            mHyperLink = reader.ReadString()
            mTag = ctx.LoadTag()
            mBrush = ctx.LoadBrush()
        End Sub

        Friend Sub Save(writer As BinaryWriter, ctx As PersistContext)
            SaveTo(writer, ctx)
        End Sub

        Friend Sub Load(reader As BinaryReader, ctx As PersistContext)
            LoadFrom(reader, ctx)
        End Sub

        Friend Overridable Function DefaultBrush() As MindFusion.Drawing.Brush
            Return Nothing
        End Function

        ''' <summary>True when the point (diagram units) is on the item.</summary>
        Friend MustOverride Function HitTest(point As PointF, tolerance As Single) As Boolean

        Friend Sub Changed()
            If mParent IsNot Nothing Then mParent.OnItemChanged()
        End Sub

    End Class

    Public MustInherit Class DiagramNode
        Inherits DiagramItem

        Private mBounds As New RectangleF(0, 0, 20, 20)
        Private mFont As Font
        Private ReadOnly mIncoming As New DiagramLinkCollection(Nothing)
        Private ReadOnly mOutgoing As New DiagramLinkCollection(Nothing)

        Protected Sub New()
        End Sub

        ''' <summary>The node belongs to the diagram (Parent) but is shown only once added to its Nodes.</summary>
        Protected Sub New(parent As Diagram)
            mParent = parent
        End Sub

        ''' <summary>Copies the prototype's base properties, not its links.</summary>
        Protected Sub New(prototype As DiagramNode)
            mParent = prototype.mParent
            mBounds = prototype.mBounds
            mFont = prototype.mFont
            ToolTip = prototype.ToolTip
            HyperLink = prototype.HyperLink
            Tag = prototype.Tag
            mBrush = prototype.mBrush
            AllowIncomingLinks = prototype.AllowIncomingLinks
            AllowOutgoingLinks = prototype.AllowOutgoingLinks
            EnabledHandles = prototype.EnabledHandles
            HandlesStyle = prototype.HandlesStyle
            ShadowOffsetX = prototype.ShadowOffsetX
            ShadowOffsetY = prototype.ShadowOffsetY
        End Sub

        ''' <summary>Position and size in diagram units.</summary>
        Public Property Bounds As RectangleF
            Get
                Return mBounds
            End Get
            Set(value As RectangleF)
                mBounds = value
                Changed()
            End Set
        End Property

        ''' <summary>Moves the top-left corner to (x, y), keeping the size.</summary>
        Public Sub Move(x As Single, y As Single)
            Bounds = New RectangleF(x, y, mBounds.Width, mBounds.Height)
        End Sub

        Public Property Font As Font
            Get
                If mFont IsNot Nothing Then Return mFont
                If mParent IsNot Nothing Then Return mParent.Font
                Return SystemFonts.DefaultFont
            End Get
            Set(value As Font)
                mFont = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property IncomingLinks As DiagramLinkCollection
            Get
                Return mIncoming
            End Get
        End Property

        Public ReadOnly Property OutgoingLinks As DiagramLinkCollection
            Get
                Return mOutgoing
            End Get
        End Property

        ''' <summary>Whether the user may draw links ending here.</summary>
        Public Property AllowIncomingLinks As Boolean = True
        ''' <summary>Whether the user may draw links starting here.</summary>
        Public Property AllowOutgoingLinks As Boolean = True
        Public Property EnabledHandles As AdjustmentHandles = AdjustmentHandles.All
        Public Property HandlesStyle As HandlesStyle = HandlesStyle.SquareHandles
        Public Property ShadowOffsetX As Single = 1
        Public Property ShadowOffsetY As Single = 1

        ''' <summary>Called while a node is drawn out by the mouse (not under Behavior.Modify, where code
        ''' creates the nodes): stretches the node from its top-left corner to the given point.</summary>
        Protected Overridable Sub UpdateCreate(current As PointF)
            Bounds = RectangleF.FromLTRB(Math.Min(mBounds.X, current.X), Math.Min(mBounds.Y, current.Y),
                                         Math.Max(mBounds.X, current.X), Math.Max(mBounds.Y, current.Y))
        End Sub

        Protected Overrides Sub SaveTo(writer As BinaryWriter, ctx As PersistContext)
            MyBase.SaveTo(writer, ctx)
            writer.Write(mBounds.X) : writer.Write(mBounds.Y) : writer.Write(mBounds.Width) : writer.Write(mBounds.Height)
            ctx.SaveFont(mFont)
            writer.Write(AllowIncomingLinks)
            writer.Write(AllowOutgoingLinks)
            writer.Write(CInt(EnabledHandles))
            writer.Write(CInt(HandlesStyle))
            writer.Write(ShadowOffsetX)
            writer.Write(ShadowOffsetY)
        End Sub

        Protected Overrides Sub LoadFrom(reader As BinaryReader, ctx As PersistContext)
            MyBase.LoadFrom(reader, ctx)
            mBounds = New RectangleF(reader.ReadSingle(), reader.ReadSingle(), reader.ReadSingle(), reader.ReadSingle())
            mFont = ctx.LoadFont()
            AllowIncomingLinks = reader.ReadBoolean()
            AllowOutgoingLinks = reader.ReadBoolean()
            EnabledHandles = CType(reader.ReadInt32(), AdjustmentHandles)
            HandlesStyle = CType(reader.ReadInt32(), HandlesStyle)
            ShadowOffsetX = reader.ReadSingle()
            ShadowOffsetY = reader.ReadSingle()
        End Sub

        Friend Overrides Function HitTest(point As PointF, tolerance As Single) As Boolean
            Return mBounds.Contains(point)
        End Function

        ''' <summary>Where the line from the centre towards the given point leaves the bounds.</summary>
        Friend Function BorderPoint(toward As PointF) As PointF
            Dim c As New PointF(mBounds.X + mBounds.Width / 2, mBounds.Y + mBounds.Height / 2)
            Dim dx As Single = toward.X - c.X, dy As Single = toward.Y - c.Y
            If dx = 0 AndAlso dy = 0 Then Return c
            Dim tx As Single = If(dx = 0, Single.MaxValue, (mBounds.Width / 2) / Math.Abs(dx))
            Dim ty As Single = If(dy = 0, Single.MaxValue, (mBounds.Height / 2) / Math.Abs(dy))
            Dim t As Single = Math.Min(Math.Min(tx, ty), 1)
            Return New PointF(c.X + dx * t, c.Y + dy * t)
        End Function

        Friend ReadOnly Property Center As PointF
            Get
                Return New PointF(mBounds.X + mBounds.Width / 2, mBounds.Y + mBounds.Height / 2)
            End Get
        End Property

    End Class

    ''' <summary>A box drawn with a Shape outline, a fill and text (the comment boxes).</summary>
    Public Class ShapeNode
        Inherits DiagramNode
        Implements InplaceEditable

        Private mShape As Shape
        Private mText As String = ""
        Private mTextColor As Color = Color.Black
        Private mTextFormat As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}

        Public Sub New()
        End Sub

        Public Sub New(parent As Diagram)
            MyBase.New(parent)
        End Sub

        Public Property Shape As Shape
            Get
                If mShape IsNot Nothing Then Return mShape
                If mParent IsNot Nothing AndAlso mParent.DefaultShape IsNot Nothing Then Return mParent.DefaultShape
                Return Shape.FromId("Rectangle")
            End Get
            Set(value As Shape)
                mShape = value
                Changed()
            End Set
        End Property

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = If(value, "")
                Changed()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return mTextColor
            End Get
            Set(value As Color)
                mTextColor = value
                Changed()
            End Set
        End Property

        ''' <summary>Alignment of the text; change its members in place.</summary>
        Public ReadOnly Property TextFormat As StringFormat
            Get
                Return mTextFormat
            End Get
        End Property

        Friend Overrides Function DefaultBrush() As MindFusion.Drawing.Brush
            Return mParent.ShapeBrush
        End Function

        Public Overrides Sub DrawShadow(graphics As IGraphics, options As RenderOptions)
            Dim g As Graphics = DirectCast(graphics, GdiGraphics).Graphics
            Dim r As RectangleF = Bounds
            r.Offset(ShadowOffsetX, ShadowOffsetY)
            Using path As GraphicsPath = Shape.CreatePath(Shape.Outline, r), b As New System.Drawing.SolidBrush(Color.FromArgb(80, Color.Black))
                g.FillPath(b, path)
            End Using
        End Sub

        Public Overrides Sub Draw(graphics As IGraphics, options As RenderOptions)
            Dim g As Graphics = DirectCast(graphics, GdiGraphics).Graphics
            Dim s As Shape = Shape
            Using path As GraphicsPath = s.CreatePath(s.Outline, Bounds)
                Dim fill As MindFusion.Drawing.Brush = Brush
                If fill IsNot Nothing Then
                    Using b As System.Drawing.Brush = fill.CreateGdiBrush()
                        g.FillPath(b, path)
                    End Using
                End If
                Using p As New System.Drawing.Pen(Color.Black, 0)
                    g.DrawPath(p, path)
                    If s.Decorations IsNot Nothing Then
                        Using deco As GraphicsPath = s.CreatePath(s.Decorations, Bounds)
                            g.DrawPath(p, deco)
                        End Using
                    End If
                End Using
            End Using
            Dim textRect As RectangleF = Bounds
            If s.TextArea IsNot Nothing Then
                Using area As GraphicsPath = s.CreatePath(s.TextArea, Bounds)
                    textRect = area.GetBounds()
                End Using
            End If
            graphics.DrawString(mText, Font, New MindFusion.Drawing.SolidBrush(mTextColor), textRect, mTextFormat)
        End Sub

        Protected Overrides Sub SaveTo(writer As BinaryWriter, ctx As PersistContext)
            MyBase.SaveTo(writer, ctx)
            writer.Write(If(mShape Is Nothing, "", mShape.Id))
            writer.Write(mText)
            writer.Write(mTextColor.ToArgb())
            writer.Write(CInt(mTextFormat.Alignment))
            writer.Write(CInt(mTextFormat.LineAlignment))
        End Sub

        Protected Overrides Sub LoadFrom(reader As BinaryReader, ctx As PersistContext)
            MyBase.LoadFrom(reader, ctx)
            Dim id As String = reader.ReadString()
            mShape = If(id = "", Nothing, Shape.FromId(id))
            mText = reader.ReadString()
            mTextColor = Color.FromArgb(reader.ReadInt32())
            mTextFormat.Alignment = CType(reader.ReadInt32(), StringAlignment)
            mTextFormat.LineAlignment = CType(reader.ReadInt32(), StringAlignment)
        End Sub

    End Class

    ''' <summary>A straight line from its origin node to its destination node, with an optional head.</summary>
    Public Class DiagramLink
        Inherits DiagramItem

        Private mOrigin As DiagramNode
        Private mDestination As DiagramNode
        Private mPen As MindFusion.Drawing.Pen
        Private mHeadPen As MindFusion.Drawing.Pen
        Private mHeadShape As ArrowHead

        ''' <summary>A link with the diagram's default pen, brush and head; not yet in the diagram's Links.</summary>
        Friend Sub New(parent As Diagram, origin As DiagramNode, destination As DiagramNode)
            mParent = parent
            mOrigin = origin
            mDestination = destination
            mPen = parent.LinkPen.Clone()
            mHeadPen = parent.LinkPen.Clone()
            mBrush = parent.LinkBrush
            mHeadShape = parent.LinkHeadShape
        End Sub

        Public ReadOnly Property Origin As DiagramNode
            Get
                Return mOrigin
            End Get
        End Property

        Public ReadOnly Property Destination As DiagramNode
            Get
                Return mDestination
            End Get
        End Property

        ''' <summary>The line; set its members in place.</summary>
        Public ReadOnly Property Pen As MindFusion.Drawing.Pen
            Get
                Return mPen
            End Get
        End Property

        ''' <summary>The outline of the head; set its members in place.</summary>
        Public ReadOnly Property HeadPen As MindFusion.Drawing.Pen
            Get
                Return mHeadPen
            End Get
        End Property

        Public Property HeadShape As ArrowHead
            Get
                Return mHeadShape
            End Get
            Set(value As ArrowHead)
                mHeadShape = value
                Changed()
            End Set
        End Property

        ''' <summary>Straight links cross nothing to mark; the link is only redrawn.</summary>
        Public Sub UpdateIntersections()
            Changed()
        End Sub

        ''' <summary>Moves the ends to other nodes, keeping the nodes' link lists in step.</summary>
        Friend Sub Reconnect(origin As DiagramNode, destination As DiagramNode)
            Dim attached As Boolean = mParent IsNot Nothing AndAlso mParent.Links.Contains(Me)
            If attached Then
                mOrigin.OutgoingLinks.Remove(Me)
                mDestination.IncomingLinks.Remove(Me)
            End If
            mOrigin = origin
            mDestination = destination
            If attached Then
                mOrigin.OutgoingLinks.Add(Me)
                mDestination.IncomingLinks.Add(Me)
            End If
            Changed()
        End Sub

        ''' <summary>Start and end: the node borders on the line between the two centres.</summary>
        Friend Function EndPoints() As PointF()
            Return New PointF() {mOrigin.BorderPoint(mDestination.Center), mDestination.BorderPoint(mOrigin.Center)}
        End Function

        Public Overrides Sub Draw(graphics As IGraphics, options As RenderOptions)
            Dim g As Graphics = DirectCast(graphics, GdiGraphics).Graphics
            Dim pts() As PointF = EndPoints()
            Using p As System.Drawing.Pen = mPen.CreateGdiPen()
                g.DrawLine(p, pts(0), pts(1))
            End Using
            If mHeadShape = ArrowHead.None Then Exit Sub
            Dim dx As Single = pts(1).X - pts(0).X, dy As Single = pts(1).Y - pts(0).Y
            Dim len As Single = CSng(Math.Sqrt(dx * dx + dy * dy))
            If len = 0 Then Exit Sub
            Dim size As Single = If(mParent IsNot Nothing, mParent.LinkHeadShapeSize, 4)
            Dim ux As Single = dx / len, uy As Single = dy / len
            Dim tip As PointF = pts(1)
            Dim baseC As New PointF(tip.X - ux * size, tip.Y - uy * size)
            Dim left As New PointF(baseC.X - uy * size / 2, baseC.Y + ux * size / 2)
            Dim right As New PointF(baseC.X + uy * size / 2, baseC.Y - ux * size / 2)
            Using hp As System.Drawing.Pen = mHeadPen.CreateGdiPen()
                hp.DashStyle = DashStyle.Solid
                If mHeadShape = ArrowHead.StickArrow Then
                    g.DrawLines(hp, New PointF() {left, tip, right})
                    Exit Sub
                End If
                Dim poly() As PointF
                If mHeadShape = ArrowHead.BowArrow Then
                    Dim notch As New PointF(tip.X - ux * size * 0.6F, tip.Y - uy * size * 0.6F)
                    poly = New PointF() {tip, left, notch, right}
                Else
                    poly = New PointF() {tip, left, right}
                End If
                Dim fill As MindFusion.Drawing.Brush = Brush
                If fill IsNot Nothing Then
                    Using b As System.Drawing.Brush = fill.CreateGdiBrush()
                        g.FillPolygon(b, poly)
                    End Using
                End If
                g.DrawPolygon(hp, poly)
            End Using
        End Sub

        Friend Overrides Function HitTest(point As PointF, tolerance As Single) As Boolean
            Dim pts() As PointF = EndPoints()
            Dim dx As Single = pts(1).X - pts(0).X, dy As Single = pts(1).Y - pts(0).Y
            Dim len2 As Single = dx * dx + dy * dy
            Dim t As Single = 0
            If len2 > 0 Then t = Math.Max(0, Math.Min(1, ((point.X - pts(0).X) * dx + (point.Y - pts(0).Y) * dy) / len2))
            Dim px As Single = pts(0).X + t * dx - point.X, py As Single = pts(0).Y + t * dy - point.Y
            Return px * px + py * py <= tolerance * tolerance
        End Function

        Protected Overrides Sub SaveTo(writer As BinaryWriter, ctx As PersistContext)
            MyBase.SaveTo(writer, ctx)
            ctx.SavePen(mPen)
            ctx.SavePen(mHeadPen)
            writer.Write(CInt(mHeadShape))
        End Sub

        Protected Overrides Sub LoadFrom(reader As BinaryReader, ctx As PersistContext)
            MyBase.LoadFrom(reader, ctx)
            mPen = ctx.LoadPen()
            mHeadPen = ctx.LoadPen()
            mHeadShape = CType(reader.ReadInt32(), ArrowHead)
        End Sub

    End Class

    ''' <summary>A node outline made of templates in percent of the node's bounds (0..100), registered under
    ''' its id. The predefined "Rectangle" is always there.</summary>
    Public Class Shape

        Private Shared ReadOnly shapes As New Dictionary(Of String, Shape)(StringComparer.OrdinalIgnoreCase)

        Friend ReadOnly Outline As ElementTemplate()
        Friend ReadOnly Decorations As ElementTemplate()
        Friend ReadOnly TextArea As ElementTemplate()
        Friend ReadOnly FillMode As FillMode
        Friend ReadOnly Id As String

        Shared Sub New()
            Dim rect As New Shape(New ElementTemplate() {
                New LineTemplate(0, 0, 100, 0), New LineTemplate(100, 0, 100, 100),
                New LineTemplate(100, 100, 0, 100), New LineTemplate(0, 100, 0, 0)}, Nothing, Nothing, FillMode.Winding, "Rectangle")
        End Sub

        ''' <summary>decorations are extra lines drawn inside; textArea is where the text goes (the whole
        ''' node when Nothing).</summary>
        Public Sub New(outline As ElementTemplate(), decorations As ElementTemplate(), textArea As ElementTemplate(), fillMode As FillMode, id As String)
            Me.Outline = outline
            Me.Decorations = decorations
            Me.TextArea = textArea
            Me.FillMode = fillMode
            Me.Id = id
            If id IsNot Nothing Then shapes(id) = Me
        End Sub

        ''' <summary>The shape registered under the id, or Nothing.</summary>
        Public Shared Function FromId(id As String) As Shape
            Dim s As Shape = Nothing
            shapes.TryGetValue(id, s)
            Return s
        End Function

        Friend Function CreatePath(templates As ElementTemplate(), bounds As RectangleF) As GraphicsPath
            Dim path As New GraphicsPath(FillMode)
            If templates IsNot Nothing Then
                For Each t As ElementTemplate In templates
                    t.AddTo(path, bounds)
                Next
                path.CloseFigure()
            End If
            Return path
        End Function

    End Class

    Public MustInherit Class ElementTemplate
        Friend MustOverride Sub AddTo(path As GraphicsPath, bounds As RectangleF)

        Protected Shared Function MapPoint(x As Single, y As Single, bounds As RectangleF) As PointF
            Return New PointF(bounds.X + bounds.Width * x / 100, bounds.Y + bounds.Height * y / 100)
        End Function
    End Class

    Public Class LineTemplate
        Inherits ElementTemplate

        Private ReadOnly x1, y1, x2, y2 As Single

        Public Sub New(x1 As Single, y1 As Single, x2 As Single, y2 As Single)
            Me.x1 = x1 : Me.y1 = y1 : Me.x2 = x2 : Me.y2 = y2
        End Sub

        Friend Overrides Sub AddTo(path As GraphicsPath, bounds As RectangleF)
            path.AddLine(MapPoint(x1, y1, bounds), MapPoint(x2, y2, bounds))
        End Sub
    End Class

    ''' <summary>Handed to SaveTo/LoadFrom: writes and reads what a plain BinaryWriter cannot.</summary>
    Public Class PersistContext

        Private ReadOnly mWriter As BinaryWriter
        Private ReadOnly mReader As BinaryReader

        Friend Sub New(writer As BinaryWriter)
            mWriter = writer
        End Sub

        Friend Sub New(reader As BinaryReader)
            mReader = reader
        End Sub

        Public Sub SaveImage(image As Image)
            mWriter.Write(image IsNot Nothing)
            If image Is Nothing Then Exit Sub
            Using ms As New MemoryStream()
                image.Save(ms, ImageFormat.Png)
                mWriter.Write(CInt(ms.Length))
                mWriter.Write(ms.ToArray())
            End Using
        End Sub

        Public Function LoadImage() As Image
            If Not mReader.ReadBoolean() Then Return Nothing
            Dim data() As Byte = mReader.ReadBytes(mReader.ReadInt32())
            Using ms As New MemoryStream(data), img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Function

        ''' <summary>Tags of simple types (numbers, text, dates, booleans) are kept; others come back as Nothing.</summary>
        Friend Sub SaveTag(tag As Object)
            Dim code As TypeCode = If(tag Is Nothing, TypeCode.Empty, Type.GetTypeCode(tag.GetType()))
            If code = TypeCode.Object OrElse code = TypeCode.DBNull Then code = TypeCode.Empty
            mWriter.Write(CInt(code))
            If code = TypeCode.Empty Then Exit Sub
            mWriter.Write(Convert.ToString(tag, Globalization.CultureInfo.InvariantCulture))
        End Sub

        Friend Function LoadTag() As Object
            Dim code As TypeCode = CType(mReader.ReadInt32(), TypeCode)
            If code = TypeCode.Empty Then Return Nothing
            Return Convert.ChangeType(mReader.ReadString(), code, Globalization.CultureInfo.InvariantCulture)
        End Function

        Friend Sub SaveBrush(brush As MindFusion.Drawing.Brush)
            mWriter.Write(brush IsNot Nothing)
            If brush IsNot Nothing Then mWriter.Write(brush.Color.ToArgb())
        End Sub

        Friend Function LoadBrush() As MindFusion.Drawing.Brush
            If Not mReader.ReadBoolean() Then Return Nothing
            Return New MindFusion.Drawing.SolidBrush(Color.FromArgb(mReader.ReadInt32()))
        End Function

        Friend Sub SavePen(pen As MindFusion.Drawing.Pen)
            mWriter.Write(pen.Color.ToArgb())
            mWriter.Write(pen.Width)
            mWriter.Write(CInt(pen.DashStyle))
        End Sub

        Friend Function LoadPen() As MindFusion.Drawing.Pen
            Dim pen As New MindFusion.Drawing.Pen(Color.FromArgb(mReader.ReadInt32()), mReader.ReadSingle())
            pen.DashStyle = CType(mReader.ReadInt32(), DashStyle)
            Return pen
        End Function

        Friend Sub SaveFont(font As Font)
            mWriter.Write(font IsNot Nothing)
            If font Is Nothing Then Exit Sub
            mWriter.Write(font.FontFamily.Name)
            mWriter.Write(font.Size)
            mWriter.Write(CInt(font.Style))
            mWriter.Write(CInt(font.Unit))
        End Sub

        Friend Function LoadFont() As Font
            If Not mReader.ReadBoolean() Then Return Nothing
            Return New Font(mReader.ReadString(), mReader.ReadSingle(), CType(mReader.ReadInt32(), FontStyle), CType(mReader.ReadInt32(), GraphicsUnit))
        End Function

    End Class

    Public Class DiagramNodeCollection
        Inherits Collection(Of DiagramNode)

        Private ReadOnly mOwner As Diagram

        Friend Sub New(owner As Diagram)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DiagramNode)
            MyBase.InsertItem(index, item)
            mOwner.OnNodeAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item As DiagramNode = Me(index)
            MyBase.RemoveItem(index)
            mOwner.OnNodeRemoved(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DiagramNode)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            For i As Integer = Count - 1 To 0 Step -1
                RemoveItem(i)
            Next
        End Sub
    End Class

    ''' <summary>The diagram's links, or (without an owner) a node's incoming or outgoing links.</summary>
    Public Class DiagramLinkCollection
        Inherits Collection(Of DiagramLink)

        Private ReadOnly mOwner As Diagram

        Friend Sub New(owner As Diagram)
            mOwner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DiagramLink)
            MyBase.InsertItem(index, item)
            If mOwner IsNot Nothing Then mOwner.OnLinkAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item As DiagramLink = Me(index)
            MyBase.RemoveItem(index)
            If mOwner IsNot Nothing Then mOwner.OnLinkRemoved(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DiagramLink)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub ClearItems()
            For i As Integer = Count - 1 To 0 Step -1
                RemoveItem(i)
            Next
        End Sub
    End Class

    Public Class DiagramItemCollection
        Inherits Collection(Of DiagramItem)
    End Class

End Namespace
