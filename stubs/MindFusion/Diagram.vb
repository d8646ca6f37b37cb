' Stand-in for MindFusion.Diagramming.Diagram (diagram library): the document that holds nodes and links,
' the selection, undo history, item factory and the events the editor raises. Own code, written from
' the callers.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

Namespace MindFusion.Diagramming

    Public Class Diagram

        Private Shared ReadOnly classesById As New Dictionary(Of String, Type)
        Private Shared ReadOnly idsByClass As New Dictionary(Of Type, String)

        ''' <summary>All items, bottom first.</summary>
        Friend ReadOnly ZOrder As New List(Of DiagramItem)
        ''' <summary>Raised when something shown has changed, so views repaint.</summary>
        Friend Event Repaint As EventHandler

        Private ReadOnly mNodes As DiagramNodeCollection
        Private ReadOnly mLinks As DiagramLinkCollection
        Private ReadOnly mSelection As Selection
        Private ReadOnly mFactory As Factory
        Private ReadOnly mUndoManager As UndoManager
        Private ReadOnly mScriptHelper As New ScriptHelper()

        Public Event Clicked As EventHandler(Of DiagramEventArgs)
        Public Event NodeClicked As EventHandler(Of NodeEventArgs)
        Public Event NodeDoubleClicked As EventHandler(Of NodeEventArgs)
        Public Event NodeSelected As EventHandler(Of NodeEventArgs)
        Public Event NodeDeselected As EventHandler(Of NodeEventArgs)
        Public Event NodeDeleting As EventHandler(Of NodeValidationEventArgs)
        Public Event NodeDeleted As EventHandler(Of NodeEventArgs)
        Public Event NodeCreated As EventHandler(Of NodeEventArgs)
        Public Event LinkClicked As EventHandler(Of LinkEventArgs)
        Public Event LinkCreating As EventHandler(Of LinkValidationEventArgs)
        Public Event LinkCreated As EventHandler(Of LinkEventArgs)
        Public Event LinkModifying As EventHandler(Of LinkValidationEventArgs)
        Public Event LinkModified As EventHandler(Of LinkEventArgs)

        Public Sub New()
            mNodes = New DiagramNodeCollection(Me)
            mLinks = New DiagramLinkCollection(Me)
            mSelection = New Selection(Me)
            mFactory = New Factory(Me)
            mUndoManager = New UndoManager(Me)
        End Sub

#Region "Properties"

        ''' <summary>In the order added (code relies on the first node staying first).</summary>
        Public ReadOnly Property Nodes As DiagramNodeCollection
            Get
                Return mNodes
            End Get
        End Property

        Public ReadOnly Property Links As DiagramLinkCollection
            Get
                Return mLinks
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return mSelection
            End Get
        End Property

        Public ReadOnly Property Factory As Factory
            Get
                Return mFactory
            End Get
        End Property

        Public ReadOnly Property UndoManager As UndoManager
            Get
                Return mUndoManager
            End Get
        End Property

        Public ReadOnly Property ScriptHelper As ScriptHelper
            Get
                Return mScriptHelper
            End Get
        End Property

        ''' <summary>Kept; the stand-in draws no 3-D effects.</summary>
        Public Property EffectsProvider As EffectsProvider

        ''' <summary>The document area in diagram units; the views scroll over it.</summary>
        Public Property Bounds As New RectangleF(0, 0, 210, 297)

        ''' <summary>The diagram unit (millimetres unless set).</summary>
        Public Property MeasureUnit As GraphicsUnit = GraphicsUnit.Millimeter

        ''' <summary>Set by user edits; cleared by the program.</summary>
        Public Property Dirty As Boolean

        Public Property Font As Font = SystemFonts.DefaultFont
        ''' <summary>Whether the user may draw a second link between the same two nodes.</summary>
        Public Property AllowLinksRepeat As Boolean = True
        ''' <summary>Whether the user may link a node to itself.</summary>
        Public Property AllowSelfLoops As Boolean = True
        Public Property BackBrush As MindFusion.Drawing.Brush = New MindFusion.Drawing.SolidBrush(Color.White)
        ''' <summary>Shape of ShapeNodes that have none of their own.</summary>
        Public Property DefaultShape As Shape = Shape.FromId("Rectangle")
        ''' <summary>Kept; not drawn.</summary>
        Public Property EnableEmbossEffects As Boolean
        Public Property HitTestPriority As HitTestPriority
        ''' <summary>Kept; links have no base shape here.</summary>
        Public Property LinkBaseShapeSize As Single
        ''' <summary>Brush, pen and head that new links start with.</summary>
        Public Property LinkBrush As MindFusion.Drawing.Brush = New MindFusion.Drawing.SolidBrush(Color.Black)
        Public Property LinkHeadShape As ArrowHead = ArrowHead.None
        ''' <summary>Length of a link head in diagram units.</summary>
        Public Property LinkHeadShapeSize As Single = 4
        ''' <summary>Kept; links have no intermediate shapes here.</summary>
        Public Property LinkIntermediateShapeSize As Single
        Public Property LinkPen As New MindFusion.Drawing.Pen(Color.Black, 0)
        Public Property ShadowOffsetX As Single
        Public Property ShadowOffsetY As Single
        Public Property ShadowsStyle As ShadowsStyle = ShadowsStyle.None
        ''' <summary>Fill of ShapeNodes that have no brush of their own.</summary>
        Public Property ShapeBrush As MindFusion.Drawing.Brush = New MindFusion.Drawing.SolidBrush(Color.White)

