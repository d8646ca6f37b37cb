' Stand-in for the containers of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): panels, groups, group boxes,
' header groups, headers and the split container, over WinForms Panel, GroupBox, Label and SplitContainer. A group's
' children go into its .Panel, which fills the group inside its frame and caption.

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property PanelBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>One side of a KryptonSplitContainer: a panel that fills the splitter panel it stands in.</summary>
    Public Class KryptonSplitterPanel
        Inherits KryptonPanel

        Public Sub New(ByVal host As SplitterPanel)
            Dock = DockStyle.Fill
            host.Controls.Add(Me)
        End Sub
    End Class

    Friend Module GroupLayout

        ' Sizes a group's Panel as soon as the group is sized. The designers size a group after filling its Panel, with
        ' the Panel's layout held: sized then, the Panel's anchored children keep their places.
        Friend Sub FitPanel(group As Control)
            group.LayoutEngine.Layout(group, New LayoutEventArgs(group, "Bounds"))
        End Sub

    End Module

    ' The inner panel of a group, group box or header group.
    Public Class KryptonGroupPanel
        Inherits KryptonPanel

        Public Sub New()
            Dock = DockStyle.Fill
        End Sub
    End Class

    ' A framed container; its children go into Panel.
    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            Padding = New Padding(1)
            Panel = New KryptonGroupPanel()
            Controls.Add(Panel)
            StateCommon = New PaletteState(Panel)
            StateNormal = New PaletteState(Panel)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Panel As KryptonGroupPanel
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(SystemColors.ControlDark)
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitPanel(Me)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A group box whose caption is Values.Heading; its children go into Panel.
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Private _captionStyle As LabelStyle = LabelStyle.TitlePanel

        Public Sub New()
            Panel = New KryptonGroupPanel()
            Controls.Add(Panel)
            Values = New HeaderValuesBase(AddressOf ShowValues)
            StateCommon = New PaletteState(Panel)
            StateNormal = New PaletteState(Panel)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Private Sub ShowValues()
            Text = Values.Heading
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitPanel(Me)
        End Sub

        Public ReadOnly Property Panel As KryptonGroupPanel
        Public ReadOnly Property Values As HeaderValuesBase
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlGroupBox
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlGroupBox

        ' the caption keeps the box's plain font; only the style is kept
        Public Property CaptionStyle As LabelStyle
            Get
                Return _captionStyle
            End Get
            Set(value As LabelStyle)
                _captionStyle = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A header band: image, heading and description on one line.
    Public Class KryptonHeader
        Inherits Label

        Private _headerStyle As HeaderStyle = HeaderStyle.Primary

        Public Sub New()
            AutoSize = False
            Height = 25
            TextAlign = ContentAlignment.MiddleLeft
            BackColor = SystemColors.ControlLight
            Font = New Font(Control.DefaultFont, FontStyle.Bold)
            Values = New HeaderValuesBase(AddressOf ShowValues)
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Private Sub ShowValues()
            Dim t As String = Values.Heading
            If Not String.IsNullOrEmpty(Values.Description) Then t &= "   " & Values.Description
            Text = t
            ShowImage(Me, Values.Image)
        End Sub

        Public ReadOnly Property Values As HeaderValuesBase
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global

        Public Property HeaderStyle As HeaderStyle
            Get
                Return _headerStyle
            End Get
            Set(value As HeaderStyle)
                _headerStyle = value
                Font = New Font(Control.DefaultFont, If(value = HeaderStyle.Primary, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
    End Class

    ' A framed container with a header above (and one below) its Panel.
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _primary As KryptonHeader
        Private ReadOnly _secondary As KryptonHeader

        Public Sub New()
            Padding = New Padding(1)
            Panel = New KryptonGroupPanel()
            _primary = New KryptonHeader() With {.Dock = DockStyle.Top}
            _secondary = New KryptonHeader() With {.Dock = DockStyle.Bottom, .HeaderStyle = HeaderStyle.Secondary}
            ' the headers dock first, the panel fills what is left
            Controls.Add(Panel)
            Controls.Add(_primary)
            Controls.Add(_secondary)
            ValuesPrimary = _primary.Values
            ValuesSecondary = _secondary.Values
            StateCommon = New PaletteState(Panel)
            StateNormal = New PaletteState(Panel)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Panel As KryptonGroupPanel
        Public ReadOnly Property ValuesPrimary As HeaderValuesBase
        Public ReadOnly Property ValuesSecondary As HeaderValuesBase
        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient

        Public Property HeaderStylePrimary As HeaderStyle
            Get
                Return _primary.HeaderStyle
            End Get
            Set(value As HeaderStyle)
                _primary.HeaderStyle = value
            End Set
        End Property

        Public Property HeaderStyleSecondary As HeaderStyle
            Get
                Return _secondary.HeaderStyle
            End Get
            Set(value As HeaderStyle)
                _secondary.HeaderStyle = value
            End Set
        End Property

        Public Property HeaderVisiblePrimary As Boolean
            Get
                Return _primary.Visible
            End Get
            Set(value As Boolean)
                _primary.Visible = value
            End Set
        End Property

        Public Property HeaderVisibleSecondary As Boolean
            Get
                Return _secondary.Visible
            End Get
            Set(value As Boolean)
                _secondary.Visible = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(SystemColors.ControlDark)
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FitPanel(Me)
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonSplitContainer
        Inherits SplitContainer

        Public Sub New()
            StateCommon = New PaletteState(Me)
            lPanel1 = New KryptonSplitterPanel(MyBase.Panel1)
            lPanel2 = New KryptonSplitterPanel(MyBase.Panel2)
        End Sub

        Private ReadOnly lPanel1 As KryptonSplitterPanel
        Private ReadOnly lPanel2 As KryptonSplitterPanel

        ''' <summary>The two sides are KryptonPanels (the designers initialise them) filling the WinForms splitter panels.</summary>
        Public Shadows ReadOnly Property Panel1 As KryptonSplitterPanel
            Get
                Return lPanel1
            End Get
        End Property

        Public Shadows ReadOnly Property Panel2 As KryptonSplitterPanel
            Get
                Return lPanel2
            End Get
        End Property

        Public ReadOnly Property StateCommon As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property SeparatorStyle As SeparatorStyle = SeparatorStyle.LowProfile
    End Class

End Namespace
