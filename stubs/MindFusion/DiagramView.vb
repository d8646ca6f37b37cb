' Stand-in for MindFusion.Diagramming.WinForms.DiagramView (diagram library): the control that shows a
' Diagram and lets the user edit it with mouse and keys. Own code, written from the callers.
'
' Mouse (left button, ModificationStart.SelectedOnly):
'   click a node        select it (Ctrl/Shift: toggle), then NodeClicked
'   click a link        select it, then LinkClicked
'   click empty space   clear the selection, then Clicked
'   drag a selected node            move the selected nodes
'   drag from an unselected node    draw a link; dropped on another node: LinkCreating, LinkCreated
'   drag a handle of a selected ShapeNode  resize it
'   drag an end of a selected link  reconnect it: LinkModifying, LinkModified
'   drag on empty space             select the nodes inside the rectangle
'                                   (Behavior.DrawShapes: draw a ShapeNode there, then NodeCreated)
'   double-click a node             NodeDoubleClicked
' Right button: NodeClicked / LinkClicked / Clicked on press (before the context menu opens); with
' RightButtonActions.Scroll a drag scrolls the view. Keys: Delete deletes the selection (NodeDeleting,
' NodeDeleted), Ctrl+A selects all. Hovering an item shows its ToolTip.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports MindFusion.Drawing

Namespace MindFusion.Diagramming.WinForms

    Public Class PrintOptions
        ''' <summary>Name of the print job.</summary>
        Public Property DocumentName As String = ""
    End Class

    Public Class PreviewOptions
        ''' <summary>Kept; the stand-in has no print preview.</summary>
        Public Property DisplayPrintDialog As Boolean
    End Class

    Public Class DiagramView
        Inherits Control

        Private Enum DragMode
            None
            PressNode
            PressLink
            PressEmpty
            PressPan
            Moving
            Resizing
            Linking
            Relinking
            Rubber
            Creating
            Panning
        End Enum

        Private Const HandlePixels As Single = 6
        Private Const DragPixels As Integer = 3

        ''' <summary>What Copy/Cut put aside, shared by all views of the program.</summary>
        Private Shared clipboardData As Byte()

        Private mDiagram As Diagram
        Private ReadOnly hBar As New HScrollBar()
        Private ReadOnly vBar As New VScrollBar()
        Private ReadOnly mTip As New ToolTip()
        Private ReadOnly mPrintOptions As New PrintOptions()
        Private ReadOnly mPreviewOptions As New PreviewOptions()
        Private mScroll As PointF
        Private mDpi As Single = 96
        Private mSettingBars As Boolean
        Private mTipItem As DiagramItem

        Private mode As DragMode
        Private downClient As Point
        Private downDoc As PointF
        Private currentDoc As PointF
        Private pressed As DiagramItem
        Private resizeHandle As Integer
        Private relinkOrigin As Boolean
        Private moveStart As Dictionary(Of DiagramNode, RectangleF)
        Private panStart As PointF
        ''' <summary>When the left button was last pressed here (UTC).</summary>
        Private lastPress As DateTime

        Private editor As TextBox
        Private editItem As ShapeNode

        ''' <summary>Raised when the visible part or the diagram changed (the Overview follows it).</summary>
        Friend Event ViewChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            hBar.Visible = False
            vBar.Visible = False
            Controls.Add(hBar)
            Controls.Add(vBar)
            AddHandler hBar.ValueChanged, AddressOf ScrollBarChanged
            AddHandler vBar.ValueChanged, AddressOf ScrollBarChanged
        End Sub

#Region "Properties"

        Public Property Diagram As Diagram
            Get
                Return mDiagram
            End Get
            Set(value As Diagram)
                If mDiagram IsNot Nothing Then RemoveHandler mDiagram.Repaint, AddressOf DiagramRepaint
                mDiagram = value
                If mDiagram IsNot Nothing Then AddHandler mDiagram.Repaint, AddressOf DiagramRepaint
                mScroll = If(mDiagram Is Nothing, PointF.Empty, mDiagram.Bounds.Location)
                DiagramRepaint(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Behavior As Behavior = Behavior.Modify
        ''' <summary>Kept; the stand-in hosts no controls in nodes.</summary>
        Public Property ControlHandlesStyle As HandlesStyle
        ''' <summary>Kept; the stand-in hosts no controls in nodes.</summary>
        Public Property ControlMouseAction As ControlMouseAction
        Public Property DelKeyAction As DelKeyAction = DelKeyAction.DeleteLinkPoints
        Public Property MiddleButtonActions As MouseButtonActions = MouseButtonActions.None
        Public Property RightButtonActions As MouseButtonActions = MouseButtonActions.None
        Public Property ModificationStart As ModificationStart
        Public Property SmoothingMode As SmoothingMode = SmoothingMode.HighQuality
        Public Property TextRenderingHint As TextRenderingHint = TextRenderingHint.AntiAliasGridFit
        ''' <summary>Kept; the view does not scroll by itself while dragging.</summary>
        Public Property AutoScroll As Boolean

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return mPrintOptions
            End Get
        End Property

        Public ReadOnly Property PreviewOptions As PreviewOptions
            Get
                Return mPreviewOptions
            End Get
        End Property