#End Region

#Region "Public methods"

        ''' <summary>Removes every node and link and forgets the undo history.</summary>
        Public Sub ClearAll()
            mSelection.Clear()
            mLinks.Clear()
            mNodes.Clear()
            mUndoManager.Reset()
            Invalidate()
        End Sub

        ''' <summary>Sets Bounds to enclose all items plus the margin (and the origin).</summary>
        Public Sub ResizeToFitItems(margin As Single)
            Dim r As RectangleF = ContentBounds()
            If r.IsEmpty Then Exit Sub
            Bounds = RectangleF.FromLTRB(Math.Min(0, r.Left - margin), Math.Min(0, r.Top - margin), r.Right + margin, r.Bottom + margin)
            Invalidate()
        End Sub

        ''' <summary>Size of the text in diagram units (measured in pixels plus one for rounding, as Mono's GDI+ measures wrongly in
        ''' other page units).</summary>
        Public Function MeasureString(text As String, font As Font, maxWidth As Integer, format As StringFormat) As SizeF
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                Dim unitsPerPx As Single = Utilities.UnitsPerInch(MeasureUnit, g.DpiX) / g.DpiX
                g.PageUnit = GraphicsUnit.Pixel
                Dim s As SizeF = g.MeasureString(If(text, ""), font, CInt(Math.Min(maxWidth / unitsPerPx, 1000000)), format)
                Return New SizeF((s.Width + 1) * unitsPerPx, s.Height * unitsPerPx)
            End Using
        End Function

        ''' <summary>Repaints the views.</summary>
        Public Sub Invalidate()
            RaiseEvent Repaint(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Makes a node class known under an id, so copies, pastes and undo can recreate it. The class
        ''' needs a constructor taking the Diagram (or none).</summary>
        Public Shared Sub RegisterItemClass(itemClass As Type, classId As String, classVersion As Integer)
            classesById(classId) = itemClass
            idsByClass(itemClass) = classId
        End Sub

#End Region

