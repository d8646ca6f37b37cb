' Stand-in for MindFusion.Diagramming.WinForms.Overview (diagram library): a small control that shows the
' DiagramView's diagram scaled down, with the visible part framed; clicking or dragging in it scrolls
' the view. Own code, written from the callers.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace MindFusion.Diagramming.WinForms

    Public Class Overview
        Inherits Control

        Private mView As DiagramView
        ' Where the last paint put the diagram: area shown, its scale and the target in diagram units.
        Private mArea As RectangleF
        Private mScale As Single
        Private mTarget As PointF

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property DiagramView As DiagramView
            Get
                Return mView
            End Get
            Set(value As DiagramView)
                If mView IsNot Nothing Then RemoveHandler mView.ViewChanged, AddressOf ViewChanged
                mView = value
                If mView IsNot Nothing Then AddHandler mView.ViewChanged, AddressOf ViewChanged
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept; shadows are drawn as the diagram's ShadowsStyle says.</summary>
        Public Property DisplayShadows As Boolean
        ''' <summary>True: the whole diagram is shrunk to fit. False: it is drawn at ScaleFactor percent.</summary>
        Public Property FitAll As Boolean = True
        Public Property ScaleFactor As Single = 10

        Private Sub ViewChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            mScale = 0
            If mView Is Nothing OrElse mView.Diagram Is Nothing Then Exit Sub
            Dim diagram As Diagram = mView.Diagram
            mArea = diagram.Bounds
            g.SmoothingMode = SmoothingMode.HighQuality
            Dim target As New RectangleF(2 / g.DpiX, 2 / g.DpiY, (ClientSize.Width - 4) / g.DpiX, (ClientSize.Height - 4) / g.DpiY)
            Dim maxScale As Single = If(FitAll, 1, ScaleFactor / 100)
            If Not FitAll Then target.Size = New SizeF(Single.MaxValue / 1000, Single.MaxValue / 1000)
            mScale = DiagramView.RenderScaled(diagram, g, mArea, target, maxScale)
            Dim upi As Single = Utilities.UnitsPerInch(diagram.MeasureUnit, g.DpiX)
            mTarget = New PointF(target.X * upi, target.Y * upi)
            Dim v As RectangleF = mView.VisibleDocRect()
            Using p As New Pen(Color.Red, 0)
                g.DrawRectangle(p, v.X, v.Y, v.Width, v.Height)
            End Using
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then CenterViewAt(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then CenterViewAt(e.Location)
        End Sub

        Private Sub CenterViewAt(location As Point)
            If mScale <= 0 OrElse mView Is Nothing OrElse mView.Diagram Is Nothing Then Exit Sub
            Dim upi As Single
            Using g As Graphics = CreateGraphics()
                upi = Utilities.UnitsPerInch(mView.Diagram.MeasureUnit, g.DpiX) / g.DpiX
            End Using
            Dim doc As New PointF((location.X * upi - mTarget.X) / mScale + mArea.X, (location.Y * upi - mTarget.Y) / mScale + mArea.Y)
            Dim v As RectangleF = mView.VisibleDocRect()
            mView.ScrollTo(New PointF(doc.X - v.Width / 2, doc.Y - v.Height / 2))
        End Sub

    End Class

End Namespace