#End Region

#Region "Coordinates and scrolling"

        ''' <summary>Client pixels per diagram unit.</summary>
        Private Function Ppu() As Single
            Dim unit As GraphicsUnit = If(mDiagram Is Nothing, GraphicsUnit.Millimeter, mDiagram.MeasureUnit)
            Return mDpi / Utilities.UnitsPerInch(unit, mDpi)
        End Function

        Public Function ClientToDoc(point As Point) As PointF
            Dim f As Single = Ppu()
            Return New PointF(point.X / f + mScroll.X, point.Y / f + mScroll.Y)
        End Function

        Public Function DocToClient(point As PointF) As Point
            Dim f As Single = Ppu()
            Return New Point(CInt(Math.Round((point.X - mScroll.X) * f)), CInt(Math.Round((point.Y - mScroll.Y) * f)))
        End Function

        Private Function ViewSize() As Size
            Return New Size(ClientSize.Width - If(vBar.Visible, vBar.Width, 0), ClientSize.Height - If(hBar.Visible, hBar.Height, 0))
        End Function

        ''' <summary>The part of the diagram that is shown, in diagram units.</summary>
        Friend Function VisibleDocRect() As RectangleF
            Dim s As Size = ViewSize()
            Return New RectangleF(mScroll, New SizeF(s.Width / Ppu(), s.Height / Ppu()))
        End Function

        ''' <summary>Scrolls so the top-left corner of the view shows the point (kept inside the diagram's Bounds).</summary>
        Friend Sub ScrollTo(point As PointF)
            If mDiagram Is Nothing Then Exit Sub
            Dim b As RectangleF = mDiagram.Bounds
            Dim v As RectangleF = VisibleDocRect()
            mScroll = New PointF(Math.Max(b.Left, Math.Min(point.X, b.Right - v.Width)),
                                 Math.Max(b.Top, Math.Min(point.Y, b.Bottom - v.Height)))
            UpdateScrollBars()
            Invalidate()
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Scrolls the item into the visible part.</summary>
        Public Sub BringIntoView(item As DiagramItem)
            Dim r As RectangleF
            If TypeOf item Is DiagramNode Then
                r = DirectCast(item, DiagramNode).Bounds
            ElseIf TypeOf item Is DiagramLink Then
                Dim pts() As PointF = DirectCast(item, DiagramLink).EndPoints()
                r = RectangleF.FromLTRB(Math.Min(pts(0).X, pts(1).X), Math.Min(pts(0).Y, pts(1).Y), Math.Max(pts(0).X, pts(1).X), Math.Max(pts(0).Y, pts(1).Y))
            Else
                Exit Sub
            End If
            Dim v As RectangleF = VisibleDocRect()
            Dim x As Single = mScroll.X, y As Single = mScroll.Y
            If r.Right > v.Right Then x += r.Right - v.Right
            If r.Left < x Then x = r.Left
            If r.Bottom > v.Bottom Then y += r.Bottom - v.Bottom
            If r.Top < y Then y = r.Top
            ScrollTo(New PointF(x, y))
        End Sub

        Private Sub UpdateScrollBars()
            If mDiagram Is Nothing Then Exit Sub
            mSettingBars = True
            Dim f As Single = Ppu()
            Dim b As RectangleF = mDiagram.Bounds
            Dim w As Integer = CInt(b.Width * f), h As Integer = CInt(b.Height * f)
            Dim needH As Boolean = False, needV As Boolean = False
            For pass As Integer = 1 To 2
                needH = w > ClientSize.Width - If(needV, vBar.Width, 0)
                needV = h > ClientSize.Height - If(needH, hBar.Height, 0)
            Next
            hBar.Visible = needH
            vBar.Visible = needV
            Dim s As Size = ViewSize()
            If needV Then vBar.SetBounds(ClientSize.Width - vBar.Width, 0, vBar.Width, s.Height)
            If needH Then hBar.SetBounds(0, ClientSize.Height - hBar.Height, s.Width, hBar.Height)
            Dim v As RectangleF = VisibleDocRect()
            mScroll = New PointF(Math.Max(b.Left, Math.Min(mScroll.X, b.Right - v.Width)),
                                 Math.Max(b.Top, Math.Min(mScroll.Y, b.Bottom - v.Height)))
            SetBar(hBar, w, Math.Max(1, s.Width), CInt((mScroll.X - b.Left) * f))
            SetBar(vBar, h, Math.Max(1, s.Height), CInt((mScroll.Y - b.Top) * f))
            mSettingBars = False
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, total As Integer, page As Integer, value As Integer)
            bar.Minimum = 0
            bar.Maximum = Math.Max(total, 1)
            bar.LargeChange = page
            bar.SmallChange = 20
            bar.Value = Math.Max(0, Math.Min(value, Math.Max(0, bar.Maximum - bar.LargeChange + 1)))
        End Sub

        Private Sub ScrollBarChanged(sender As Object, e As EventArgs)
            If mSettingBars OrElse mDiagram Is Nothing Then Exit Sub
            Dim f As Single = Ppu()
            Dim b As RectangleF = mDiagram.Bounds
            mScroll = New PointF(b.Left + hBar.Value / f, b.Top + vBar.Value / f)
            Invalidate()
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub DiagramRepaint(sender As Object, e As EventArgs)
            If mTipItem IsNot Nothing AndAlso Not mDiagram.ZOrder.Contains(mTipItem) Then
                mTip.Hide(Me)
                mTipItem = Nothing
            End If
            UpdateScrollBars()
            Invalidate()
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Using g As Graphics = CreateGraphics()
                mDpi = g.DpiX
            End Using
            UpdateScrollBars()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBars()
            RaiseEvent ViewChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim stepUnits As Single = -e.Delta / 120.0F * 40 / Ppu()
            If (ModifierKeys And Keys.Shift) <> 0 Then
                ScrollTo(New PointF(mScroll.X + stepUnits, mScroll.Y))
            Else
                ScrollTo(New PointF(mScroll.X, mScroll.Y + stepUnits))
            End If
        End Sub

#End Region

#Region "Painting"

        ''' <summary>Draws the diagram's area and items, bottom first.</summary>
        Friend Shared Sub RenderItems(diagram As Diagram, g As Graphics)
            If diagram.BackBrush IsNot Nothing Then
                Using b As System.Drawing.Brush = diagram.BackBrush.CreateGdiBrush()
                    g.FillRectangle(b, diagram.Bounds)
                End Using
            End If
            Dim gg As New GdiGraphics(g)
            Dim options As New RenderOptions()
            For Each item As DiagramItem In diagram.ZOrder.ToArray()
                If diagram.ShadowsStyle <> ShadowsStyle.None Then item.DrawShadow(gg, options)
                item.Draw(gg, options)
            Next
        End Sub

        ''' <summary>Draws the area (diagram units) into the target (inches on the page), shrunk to fit and
        ''' never enlarged beyond maxScale. Returns the scale used. The scale goes into the transform, as
        ''' Mono's GDI+ leaves PageScale out when drawing lines and images.</summary>
        Friend Shared Function RenderScaled(diagram As Diagram, g As Graphics, area As RectangleF, targetInches As RectangleF, maxScale As Single) As Single
            Dim upi As Single = Utilities.UnitsPerInch(diagram.MeasureUnit, g.DpiX)
            Dim target As New RectangleF(targetInches.X * upi, targetInches.Y * upi, targetInches.Width * upi, targetInches.Height * upi)
            Dim s As Single = maxScale
            If area.Width > 0 AndAlso area.Height > 0 Then s = Math.Min(maxScale, Math.Min(target.Width / area.Width, target.Height / area.Height))
            If s <= 0 Then Return s
            g.PageUnit = diagram.MeasureUnit
            g.ResetTransform()
            g.ScaleTransform(s, s)
            g.TranslateTransform(target.X / s - area.X, target.Y / s - area.Y)
            RenderItems(diagram, g)
            Return s
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            If mDiagram Is Nothing Then Exit Sub
            g.SmoothingMode = SmoothingMode
            g.TextRenderingHint = TextRenderingHint
            g.PageUnit = mDiagram.MeasureUnit
            g.ScaleTransform(mDpi / g.DpiX, mDpi / g.DpiX)
            g.TranslateTransform(-mScroll.X, -mScroll.Y)
            ' The whole visible part is canvas, also beyond the diagram's Bounds.
            If mDiagram.BackBrush IsNot Nothing Then
                Using b As System.Drawing.Brush = mDiagram.BackBrush.CreateGdiBrush()
                    g.FillRectangle(b, VisibleDocRect())
                End Using
            End If
            RenderItems(mDiagram, g)
            DrawSelection(g)
            DrawFeedback(g)
            MyBase.OnPaint(e)
        End Sub

        Private Function HandleRects(node As DiagramNode) As RectangleF()
            Dim b As RectangleF = node.Bounds
            Dim hs As Single = HandlePixels / Ppu()
            Dim xs() As Single = {b.Left, b.Left + b.Width / 2, b.Right}
            Dim ys() As Single = {b.Top, b.Top + b.Height / 2, b.Bottom}
            Dim list As New List(Of RectangleF)
            For iy As Integer = 0 To 2
                For ix As Integer = 0 To 2
                    If ix = 1 AndAlso iy = 1 Then Continue For
                    list.Add(New RectangleF(xs(ix) - hs / 2, ys(iy) - hs / 2, hs, hs))
                Next
            Next
            Return list.ToArray()
        End Function

        Private Shared Function CanResize(node As DiagramNode) As Boolean
            Return TypeOf node Is ShapeNode AndAlso (node.EnabledHandles And AdjustmentHandles.Resize) <> 0
        End Function

        Private Sub DrawSelection(g As Graphics)
            Dim hs As Single = HandlePixels / Ppu()
            Using frame As New System.Drawing.Pen(Color.FromArgb(0, 90, 200), 0), handleFill As New System.Drawing.SolidBrush(Color.White)
                frame.DashStyle = DashStyle.Dash
                For Each item As DiagramItem In mDiagram.Selection.Items
                    Dim node As DiagramNode = TryCast(item, DiagramNode)
                    If node IsNot Nothing Then
                        frame.Color = If(node.EnabledHandles = AdjustmentHandles.None, Color.Gray, Color.FromArgb(0, 90, 200))
                        g.DrawRectangle(frame, node.Bounds.X, node.Bounds.Y, node.Bounds.Width, node.Bounds.Height)
                        If CanResize(node) Then
                            For Each r As RectangleF In HandleRects(node)
                                g.FillRectangle(handleFill, r)
                                g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
                            Next
                        End If
                    Else
                        For Each p As PointF In DirectCast(item, DiagramLink).EndPoints()
                            g.FillRectangle(handleFill, p.X - hs / 2, p.Y - hs / 2, hs, hs)
                            g.DrawRectangle(Pens.Black, p.X - hs / 2, p.Y - hs / 2, hs, hs)
                        Next
                    End If
                Next
            End Using
        End Sub

        Private Sub DrawFeedback(g As Graphics)
            Using p As New System.Drawing.Pen(Color.FromArgb(0, 90, 200), 0)
                p.DashStyle = DashStyle.Dash
                Select Case mode
                    Case DragMode.Linking, DragMode.Relinking
                        Dim from As PointF
                        If mode = DragMode.Linking Then
                            from = DirectCast(pressed, DiagramNode).Center
                        Else
                            Dim link As DiagramLink = DirectCast(pressed, DiagramLink)
                            from = If(relinkOrigin, link.Destination.Center, link.Origin.Center)
                        End If
                        g.DrawLine(p, from, currentDoc)
                        Dim target As DiagramNode = mDiagram.GetNodeAt(currentDoc)
                        If target IsNot Nothing AndAlso target IsNot pressed Then
                            g.DrawRectangle(p, target.Bounds.X, target.Bounds.Y, target.Bounds.Width, target.Bounds.Height)
                        End If
                    Case DragMode.Rubber, DragMode.Creating
                        Dim r As RectangleF = RubberRect()
                        g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Select
            End Using
        End Sub

        Private Function RubberRect() As RectangleF
            Return RectangleF.FromLTRB(Math.Min(downDoc.X, currentDoc.X), Math.Min(downDoc.Y, currentDoc.Y),
                                       Math.Max(downDoc.X, currentDoc.X), Math.Max(downDoc.Y, currentDoc.Y))
        End Function

#End Region

#Region "Mouse and keys"

        Private Function Dragged(location As Point) As Boolean
            Return Math.Abs(location.X - downClient.X) > DragPixels OrElse Math.Abs(location.Y - downClient.Y) > DragPixels
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If editor IsNot Nothing Then EndEdit(True)
            Focus()
            If mDiagram Is Nothing Then Exit Sub
            If mTipItem IsNot Nothing Then
                mTip.Hide(Me)
                mTipItem = Nothing
            End If
            mode = DragMode.None
            downClient = e.Location
            downDoc = ClientToDoc(e.Location)
            currentDoc = downDoc
            Dim tolerance As Single = DragPixels / Ppu()
            Dim hit As DiagramItem = mDiagram.GetItemAt(downDoc, tolerance)

            If e.Button = MouseButtons.Right OrElse e.Button = MouseButtons.Middle Then
                If e.Button = MouseButtons.Right Then RaiseClick(hit, e.Button)
                Dim actions As MouseButtonActions = If(e.Button = MouseButtons.Right, RightButtonActions, MiddleButtonActions)
                If actions = MouseButtonActions.Scroll Then
                    mode = DragMode.PressPan
                    panStart = mScroll
                End If
                Exit Sub
            End If
            If e.Button <> MouseButtons.Left Then Exit Sub

            ' Mono also reports two clicks for the first press after a dialog that a double-click opened,
            ' so the press before must have been in this view, within the double-click time.
            Dim sincePress As Double = (DateTime.UtcNow - lastPress).TotalMilliseconds
            lastPress = DateTime.UtcNow
            If e.Clicks >= 2 AndAlso sincePress <= SystemInformation.DoubleClickTime Then
                lastPress = DateTime.MinValue
                If TypeOf hit Is DiagramNode Then mDiagram.RaiseNodeDoubleClicked(DirectCast(hit, DiagramNode), e.Button)
                Exit Sub
            End If

            ' Handles of the selected items come first.
            Dim hs As Single = HandlePixels / Ppu()
            For Each item As DiagramItem In mDiagram.Selection.Items
                Dim node As DiagramNode = TryCast(item, DiagramNode)
                If node IsNot Nothing Then
                    If Not CanResize(node) Then Continue For
                    Dim rects() As RectangleF = HandleRects(node)
                    For i As Integer = 0 To rects.Length - 1
                        If rects(i).Contains(downDoc) Then
                            mode = DragMode.Resizing
                            pressed = node
                            resizeHandle = i
                            moveStart = New Dictionary(Of DiagramNode, RectangleF) From {{node, node.Bounds}}
                            mDiagram.UndoManager.BeginAction()
                            Exit Sub
                        End If
                    Next
                Else
                    Dim pts() As PointF = DirectCast(item, DiagramLink).EndPoints()
                    For i As Integer = 0 To 1
                        If Math.Abs(pts(i).X - downDoc.X) <= hs AndAlso Math.Abs(pts(i).Y - downDoc.Y) <= hs Then
                            mode = DragMode.Relinking
                            pressed = item
                            relinkOrigin = (i = 0)
                            Exit Sub
                        End If
                    Next
                End If
            Next

            pressed = hit
            If TypeOf hit Is DiagramNode Then
                mode = DragMode.PressNode
            ElseIf TypeOf hit Is DiagramLink Then
                mode = DragMode.PressLink
            Else
                mode = DragMode.PressEmpty
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDiagram Is Nothing Then Exit Sub
            currentDoc = ClientToDoc(e.Location)
            Select Case mode
                Case DragMode.None
                    UpdateHover()
                Case DragMode.PressNode
                    If Not Dragged(e.Location) Then Exit Sub
                    Dim node As DiagramNode = DirectCast(pressed, DiagramNode)
                    If node.Selected Then
                        If (node.EnabledHandles And AdjustmentHandles.Move) = 0 Then
                            mode = DragMode.None
                            Exit Sub
                        End If
                        moveStart = New Dictionary(Of DiagramNode, RectangleF)
                        For Each item As DiagramItem In mDiagram.Selection.Items
                            Dim n As DiagramNode = TryCast(item, DiagramNode)
                            If n IsNot Nothing AndAlso (n.EnabledHandles And AdjustmentHandles.Move) <> 0 Then moveStart(n) = n.Bounds
                        Next
                        mDiagram.UndoManager.BeginAction()
                        mode = DragMode.Moving
                    ElseIf node.AllowOutgoingLinks Then
                        mode = DragMode.Linking
                    Else
                        mode = DragMode.None
                    End If
                Case DragMode.PressEmpty
                    If Dragged(e.Location) Then mode = If(Behavior = Behavior.DrawShapes, DragMode.Creating, DragMode.Rubber)
                Case DragMode.PressLink
                    If Dragged(e.Location) Then mode = DragMode.None
                Case DragMode.PressPan
                    If Dragged(e.Location) Then mode = DragMode.Panning
                Case DragMode.Moving
                    Dim dx As Single = currentDoc.X - downDoc.X, dy As Single = currentDoc.Y - downDoc.Y
                    For Each kv As KeyValuePair(Of DiagramNode, RectangleF) In moveStart
                        kv.Key.Move(kv.Value.X + dx, kv.Value.Y + dy)
                    Next
                Case DragMode.Resizing
                    ResizeNode(DirectCast(pressed, DiagramNode))
                Case DragMode.Panning
                    Dim f As Single = Ppu()
                    ScrollTo(New PointF(panStart.X - (e.X - downClient.X) / f, panStart.Y - (e.Y - downClient.Y) / f))
            End Select
            If mode <> DragMode.None Then Invalidate()
        End Sub

        ''' <summary>Handles are numbered left to right, top to bottom, the centre left out.</summary>
        Private Sub ResizeNode(node As DiagramNode)
            Dim b As RectangleF = moveStart(node)
            Dim l As Single = b.Left, t As Single = b.Top, r As Single = b.Right, bt As Single = b.Bottom
            Dim ix() As Integer = {0, 1, 2, 0, 2, 0, 1, 2}
            Dim iy() As Integer = {0, 0, 0, 1, 1, 2, 2, 2}
            Dim minSize As Single = 2
            If ix(resizeHandle) = 0 Then l = Math.Min(currentDoc.X, r - minSize)
            If ix(resizeHandle) = 2 Then r = Math.Max(currentDoc.X, l + minSize)
            If iy(resizeHandle) = 0 Then t = Math.Min(currentDoc.Y, bt - minSize)
            If iy(resizeHandle) = 2 Then bt = Math.Max(currentDoc.Y, t + minSize)
            node.Bounds = RectangleF.FromLTRB(l, t, r, bt)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If mDiagram Is Nothing Then Exit Sub
            Dim finished As DragMode = mode
            mode = DragMode.None
            currentDoc = ClientToDoc(e.Location)
            Dim toggle As Boolean = (ModifierKeys And (Keys.Control Or Keys.Shift)) <> 0
            Select Case finished
                Case DragMode.PressNode, DragMode.PressLink
                    If toggle Then
                        pressed.Selected = Not pressed.Selected
                    ElseIf Not (pressed.Selected AndAlso mDiagram.Selection.Items.Count = 1) Then
                        mDiagram.Selection.Clear()
                        pressed.Selected = True
                    End If
                    RaiseClick(pressed, MouseButtons.Left)
                Case DragMode.PressEmpty
                    If Not toggle Then mDiagram.Selection.Clear()
                    RaiseClick(Nothing, MouseButtons.Left)
                Case DragMode.Moving, DragMode.Resizing
                    mDiagram.Dirty = True
                    mDiagram.GrowToFitItems(4)
                    mDiagram.UndoManager.EndAction(If(finished = DragMode.Moving, "Move", "Resize"))
                Case DragMode.Linking
                    Dim target As DiagramNode = mDiagram.GetNodeAt(currentDoc)
                    If target IsNot Nothing Then
                        mDiagram.UndoManager.BeginAction()
                        mDiagram.CreateLinkByUser(DirectCast(pressed, DiagramNode), target)
                        mDiagram.UndoManager.EndAction("Create link")
                    End If
                Case DragMode.Relinking
                    Dim target As DiagramNode = mDiagram.GetNodeAt(currentDoc)
                    If target IsNot Nothing Then
                        mDiagram.UndoManager.BeginAction()
                        mDiagram.ReconnectByUser(DirectCast(pressed, DiagramLink), target, relinkOrigin)
                        mDiagram.UndoManager.EndAction("Modify link")
                    End If
                Case DragMode.Creating
                    mDiagram.UndoManager.BeginAction()
                    mDiagram.CreateShapeByUser(RubberRect())
                    mDiagram.GrowToFitItems(4)
                    mDiagram.UndoManager.EndAction("Draw")
                Case DragMode.Rubber
                    Dim r As RectangleF = RubberRect()
                    If Not toggle Then mDiagram.Selection.Clear()
                    For Each n As DiagramNode In mDiagram.Nodes
                        If r.Contains(n.Bounds) Then n.Selected = True
                    Next
            End Select
            pressed = Nothing
            moveStart = Nothing
            Invalidate()
        End Sub

        Private Sub RaiseClick(item As DiagramItem, button As MouseButtons)
            If TypeOf item Is DiagramNode Then
                mDiagram.RaiseNodeClicked(DirectCast(item, DiagramNode), button)
            ElseIf TypeOf item Is DiagramLink Then
                mDiagram.RaiseLinkClicked(DirectCast(item, DiagramLink))
            Else
                mDiagram.RaiseClicked()
            End If
        End Sub

        Private Sub UpdateHover()
            Dim item As DiagramItem = mDiagram.GetItemAt(currentDoc, DragPixels / Ppu())
            Dim node As DiagramNode = TryCast(item, DiagramNode)
            If node Is Nothing Then
                Cursor = Cursors.Default
            ElseIf node.Selected Then
                Cursor = If((node.EnabledHandles And AdjustmentHandles.Move) <> 0, Cursors.SizeAll, Cursors.Default)
            Else
                Cursor = If(node.AllowOutgoingLinks, Cursors.Hand, Cursors.Default)
            End If
            If item IsNot mTipItem Then
                mTipItem = item
                mTip.Hide(Me)
                Invalidate()
                If item IsNot Nothing AndAlso item.ToolTip <> "" Then
                    Dim p As Point = PointToClient(MousePosition)
                    mTip.Show(item.ToolTip, Me, p.X + 12, p.Y + 18, 5000)
                End If
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            mTipItem = Nothing
            mTip.Hide(Me)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse mDiagram Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Delete AndAlso e.Modifiers = Keys.None AndAlso DelKeyAction <> DelKeyAction.None Then
                mDiagram.Selection.HoldDeselected()
                mDiagram.UndoManager.BeginAction()
                mDiagram.DeleteSelectionByUser()
                mDiagram.UndoManager.EndAction("Delete")
                mDiagram.Selection.RaiseHeldDeselected()
                e.Handled = True
            ElseIf e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control Then
                For Each n As DiagramNode In mDiagram.Nodes
                    n.Selected = True
                Next
                e.Handled = True
            End If
        End Sub

        ''' <summary>A drop (the program adds nodes in its DragDrop handler) is one undo step.</summary>
        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            If mDiagram IsNot Nothing Then mDiagram.UndoManager.BeginAction()
            Try
                MyBase.OnDragDrop(e)
            Finally
                If mDiagram IsNot Nothing Then mDiagram.UndoManager.EndAction("Drop")
            End Try
        End Sub

#End Region

#Region "In-place text editing"

        ''' <summary>Opens a text box over the node to edit its text (Ctrl+Enter or leaving it accepts, Esc cancels).</summary>
        Public Sub BeginEdit(item As InplaceEditable)
            EndEdit(True)
            Dim node As ShapeNode = TryCast(item, ShapeNode)
            If node Is Nothing OrElse mDiagram Is Nothing Then Exit Sub
            mDiagram.UndoManager.BeginAction()
            editItem = node
            Dim tl As Point = DocToClient(node.Bounds.Location)
            Dim br As Point = DocToClient(New PointF(node.Bounds.Right, node.Bounds.Bottom))
            editor = New TextBox() With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical,
                                         .Font = node.Font, .Text = node.Text,
                                         .Bounds = Rectangle.FromLTRB(tl.X, tl.Y, Math.Max(br.X, tl.X + 80), Math.Max(br.Y, tl.Y + 40))}
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
            AddHandler editor.LostFocus, AddressOf EditorLostFocus
            Controls.Add(editor)
            editor.Focus()
            editor.SelectAll()
        End Sub

        ''' <summary>Closes the in-place editor, keeping the text when accept is True.</summary>
        Public Sub EndEdit(accept As Boolean)
            If editor Is Nothing Then Exit Sub
            Dim box As TextBox = editor
            editor = Nothing
            If accept Then
                editItem.Text = box.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                mDiagram.Dirty = True
            End If
            editItem = Nothing
            RemoveHandler box.LostFocus, AddressOf EditorLostFocus
            Controls.Remove(box)
            box.Dispose()
            mDiagram.UndoManager.EndAction("Edit text")
            Focus()
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then
                EndEdit(False)
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter AndAlso e.Control Then
                EndEdit(True)
                e.Handled = True
            End If
        End Sub

        Private Sub EditorLostFocus(sender As Object, e As EventArgs)
            EndEdit(True)
        End Sub

#End Region

#Region "Clipboard and printing"

        ''' <summary>Keeps a copy of the selected nodes (and the links between them) inside the program;
        ''' locked nodes are left out. The flag is not used.</summary>
        Public Sub CopyToClipboard(persist As Boolean)
            If mDiagram Is Nothing Then Exit Sub
            Dim nodes As New List(Of DiagramNode)
            For Each n As DiagramNode In mDiagram.Nodes
                If n.Selected AndAlso n.EnabledHandles <> AdjustmentHandles.None Then nodes.Add(n)
            Next
            If nodes.Count = 0 Then Exit Sub
            clipboardData = mDiagram.SaveItems(nodes)
        End Sub

        ''' <summary>Copies, then deletes the selection as the Delete key does.</summary>
        Public Sub CutToClipboard(persist As Boolean)
            If mDiagram Is Nothing Then Exit Sub
            CopyToClipboard(persist)
            mDiagram.UndoManager.BeginAction()
            mDiagram.DeleteSelectionByUser()
            mDiagram.UndoManager.EndAction("Cut")
        End Sub

        ''' <summary>Adds the copied items shifted by the offset (diagram units) and selects them.</summary>
        Public Sub PasteFromClipboard(offsetX As Single, offsetY As Single)
            If mDiagram Is Nothing OrElse clipboardData Is Nothing Then Exit Sub
            mDiagram.UndoManager.BeginAction()
            For Each item As DiagramItem In mDiagram.LoadItems(clipboardData, New SizeF(offsetX, offsetY))
                item.Selected = True
            Next
            mDiagram.Dirty = True
            mDiagram.GrowToFitItems(4)
            mDiagram.UndoManager.EndAction("Paste")
        End Sub

        ''' <summary>Asks for a printer and prints the diagram's area on one page, shrunk to fit.</summary>
        Public Sub Print()
            If mDiagram Is Nothing Then Exit Sub
            Using doc As New PrintDocument()
                doc.DocumentName = mPrintOptions.DocumentName
                AddHandler doc.PrintPage, AddressOf PrintPage
                Using dlg As New PrintDialog()
                    dlg.Document = doc
                    dlg.UseEXDialog = True
                    If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                End Using
                doc.Print()
            End Using
        End Sub

        Friend Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim m As Rectangle = e.MarginBounds
            Dim area As RectangleF = mDiagram.ContentBounds()
            If area.IsEmpty Then area = mDiagram.Bounds
            area.Inflate(2, 2)
            e.Graphics.SmoothingMode = SmoothingMode
            e.Graphics.TextRenderingHint = TextRenderingHint
            RenderScaled(mDiagram, e.Graphics, area, New RectangleF(m.X / 100.0F, m.Y / 100.0F, m.Width / 100.0F, m.Height / 100.0F), 1)
            e.HasMorePages = False
        End Sub

#End Region

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                If mDiagram IsNot Nothing Then RemoveHandler mDiagram.Repaint, AddressOf DiagramRepaint
                mTip.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