#Region "Collection and change tracking"

        Friend Sub OnNodeAdded(node As DiagramNode)
            node.mParent = Me
            ZOrder.Add(node)
            Invalidate()
        End Sub

        Friend Sub OnNodeRemoved(node As DiagramNode)
            Dim attached As New List(Of DiagramLink)(node.IncomingLinks)
            attached.AddRange(node.OutgoingLinks)
            For Each l As DiagramLink In attached
                mLinks.Remove(l)
            Next
            mSelection.RemoveItem(node)
            ZOrder.Remove(node)
            Invalidate()
        End Sub

        Friend Sub OnLinkAdded(link As DiagramLink)
            link.mParent = Me
            link.Origin.OutgoingLinks.Add(link)
            link.Destination.IncomingLinks.Add(link)
            ZOrder.Add(link)
            Invalidate()
        End Sub

        Friend Sub OnLinkRemoved(link As DiagramLink)
            link.Origin.OutgoingLinks.Remove(link)
            link.Destination.IncomingLinks.Remove(link)
            mSelection.RemoveItem(link)
            ZOrder.Remove(link)
            Invalidate()
        End Sub

        Friend Sub OnItemChanged()
            Invalidate()
        End Sub

        Friend Sub RaiseNodeSelected(node As DiagramNode)
            RaiseEvent NodeSelected(Me, New NodeEventArgs(node))
        End Sub

        Friend Sub RaiseNodeDeselected(node As DiagramNode)
            RaiseEvent NodeDeselected(Me, New NodeEventArgs(node))
        End Sub

        ''' <summary>Union of the node bounds (links lie between nodes).</summary>
        Friend Function ContentBounds() As RectangleF
            Dim r As RectangleF = RectangleF.Empty
            For Each n As DiagramNode In mNodes
                r = If(r.IsEmpty, n.Bounds, RectangleF.Union(r, n.Bounds))
            Next
            Return r
        End Function

        ''' <summary>Widens Bounds to take in all items (after the user moved some).</summary>
        Friend Sub GrowToFitItems(margin As Single)
            Dim r As RectangleF = ContentBounds()
            If r.IsEmpty Then Exit Sub
            r.Inflate(margin, margin)
            Bounds = RectangleF.Union(Bounds, r)
        End Sub

        ''' <summary>The topmost item at the point (diagram units).</summary>
        Friend Function GetItemAt(point As PointF, tolerance As Single) As DiagramItem
            For i As Integer = ZOrder.Count - 1 To 0 Step -1
                If ZOrder(i).HitTest(point, tolerance) Then Return ZOrder(i)
            Next
            Return Nothing
        End Function

        Friend Function GetNodeAt(point As PointF) As DiagramNode
            For i As Integer = ZOrder.Count - 1 To 0 Step -1
                Dim n As DiagramNode = TryCast(ZOrder(i), DiagramNode)
                If n IsNot Nothing AndAlso n.HitTest(point, 0) Then Return n
            Next
            Return Nothing
        End Function

#End Region

#Region "User actions (called by the DiagramView; they raise the events)"

        Friend Sub RaiseClicked()
            RaiseEvent Clicked(Me, New DiagramEventArgs())
        End Sub

        Friend Sub RaiseNodeClicked(node As DiagramNode, button As MouseButtons)
            RaiseEvent NodeClicked(Me, New NodeEventArgs(node, button))
        End Sub

        Friend Sub RaiseNodeDoubleClicked(node As DiagramNode, button As MouseButtons)
            RaiseEvent NodeDoubleClicked(Me, New NodeEventArgs(node, button))
        End Sub

        Friend Sub RaiseLinkClicked(link As DiagramLink)
            RaiseEvent LinkClicked(Me, New LinkEventArgs(link))
        End Sub

        ''' <summary>Whether the user may draw a link from origin to destination.</summary>
        Friend Function CanLink(origin As DiagramNode, destination As DiagramNode) As Boolean
            If origin Is Nothing OrElse destination Is Nothing Then Return False
            If Not origin.AllowOutgoingLinks OrElse Not destination.AllowIncomingLinks Then Return False
            If origin Is destination AndAlso Not AllowSelfLoops Then Return False
            If Not AllowLinksRepeat Then
                For Each l As DiagramLink In origin.OutgoingLinks
                    If l.Destination Is destination Then Return False
                Next
            End If
            Return True
        End Function

        ''' <summary>LinkCreating (a handler may style or cancel the new link), then the link is added and
        ''' LinkCreated is raised. Returns the link, or Nothing when refused.</summary>
        Friend Function CreateLinkByUser(origin As DiagramNode, destination As DiagramNode) As DiagramLink
            If Not CanLink(origin, destination) Then Return Nothing
            Dim link As New DiagramLink(Me, origin, destination)
            Dim e As New LinkValidationEventArgs(link, origin, destination, False)
            RaiseEvent LinkCreating(Me, e)
            If e.Cancel Then Return Nothing
            mLinks.Add(link)
            Dirty = True
            RaiseEvent LinkCreated(Me, New LinkEventArgs(link))
            Return link
        End Function

        ''' <summary>Adds a ShapeNode the user drew at the bounds, then NodeCreated.</summary>
        Friend Function CreateShapeByUser(bounds As RectangleF) As ShapeNode
            Dim node As ShapeNode = mFactory.CreateShapeNode(bounds.X, bounds.Y, bounds.Width, bounds.Height)
            Dirty = True
            RaiseEvent NodeCreated(Me, New NodeEventArgs(node))
            Return node
        End Function

        ''' <summary>Moves one end of the link to the node: LinkModifying (cancelable), then LinkModified.</summary>
        Friend Function ReconnectByUser(link As DiagramLink, node As DiagramNode, changingOrigin As Boolean) As Boolean
            Dim newOrigin As DiagramNode = If(changingOrigin, node, link.Origin)
            Dim newDestination As DiagramNode = If(changingOrigin, link.Destination, node)
            If newOrigin Is link.Origin AndAlso newDestination Is link.Destination Then Return False
            If Not CanLink(newOrigin, newDestination) Then Return False
            Dim e As New LinkValidationEventArgs(link, newOrigin, newDestination, changingOrigin)
            RaiseEvent LinkModifying(Me, e)
            If e.Cancel Then Return False
            link.Reconnect(newOrigin, newDestination)
            Dirty = True
            RaiseEvent LinkModified(Me, New LinkEventArgs(link))
            Return True
        End Function

        ''' <summary>Deletes the selected items: for each node NodeDeleting (cancelable) and NodeDeleted; the
        ''' links of a deleted node go with it. Locked nodes (EnabledHandles None) stay.</summary>
        Friend Sub DeleteSelectionByUser()
            For Each item As DiagramItem In New List(Of DiagramItem)(mSelection.Items)
                Dim node As DiagramNode = TryCast(item, DiagramNode)
                If node IsNot Nothing Then
                    If node.EnabledHandles = AdjustmentHandles.None OrElse Not mNodes.Contains(node) Then Continue For
                    Dim e As New NodeValidationEventArgs(node)
                    RaiseEvent NodeDeleting(Me, e)
                    If e.Cancel Then Continue For
                    mNodes.Remove(node)
                    Dirty = True
                    RaiseEvent NodeDeleted(Me, New NodeEventArgs(node))
                ElseIf mLinks.Contains(DirectCast(item, DiagramLink)) Then
                    mLinks.Remove(DirectCast(item, DiagramLink))
                    Dirty = True
                End If
            Next
        End Sub

