' Stand-in for LidorSystems.IntegralUI.Lists.ListBox / ListBoxItem and LidorSystems.IntegralUI.ObjectEventArgs.
' An owner-drawn WinForms ListBox shows the items: each item's back color comes from its styles, its
' HTML-like Content is shown plainly (the image named by <img index="n"> from ImageList, then the text
' with the tags removed, one line per table row or <br>). Items are found by Key, dragged to reorder
' when AllowDrag is set, and the host's events (MouseDown, Click, DoubleClick, KeyDown, DragDrop,
' AfterSelect) are raised by the control itself.
Imports System.Text.RegularExpressions
Imports LidorSystems.IntegralUI.Style

Namespace LidorSystems.IntegralUI

    Public Class ObjectEventArgs
        Inherits EventArgs

        Private ReadOnly lObject As Object

        Public Sub New(ByVal obj As Object)
            lObject = obj
        End Sub

        Public ReadOnly Property [Object]() As Object
            Get
                Return lObject
            End Get
        End Property
    End Class

End Namespace

Namespace LidorSystems.IntegralUI.Lists

    Public Class ListBoxItem
        Friend Owner As ListBox
        Private lSelected As Boolean

        Private lContent As String = ""
        Public Property Content() As String
            Get
                Return lContent
            End Get
            Set(ByVal value As String)
                lContent = value
                ' A changed content shows at once, as the real list repaints its items.
                If Owner IsNot Nothing Then Owner.Inner.Invalidate()
            End Set
        End Property
        Public Property Key As String = ""
        Public Property TagString As String = ""
        Public Property ToolTip As String = ""
        Public Property StyleFromParent As Boolean = True
        Public Property NormalStyle As New ControlColorStyle
        Public Property HoverStyle As New ControlColorStyle
        Public Property SelectedStyle As New ControlColorStyle
        Public Property FocusedStyle As New ControlColorStyle

        Public ReadOnly Property Index() As Integer
            Get
                If Owner Is Nothing Then Return -1
                Return Owner.Items.IndexOf(Me)
            End Get
        End Property

        Public Property Selected() As Boolean
            Get
                If Owner Is Nothing Then Return lSelected
                Return Owner.Inner.SelectedIndices.Contains(Index)
            End Get
            Set(ByVal value As Boolean)
                lSelected = value
                If Owner IsNot Nothing Then Owner.Inner.SetSelected(Index, value)
            End Set
        End Property

        Public Sub EnsureVisible()
            If Owner IsNot Nothing Then Owner.EnsureVisible(Index)
        End Sub

        ''' <summary>The content's text, tags removed: one line per table row or line break.</summary>
        Public ReadOnly Property PlainText() As String
            Get
                Dim s As String = Regex.Replace(Content, "</tr>|<br\s*/?>|</p>", vbLf, RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "</td>", " ", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "<[^>]*>", "")
                s = Net.WebUtility.HtmlDecode(s)
                Return String.Join(vbLf, s.Split(ControlChars.Lf).Select(Function(l) Regex.Replace(l, "\s+", " ").Trim()).Where(Function(l) l <> ""))
            End Get
        End Property

        ''' <summary>The image index the content names (&lt;img index="n"&gt;), or -1.</summary>
        Friend ReadOnly Property ImageIndex() As Integer
            Get
                Dim m As Match = Regex.Match(Content, "<img[^>]*\sindex\s*=\s*""?(\d+)", RegexOptions.IgnoreCase)
                If m.Success Then Return CInt(m.Groups(1).Value)
                Return -1
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return PlainText
        End Function
    End Class

    Public Class ListBoxItemCollection
        Implements IEnumerable

        Private ReadOnly lOwner As ListBox

        Friend Sub New(ByVal owner As ListBox)
            lOwner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return lOwner.Inner.Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ListBoxItem
            Get
                Return CType(lOwner.Inner.Items(index), ListBoxItem)
            End Get
        End Property

        ''' <summary>The item with this Key (Nothing if none).</summary>
        Default Public ReadOnly Property Item(ByVal key As String) As ListBoxItem
            Get
                For Each i As ListBoxItem In lOwner.Inner.Items
                    If i.Key = key Then Return i
                Next
                Return Nothing
            End Get
        End Property

        Public Function Add(ByVal item As ListBoxItem) As Integer
            item.Owner = lOwner
            Dim lIndex As Integer = lOwner.Inner.Items.Add(item)
            If item.Selected Then item.Selected = True
            Return lIndex
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal item As ListBoxItem)
            item.Owner = lOwner
            lOwner.Inner.Items.Insert(index, item)
        End Sub

        Public Sub Remove(ByVal item As ListBoxItem)
            lOwner.Inner.Items.Remove(item)
            item.Owner = Nothing
        End Sub

        Public Sub Clear()
            For Each i As ListBoxItem In lOwner.Inner.Items
                i.Owner = Nothing
            Next
            lOwner.Inner.Items.Clear()
        End Sub

        Public Function IndexOf(ByVal item As ListBoxItem) As Integer
            Return lOwner.Inner.Items.IndexOf(item)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lOwner.Inner.Items.Cast(Of ListBoxItem).ToList().GetEnumerator()
        End Function
    End Class

    Public Class SelectedItemCollection
        Implements IEnumerable

        Private ReadOnly lOwner As ListBox

        Friend Sub New(ByVal owner As ListBox)
            lOwner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return lOwner.Inner.SelectedItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ListBoxItem
            Get
                Return CType(lOwner.Inner.SelectedItems(index), ListBoxItem)
            End Get
        End Property

        Public Sub Add(ByVal item As ListBoxItem)
            If item IsNot Nothing Then item.Selected = True
        End Sub

        Public Sub Clear()
            lOwner.Inner.ClearSelected()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lOwner.Inner.SelectedItems.Cast(Of ListBoxItem).ToList().GetEnumerator()
        End Function
    End Class

    <System.ComponentModel.DesignerCategory("Code")>
    Public Class ListBox
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly Inner As New System.Windows.Forms.ListBox
        Private ReadOnly lContentPanel As New Panel
        Private ReadOnly lItems As ListBoxItemCollection
        Private ReadOnly lSelectedItems As SelectedItemCollection
        Private ReadOnly lToolTip As New ToolTip
        Private lToolTipItem As ListBoxItem
        Private lDragStart As Point
        Private lDragItem As ListBoxItem

        Public Event AfterSelect(ByVal sender As Object, ByVal e As ObjectEventArgs)

        Public Sub New()
            lItems = New ListBoxItemCollection(Me)
            lSelectedItems = New SelectedItemCollection(Me)
            Inner.Dock = DockStyle.Fill
            Inner.BorderStyle = BorderStyle.None
            Inner.DrawMode = DrawMode.OwnerDrawVariable
            Inner.IntegralHeight = False
            lContentPanel.Dock = DockStyle.Fill
            lContentPanel.Controls.Add(Inner)
            Controls.Add(lContentPanel)
            AddHandler Inner.MeasureItem, AddressOf InnerMeasureItem
            AddHandler Inner.DrawItem, AddressOf InnerDrawItem
            AddHandler Inner.SelectedIndexChanged, Sub(s, e) RaiseEvent AfterSelect(Me, New ObjectEventArgs(SelectedItem))
            AddHandler Inner.MouseDown, AddressOf InnerMouseDown
            AddHandler Inner.MouseMove, AddressOf InnerMouseMove
            AddHandler Inner.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler Inner.Click, Sub(s, e) OnClick(e)
            AddHandler Inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Inner.DragEnter, AddressOf InnerDragOver
            AddHandler Inner.DragOver, AddressOf InnerDragOver
            AddHandler Inner.DragDrop, AddressOf InnerDragDrop
        End Sub

        Public ReadOnly Property Items() As ListBoxItemCollection
            Get
                Return lItems
            End Get
        End Property

        Public ReadOnly Property SelectedItems() As SelectedItemCollection
            Get
                Return lSelectedItems
            End Get
        End Property

        Public Property SelectedItem() As ListBoxItem
            Get
                Return CType(Inner.SelectedItem, ListBoxItem)
            End Get
            Set(ByVal value As ListBoxItem)
                If Inner.SelectionMode <> SelectionMode.One Then Inner.ClearSelected()
                Inner.SelectedItem = value
            End Set
        End Property

        ''' <summary>The panel that holds the list.</summary>
        Public ReadOnly Property ContentPanel() As Panel
            Get
                Return lContentPanel
            End Get
        End Property

        Public Property SelectionMode() As SelectionMode
            Get
                Return Inner.SelectionMode
            End Get
            Set(ByVal value As SelectionMode)
                Inner.SelectionMode = value
            End Set
        End Property

        ''' <summary>Items can be dragged within the list to change their order.</summary>
        Public Property AllowDrag As Boolean

        Public Overrides Property AllowDrop() As Boolean
            Get
                Return Inner.AllowDrop
            End Get
            Set(ByVal value As Boolean)
                Inner.AllowDrop = value
            End Set
        End Property

        Public Overrides Property ContextMenuStrip() As ContextMenuStrip
            Get
                Return Inner.ContextMenuStrip
            End Get
            Set(ByVal value As ContextMenuStrip)
                Inner.ContextMenuStrip = value
            End Set
        End Property

        Public Property ImageList As ImageList
        Public Property FormatStyle As ControlFormatStyle
        Public Property WatermarkImage As WatermarkImage

        Public Sub SuspendUpdate()
            Inner.BeginUpdate()
        End Sub

        Public Sub ResumeUpdate()
            Inner.EndUpdate()
        End Sub

        Public Sub EnsureVisible(ByVal index As Integer)
            If index < 0 OrElse index >= Inner.Items.Count Then Return
            If index < Inner.TopIndex Then
                Inner.TopIndex = index
            ElseIf Not Inner.ClientRectangle.Contains(Inner.GetItemRectangle(index)) Then
                Inner.TopIndex = index
            End If
        End Sub

        Public Overloads Sub Focus()
            Inner.Focus()
        End Sub

        Public Overrides Sub Refresh()
            Inner.Refresh()
            MyBase.Refresh()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Function ItemFont() As Font
            If FormatStyle IsNot Nothing AndAlso FormatStyle.Font IsNot Nothing Then Return FormatStyle.Font
            Return Font
        End Function

        Private Sub InnerMeasureItem(ByVal sender As Object, ByVal e As MeasureItemEventArgs)
            Dim lItem As ListBoxItem = CType(Inner.Items(e.Index), ListBoxItem)
            Dim lLines As Integer = Math.Max(1, lItem.PlainText.Split(ControlChars.Lf).Length)
            Dim lHeight As Integer = lLines * ItemFont().Height + 6
            If ImageList IsNot Nothing AndAlso lItem.ImageIndex >= 0 Then lHeight = Math.Max(lHeight, ImageList.ImageSize.Height + 6)
            e.ItemHeight = Math.Min(lHeight, 255)
        End Sub

        Private Sub InnerDrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs)
            If e.Index < 0 OrElse e.Index >= Inner.Items.Count Then Return
            Dim lItem As ListBoxItem = CType(Inner.Items(e.Index), ListBoxItem)
            Dim lSelected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
            Dim lStyle As ControlColorStyle = If(lSelected, lItem.SelectedStyle, lItem.NormalStyle)
            Dim lBack As Color = If(lStyle.BackColor.IsEmpty, If(lSelected, SystemColors.Highlight, Inner.BackColor), lStyle.BackColor)
            Using b As New SolidBrush(lBack)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            If lSelected Then
                Using p As New Pen(If(lItem.SelectedStyle.BorderColor.IsEmpty, SystemColors.HighlightText, lItem.SelectedStyle.BorderColor))
                    e.Graphics.DrawRectangle(p, e.Bounds.X, e.Bounds.Y, e.Bounds.Width - 1, e.Bounds.Height - 1)
                End Using
            End If
            Dim x As Integer = e.Bounds.X + 3
            If ImageList IsNot Nothing AndAlso lItem.ImageIndex >= 0 AndAlso lItem.ImageIndex < ImageList.Images.Count Then
                ImageList.Draw(e.Graphics, x, e.Bounds.Y + 3, lItem.ImageIndex)
                x += ImageList.ImageSize.Width + 4
            End If
            Dim lFore As Color = If(lSelected AndAlso lStyle.BackColor.IsEmpty, SystemColors.HighlightText, Inner.ForeColor)
            TextRenderer.DrawText(e.Graphics, lItem.PlainText.Replace(vbLf, vbCrLf), ItemFont(), New Rectangle(x, e.Bounds.Y + 3, e.Bounds.Right - x, e.Bounds.Height - 3), lFore, TextFormatFlags.Left Or TextFormatFlags.Top Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
        End Sub

        Private Sub InnerMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' A right click selects the item under the mouse first, as a left click does.
            Dim lIndex As Integer = Inner.IndexFromPoint(e.Location)
            If e.Button = MouseButtons.Right AndAlso lIndex >= 0 AndAlso Not Inner.GetSelected(lIndex) Then
                Inner.ClearSelected()
                Inner.SetSelected(lIndex, True)
            End If
            lDragStart = e.Location
            lDragItem = If(e.Button = MouseButtons.Left AndAlso lIndex >= 0, CType(Inner.Items(lIndex), ListBoxItem), Nothing)
            OnMouseDown(e)
        End Sub

        Private Sub InnerMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            If AllowDrag AndAlso lDragItem IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso
               (Math.Abs(e.X - lDragStart.X) > SystemInformation.DragSize.Width OrElse Math.Abs(e.Y - lDragStart.Y) > SystemInformation.DragSize.Height) Then
                Dim lItem As ListBoxItem = lDragItem
                lDragItem = Nothing
                Inner.DoDragDrop(lItem, DragDropEffects.Move)
            End If
            Dim lIndex As Integer = Inner.IndexFromPoint(e.Location)
            Dim lHover As ListBoxItem = If(lIndex >= 0, CType(Inner.Items(lIndex), ListBoxItem), Nothing)
            If lHover IsNot lToolTipItem Then
                lToolTipItem = lHover
                lToolTip.SetToolTip(Inner, If(lHover Is Nothing, "", lHover.ToolTip))
            End If
            OnMouseMove(e)
        End Sub

        Private Sub InnerDragOver(ByVal sender As Object, ByVal e As DragEventArgs)
            If AllowDrag AndAlso e.Data.GetDataPresent(GetType(ListBoxItem)) Then
                e.Effect = DragDropEffects.Move
            Else
                OnDragOver(e)
            End If
        End Sub

        Private Sub InnerDragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
            Dim lItem As ListBoxItem = TryCast(e.Data.GetData(GetType(ListBoxItem)), ListBoxItem)
            If AllowDrag AndAlso lItem IsNot Nothing AndAlso lItem.Owner Is Me Then
                ' Moves the dragged item to the place it was dropped on.
                Dim lTarget As Integer = Inner.IndexFromPoint(Inner.PointToClient(New Point(e.X, e.Y)))
                If lTarget < 0 Then lTarget = Inner.Items.Count - 1
                Inner.BeginUpdate()
                Inner.Items.Remove(lItem)
                Inner.Items.Insert(Math.Min(lTarget, Inner.Items.Count), lItem)
                Inner.ClearSelected()
                Inner.SetSelected(Inner.Items.IndexOf(lItem), True)
                Inner.EndUpdate()
            End If
            OnDragDrop(e)
        End Sub
    End Class

End Namespace
