' Stand-in for the MindFusion.Diagramming enumerations and event argument classes (diagram library).
' Own code, written from the callers: only the names the parts use.
Imports System.Drawing
Imports System.Windows.Forms

Namespace MindFusion.Diagramming

    ''' <summary>What the left mouse button does in a DiagramView. Modify: select, move, resize and draw
    ''' links; nodes are created by code only. DrawShapes: as Modify, but dragging on empty space draws a
    ''' ShapeNode (the diagram's DefaultShape and ShapeBrush), then NodeCreated.</summary>
    Public Enum Behavior
        Modify
        DrawShapes
    End Enum

    ''' <summary>How the selection handles of a node look; the stand-in draws every style as a dashed frame
    ''' (with square handles where the node can be resized).</summary>
    Public Enum HandlesStyle
        SquareHandles
        HatchHandles2
        Flat2D
    End Enum

    ''' <summary>What the user may do to a node with the mouse and keys. None locks the node: it cannot be
    ''' moved, resized or deleted by the user.</summary>
    <Flags()>
    Public Enum AdjustmentHandles
        None = 0
        Move = 1
        Resize = 2
        All = 3
    End Enum

    Public Enum ControlMouseAction
        [Default]
    End Enum

    ''' <summary>What the Delete key does: None nothing, DeleteLinkPoints deletes the selected items (the
    ''' stand-in's links are straight and have no inner points).</summary>
    Public Enum DelKeyAction
        None
        DeleteLinkPoints
    End Enum

    ''' <summary>What the middle or right mouse button does: None nothing, Scroll drags the view.</summary>
    Public Enum MouseButtonActions
        None
        Scroll
    End Enum

    ''' <summary>SelectedOnly: dragging a selected node moves it, dragging an unselected node draws a link.</summary>
    Public Enum ModificationStart
        SelectedOnly
    End Enum

    ''' <summary>ItemsFirst: the topmost item under the mouse wins.</summary>
    Public Enum HitTestPriority
        ItemsFirst
    End Enum

    ''' <summary>The head drawn at a link's destination; any other non-zero value draws a filled triangle.</summary>
    Public Enum ArrowHead
        None = 0
        BowArrow = 1
        StickArrow = 2
    End Enum

    Public Enum ShadowsStyle
        None
        OneLevel
    End Enum

    Public Class DiagramEventArgs
        Inherits EventArgs
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs

        Friend Sub New(node As DiagramNode, Optional mouseButton As MouseButtons = MouseButtons.None)
            Me.Node = node
            Me.MouseButton = mouseButton
        End Sub

        Public ReadOnly Property Node As DiagramNode
        Public ReadOnly Property MouseButton As MouseButtons
    End Class

    Public Class NodeValidationEventArgs
        Inherits EventArgs

        Friend Sub New(node As DiagramNode)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As DiagramNode
        ''' <summary>Set by a handler to stop the action.</summary>
        Public Property Cancel As Boolean
    End Class

    Public Class LinkEventArgs
        Inherits EventArgs

        Friend Sub New(link As DiagramLink)
            Me.Link = link
        End Sub

        Public ReadOnly Property Link As DiagramLink
    End Class

    ''' <summary>Raised before a link is added or reconnected. Origin and Destination are the nodes the
    ''' link will join; the link is not yet in their link lists.</summary>
    Public Class LinkValidationEventArgs
        Inherits EventArgs

        Friend Sub New(link As DiagramLink, origin As DiagramNode, destination As DiagramNode, changingOrigin As Boolean)
            Me.Link = link
            Me.Origin = origin
            Me.Destination = destination
            Me.ChangingOrigin = changingOrigin
        End Sub

        Public ReadOnly Property Link As DiagramLink
        Public ReadOnly Property Origin As DiagramNode
        Public ReadOnly Property Destination As DiagramNode
        ''' <summary>True when the user moves the link's start to another node.</summary>
        Public ReadOnly Property ChangingOrigin As Boolean
        Public Property Cancel As Boolean
    End Class

End Namespace