#End Region

#Region "Serialization (clipboard and undo)"

        Private Shared Function ClassIdOf(t As Type) As String
            Dim id As String = Nothing
            If idsByClass.TryGetValue(t, id) Then Return id
            Return t.AssemblyQualifiedName
        End Function

        Private Function CreateNode(classId As String) As DiagramNode
            Dim t As Type = Nothing
            If Not classesById.TryGetValue(classId, t) Then t = Type.GetType(classId, True)
            Dim ctor As ConstructorInfo = t.GetConstructor(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance,
                                                           Nothing, New Type() {GetType(Diagram)}, Nothing)
            If ctor IsNot Nothing Then Return DirectCast(ctor.Invoke(New Object() {Me}), DiagramNode)
            Return DirectCast(Activator.CreateInstance(t, True), DiagramNode)
        End Function

        ''' <summary>Writes the nodes, the links between them and their stacking order.</summary>
        Friend Function SaveItems(nodes As IList(Of DiagramNode)) As Byte()
            Dim links As New List(Of DiagramLink)
            For Each l As DiagramLink In mLinks
                If nodes.Contains(l.Origin) AndAlso nodes.Contains(l.Destination) Then links.Add(l)
            Next
            Using ms As New MemoryStream(), w As New BinaryWriter(ms)
                Dim ctx As New PersistContext(w)
                w.Write(nodes.Count)
                For Each n As DiagramNode In nodes
                    w.Write(ClassIdOf(n.GetType()))
                    n.Save(w, ctx)
                Next
                w.Write(links.Count)
                For Each l As DiagramLink In links
                    w.Write(nodes.IndexOf(l.Origin))
                    w.Write(nodes.IndexOf(l.Destination))
                    l.Save(w, ctx)
                Next
                Dim order As New List(Of Integer)
                For Each item As DiagramItem In ZOrder
                    Dim n As DiagramNode = TryCast(item, DiagramNode)
                    If n IsNot Nothing AndAlso nodes.Contains(n) Then order.Add(nodes.IndexOf(n))
                    Dim l As DiagramLink = TryCast(item, DiagramLink)
                    If l IsNot Nothing AndAlso links.Contains(l) Then order.Add(nodes.Count + links.IndexOf(l))
                Next
                w.Write(order.Count)
                For Each i As Integer In order
                    w.Write(i)
                Next
                w.Flush()
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Adds the written items, shifted by the offset, on top of the others; returns them.</summary>
        Friend Function LoadItems(data() As Byte, offset As SizeF) As List(Of DiagramItem)
            Dim items As New List(Of DiagramItem)
            Using ms As New MemoryStream(data), r As New BinaryReader(ms)
                Dim ctx As New PersistContext(r)
                Dim nodes As New List(Of DiagramNode)
                For i As Integer = 1 To r.ReadInt32()
                    Dim n As DiagramNode = CreateNode(r.ReadString())
                    n.Load(r, ctx)
                    Dim b As RectangleF = n.Bounds
                    b.Offset(offset.Width, offset.Height)
                    n.Bounds = b
                    nodes.Add(n)
                    items.Add(n)
                    mNodes.Add(n)
                Next
                For i As Integer = 1 To r.ReadInt32()
                    Dim origin As DiagramNode = nodes(r.ReadInt32())
                    Dim destination As DiagramNode = nodes(r.ReadInt32())
                    Dim l As New DiagramLink(Me, origin, destination)
                    l.Load(r, ctx)
                    items.Add(l)
                    mLinks.Add(l)
                Next
                For i As Integer = 1 To r.ReadInt32()
                    Dim item As DiagramItem = items(r.ReadInt32())
                    ZOrder.Remove(item)
                    ZOrder.Add(item)
                Next
            End Using
            Invalidate()
            Return items
        End Function

#End Region

    End Class

    ''' <summary>The selected items. Selecting or deselecting a node raises NodeSelected / NodeDeselected.</summary>
    Public Class Selection

        Private ReadOnly mDiagram As Diagram
        Private ReadOnly mItems As New DiagramItemCollection()

        Friend Sub New(diagram As Diagram)
            mDiagram = diagram
        End Sub

        Public ReadOnly Property Items As DiagramItemCollection
            Get
                Return mItems
            End Get
        End Property

        Public Sub Clear()
            For Each item As DiagramItem In New List(Of DiagramItem)(mItems)
                RemoveItem(item)
            Next
        End Sub

        Friend Sub AddItem(item As DiagramItem)
            If mItems.Contains(item) Then Exit Sub
            mItems.Add(item)
            mDiagram.Invalidate()
            If TypeOf item Is DiagramNode Then mDiagram.RaiseNodeSelected(DirectCast(item, DiagramNode))
        End Sub

        Friend Sub RemoveItem(item As DiagramItem)
            If Not mItems.Remove(item) Then Exit Sub
            mDiagram.Invalidate()
            If TypeOf item IsNot DiagramNode Then Exit Sub
            If mHeld IsNot Nothing Then
                mHeld.Add(DirectCast(item, DiagramNode))
            Else
                mDiagram.RaiseNodeDeselected(DirectCast(item, DiagramNode))
            End If
        End Sub

        ' While the view records a step, NodeDeselected for the nodes it takes away waits until the step
        ' is in the undo history, where the handlers look.
        Private mHeld As List(Of DiagramNode)

        Friend Sub HoldDeselected()
            mHeld = New List(Of DiagramNode)
        End Sub

        Friend Sub RaiseHeldDeselected()
            Dim held As List(Of DiagramNode) = mHeld
            mHeld = Nothing
            For Each node As DiagramNode In held
                mDiagram.RaiseNodeDeselected(node)
            Next
        End Sub

    End Class

    ''' <summary>Creates items already added to the diagram.</summary>
    Public Class Factory

        Private ReadOnly mDiagram As Diagram

        Friend Sub New(diagram As Diagram)
            mDiagram = diagram
        End Sub

        ''' <summary>A link with the diagram's default pen, brush and head (no events).</summary>
        Public Function CreateDiagramLink(origin As DiagramNode, destination As DiagramNode) As DiagramLink
            Dim link As New DiagramLink(mDiagram, origin, destination)
            mDiagram.Links.Add(link)
            Return link
        End Function

        ''' <summary>A ShapeNode with the diagram's default shape at the given bounds (diagram units).</summary>
        Public Function CreateShapeNode(x As Single, y As Single, width As Single, height As Single) As ShapeNode
            Dim node As New ShapeNode(mDiagram)
            node.Bounds = New RectangleF(x, y, width, height)
            mDiagram.Nodes.Add(node)
            Return node
        End Function

    End Class

    ''' <summary>Undo and redo of the user's edits in a DiagramView (moves, links, deletes, pastes, drops,
    ''' text edits). Each step keeps a copy of the whole diagram as it was before.</summary>
    Public Class UndoManager

        Private ReadOnly mDiagram As Diagram
        Private ReadOnly mHistory As New CommandHistory()
        Private ReadOnly mRedo As New List(Of Byte())
        Private mPending As Byte()
        Private mDepth As Integer

        Friend Sub New(diagram As Diagram)
            mDiagram = diagram
        End Sub

        Public Property UndoEnabled As Boolean

        ''' <summary>The steps that Undo can take back.</summary>
        Public ReadOnly Property History As CommandHistory
            Get
                Return mHistory
            End Get
        End Property

        Public Sub Undo()
            If mHistory.Steps.Count = 0 Then Exit Sub
            Dim current() As Byte = Snapshot()
            If current Is Nothing Then Exit Sub
            Dim stepIndex As Integer = mHistory.Steps.Count - 1
            mRedo.Add(current)
            Restore(mHistory.Steps(stepIndex))
            mHistory.Steps.RemoveAt(stepIndex)
            mHistory.Titles.RemoveAt(stepIndex)
        End Sub

        Public Sub Redo()
            If mRedo.Count = 0 Then Exit Sub
            Dim current() As Byte = Snapshot()
            If current Is Nothing Then Exit Sub
            mHistory.Steps.Add(current)
            mHistory.Titles.Add("Redo")
            Restore(mRedo(mRedo.Count - 1))
            mRedo.RemoveAt(mRedo.Count - 1)
        End Sub

        Friend Sub Reset()
            mHistory.Steps.Clear()
            mHistory.Titles.Clear()
            mRedo.Clear()
            mPending = Nothing
            mDepth = 0
        End Sub

        ''' <summary>Start of a user edit: remembers the diagram as it is.</summary>
        Friend Sub BeginAction()
            mDepth += 1
            If mDepth = 1 AndAlso UndoEnabled Then mPending = Snapshot()
        End Sub

        ''' <summary>End of a user edit: keeps the step if the diagram changed.</summary>
        Friend Sub EndAction(title As String)
            mDepth = Math.Max(0, mDepth - 1)
            If mDepth > 0 OrElse mPending Is Nothing Then Exit Sub
            Dim before() As Byte = mPending
            mPending = Nothing
            If Not UndoEnabled Then Exit Sub
            Dim after() As Byte = Snapshot()
            If after Is Nothing OrElse SameBytes(before, after) Then Exit Sub
            mHistory.Steps.Add(before)
            mHistory.Titles.Add(title)
            mRedo.Clear()
        End Sub

        Private Shared Function SameBytes(a() As Byte, b() As Byte) As Boolean
            If a.Length <> b.Length Then Return False
            For i As Integer = 0 To a.Length - 1
                If a(i) <> b(i) Then Return False
            Next
            Return True
        End Function

        ''' <summary>The whole diagram written out, or Nothing when an item cannot be written (the step is
        ''' then not recorded rather than the user's edit failing).</summary>
        Private Function Snapshot() As Byte()
            Try
                Return mDiagram.SaveItems(mDiagram.Nodes)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Sub Restore(data() As Byte)
            mDiagram.Selection.Clear()
            mDiagram.Links.Clear()
            mDiagram.Nodes.Clear()
            mDiagram.LoadItems(data, SizeF.Empty)
            mDiagram.Dirty = True
        End Sub

    End Class

    Public Class CommandHistory

        Friend ReadOnly Steps As New List(Of Byte())
        Friend ReadOnly Titles As New List(Of String)

        ''' <summary>One entry (its title) per step that Undo can take back.</summary>
        Public ReadOnly Property Commands As ReadOnlyCollection(Of String)
            Get
                Return Titles.AsReadOnly()
            End Get
        End Property

    End Class

    Public Class ScriptHelper

        Friend Sub New()
        End Sub

        Public Function CreateSolidBrush(a As Integer, r As Integer, g As Integer, b As Integer) As MindFusion.Drawing.Brush
            Return New MindFusion.Drawing.SolidBrush(Color.FromArgb(a, r, g, b))
        End Function

    End Class

    ''' <summary>Type of a field the program declares for a copied selection; the DiagramView keeps its
    ''' copies itself (CopyToClipboard).</summary>
    Public Class SelectionCopy
    End Class

    ''' <summary>Kept by the diagram; the stand-in draws no effects.</summary>
    Public Class EffectsProvider
    End Class

End Namespace
