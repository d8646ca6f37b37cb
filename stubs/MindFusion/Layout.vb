' Stand-in for MindFusion.Diagramming.Layout.TreeLayout (diagram library): arranges the nodes reachable
' from a root along outgoing links as a tree. Own code, written from the callers.
Imports System.Drawing

Namespace MindFusion.Diagramming.Layout

    Public Enum TreeLayoutDirections
        TopToBottom
        BottomToTop
        LeftToRight
        RightToLeft
    End Enum

    ''' <summary>Centered: each parent is centred over its children.</summary>
    Public Enum TreeLayoutType
        Centered
    End Enum

    ''' <summary>Straight: links stay straight lines between the nodes.</summary>
    Public Enum TreeLayoutLinkType
        Straight
    End Enum

    Public Class TreeLayout

        ''' <summary>Space between neighbouring subtrees, in diagram units.</summary>
        Private Const NodeDistance As Single = 6
        ''' <summary>Space between the arranged tree and the diagram's top-left corner.</summary>
        Private Const Margin As Single = 4

        ''' <summary>The node the tree grows from; Nothing takes the first node.</summary>
        Public Property Root As DiagramNode
        ''' <summary>True: the root stays where it is. False: the tree moves to the diagram's top-left corner.</summary>
        Public Property KeepRootPosition As Boolean
        Public Property Type As TreeLayoutType
        Public Property Direction As TreeLayoutDirections
        Public Property LinkStyle As TreeLayoutLinkType
        ''' <summary>Space between tree levels, in diagram units.</summary>
        Public Property LevelDistance As Single = 10

        ''' <summary>Each node goes under the first parent that reaches it (breadth first); nodes not
        ''' reachable from the root stay where they are.</summary>
        Public Sub Arrange(diagram As Diagram)
            Dim rootNode As DiagramNode = Root
            If rootNode Is Nothing AndAlso diagram.Nodes.Count > 0 Then rootNode = diagram.Nodes(0)
            If rootNode Is Nothing Then Exit Sub
            Dim oldRoot As PointF = rootNode.Bounds.Location

            ' The tree, breadth first.
            Dim children As New Dictionary(Of DiagramNode, List(Of DiagramNode))
            Dim level As New Dictionary(Of DiagramNode, Integer)
            Dim queue As New Queue(Of DiagramNode)
            level(rootNode) = 0
            queue.Enqueue(rootNode)
            While queue.Count > 0
                Dim n As DiagramNode = queue.Dequeue()
                children(n) = New List(Of DiagramNode)
                For Each l As DiagramLink In n.OutgoingLinks
                    Dim c As DiagramNode = l.Destination
                    If level.ContainsKey(c) Then Continue For
                    level(c) = level(n) + 1
                    children(n).Add(c)
                    queue.Enqueue(c)
                Next
            End While

            ' Depth of each level (along the direction) and its start.
            Dim levelSize As New List(Of Single)
            For Each kv As KeyValuePair(Of DiagramNode, Integer) In level
                While levelSize.Count <= kv.Value
                    levelSize.Add(0)
                End While
                levelSize(kv.Value) = Math.Max(levelSize(kv.Value), DepthOf(kv.Key))
            Next
            Dim levelStart(levelSize.Count - 1) As Single
            For i As Integer = 1 To levelSize.Count - 1
                levelStart(i) = levelStart(i - 1) + levelSize(i - 1) + LevelDistance
            Next

            ' Breadth of each subtree, then the places.
            Dim subtree As New Dictionary(Of DiagramNode, Single)
            Measure(rootNode, children, subtree)
            Dim places As New Dictionary(Of DiagramNode, PointF)
            Place(rootNode, 0, children, subtree, level, levelSize, levelStart, places)

            ' Mirror for the reversed directions and map depth/breadth to x/y.
            Dim result As New Dictionary(Of DiagramNode, PointF)
            For Each kv As KeyValuePair(Of DiagramNode, PointF) In places
                Dim depth As Single = kv.Value.Y, breadth As Single = kv.Value.X
                Dim size As SizeF = kv.Key.Bounds.Size
                Select Case Direction
                    Case TreeLayoutDirections.TopToBottom
                        result(kv.Key) = New PointF(breadth, depth)
                    Case TreeLayoutDirections.BottomToTop
                        result(kv.Key) = New PointF(breadth, -depth - size.Height)
                    Case TreeLayoutDirections.LeftToRight
                        result(kv.Key) = New PointF(depth, breadth)
                    Case Else
                        result(kv.Key) = New PointF(-depth - size.Width, breadth)
                End Select
            Next

            ' Shift the whole tree into place.
            Dim dx, dy As Single
            If KeepRootPosition Then
                dx = oldRoot.X - result(rootNode).X
                dy = oldRoot.Y - result(rootNode).Y
            Else
                Dim minX As Single = Single.MaxValue, minY As Single = Single.MaxValue
                For Each p As PointF In result.Values
                    minX = Math.Min(minX, p.X)
                    minY = Math.Min(minY, p.Y)
                Next
                dx = diagram.Bounds.X + Margin - minX
                dy = diagram.Bounds.Y + Margin - minY
            End If
            For Each kv As KeyValuePair(Of DiagramNode, PointF) In result
                kv.Key.Move(kv.Value.X + dx, kv.Value.Y + dy)
            Next
            diagram.GrowToFitItems(Margin)
            diagram.Invalidate()
        End Sub

        Private Function Vertical() As Boolean
            Return Direction = TreeLayoutDirections.TopToBottom OrElse Direction = TreeLayoutDirections.BottomToTop
        End Function

        Private Function DepthOf(n As DiagramNode) As Single
            Return If(Vertical(), n.Bounds.Height, n.Bounds.Width)
        End Function

        Private Function BreadthOf(n As DiagramNode) As Single
            Return If(Vertical(), n.Bounds.Width, n.Bounds.Height)
        End Function

        Private Function Measure(n As DiagramNode, children As Dictionary(Of DiagramNode, List(Of DiagramNode)), subtree As Dictionary(Of DiagramNode, Single)) As Single
            Dim total As Single = 0
            For i As Integer = 0 To children(n).Count - 1
                If i > 0 Then total += NodeDistance
                total += Measure(children(n)(i), children, subtree)
            Next
            subtree(n) = Math.Max(BreadthOf(n), total)
            Return subtree(n)
        End Function

        ''' <summary>Places the subtree of n in the band starting at the given breadth: n centred over its
        ''' first and last child (within the band) and centred in its level. The point holds (breadth, depth).</summary>
        Private Sub Place(n As DiagramNode, start As Single, children As Dictionary(Of DiagramNode, List(Of DiagramNode)),
                          subtree As Dictionary(Of DiagramNode, Single), level As Dictionary(Of DiagramNode, Integer),
                          levelSize As List(Of Single), levelStart() As Single, places As Dictionary(Of DiagramNode, PointF))
            Dim kids As List(Of DiagramNode) = children(n)
            Dim total As Single = 0
            For i As Integer = 0 To kids.Count - 1
                If i > 0 Then total += NodeDistance
                total += subtree(kids(i))
            Next
            Dim pos As Single = start + (subtree(n) - total) / 2
            For Each c As DiagramNode In kids
                Place(c, pos, children, subtree, level, levelSize, levelStart, places)
                pos += subtree(c) + NodeDistance
            Next
            Dim center As Single = start + subtree(n) / 2
            If kids.Count > 0 Then
                Dim first As DiagramNode = kids(0), last As DiagramNode = kids(kids.Count - 1)
                center = (places(first).X + BreadthOf(first) / 2 + places(last).X + BreadthOf(last) / 2) / 2
                center = Math.Max(start + BreadthOf(n) / 2, Math.Min(center, start + subtree(n) - BreadthOf(n) / 2))
            End If
            Dim lv As Integer = level(n)
            places(n) = New PointF(center - BreadthOf(n) / 2, levelStart(lv) + (levelSize(lv) - DepthOf(n)) / 2)
        End Sub

    End Class

End Namespace
