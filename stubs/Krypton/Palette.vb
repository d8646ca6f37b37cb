' Stand-in for the palette part of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): the style enums and the
' StateCommon/StateNormal/... objects. They keep what is set; where WinForms has the same thing (a back colour, a text
' colour, a font, a padding, a background image) the common and normal states hand it to the control.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        [Global] = 0
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
        Custom
        Inherit
    End Enum

    Public Enum PaletteModeManager
        ProfessionalSystem = 1
        ProfessionalOffice2003
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
        Office2010Black
        SparkleBlue
        SparkleOrange
        SparklePurple
        Custom
    End Enum

    ' The designers also write some of these styles as plain numbers; the named styles start at 100, so such a
    ' number is an unnamed style and is drawn plain.
    Public Enum LabelStyle
        NormalControl = 100
        NormalPanel
        BoldControl
        BoldPanel
        ItalicControl
        ItalicPanel
        TitleControl
        TitlePanel
        Title
        AlternateNormal
        ShortText
        SuperTip
        PanelCustom1
    End Enum

    Public Enum ButtonStyle
        Standalone = 100
        Alternate
        LowProfile
        BreadCrumb
        ListItem
        ButtonSpec
        Cluster
        Gallery
        NavigatorStack
        NavigatorOverflow
        NavigatorMini
        InputControl
        ListDrop
        Form
        FormClose
        Command
        ContextMenuItem
        LinkLabel
        Custom1
    End Enum

    Public Enum InputControlStyle
        Standalone = 100
        Ribbon
        Sheet
        Custom1
    End Enum

    Public Enum HeaderStyle
        Primary = 100
        Secondary
        DockActive
        DockInactive
        Form
        Calendar
        HeaderPrimary
        HeaderSecondary
        Custom1
        None
    End Enum

    Public Enum PaletteBackStyle
        ButtonStandalone = 100
        ButtonCustom3
        ComboBoxDropDown
        ControlClient
        ControlAlternate
        ControlGroupBox
        ControlRibbon
        FormBare
        FormMain
        GridBackgroundSheet
        GridHeaderSheet
        GroupBackAlternate
        GroupBackSeparator
        GroupToolPanel
        InputControlRibbon
        InputControlStandalone
        PanelAlternate
        PanelClient
        PanelCustom3
        PanelLowProfile
        PanelRaised
        PanelStandalone
        TabLowProfile
        WindowsForm
        WorkspaceBackgroundLowProfile
    End Enum

    Public Enum PaletteBorderStyle
        ButtonCluster = 100
        ButtonContextMenu
        ButtonCustom2
        ButtonLowProfile
        ButtonStandalone
        ContextMenuItemSplit
        ControlClient
        ControlDockFill
        ControlGroupBox
        ControlRibbon
        FormClient
        FormClientSeparator
        FormInactive
        GroupAlternate
        GroupBorder
        GroupBox
        GroupBoxClientBorder
        GroupBoxLarge
        GroupCustom2
        GroupPanel
        GroupToolPanel
        GroupToolStrip
        HeaderAlternate
        HeaderForm
        HeaderGroup
        HeaderPrimary
        HeaderSecondary
        HighInternalProfile
        InputControlRibbon
        InputControlStandalone
        None
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit = -1
        Near = 0
        Center
        Far
    End Enum

    Public Enum PaletteRelativeEdgeAlign
        Inherit = -1
        Near = 0
        Far
    End Enum

    Public Enum PaletteButtonOrientation
        Inherit = -1
        Auto = 0
        FixedTop
        FixedBottom
        FixedLeft
        FixedRight
    End Enum

    Public Enum ButtonOrientation
        Auto = 0
        FixedTop
        FixedBottom
        FixedLeft
        FixedRight
    End Enum

    Public Enum VisualOrientation
        Top = 0
        Bottom
        Left
        Right
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        Inherit = -1
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        TopBottom = 3
        LeftRight = 12
        All = 15
    End Enum

    Public Enum PaletteImageStyle
        Inherit = -1
        Stretch = 0
        StretchProportional
        Tile
        CenterMiddle
        TopLeft
    End Enum

    Public Enum InheritBool
        Inherit = -1
        [False] = 0
        [True] = 1
    End Enum

    Public Enum SeparatorStyle
        LowProfile = 0
        HighProfile
        HighInternalProfile
    End Enum

    Public Enum TabBorderStyle
        RoundedOutsizeSmall = 0
        RoundedOutsizeMedium
        RoundedEqualSmall
        RoundedEqualMedium
        SquareEqualSmall
        SquareOutsizeMedium
        FocusOnly
    End Enum

    Public Enum KryptonLinkBehavior
        AlwaysUnderline = 0
        HoverUnderline
        NeverUnderline
    End Enum

    ' Puts the values of the common and normal states on the control; the other states only keep them.
    Friend Module PaletteApply

        Friend Sub SetBackColor(owner As Control, value As Color, background As Boolean)
            If owner Is Nothing OrElse value.IsEmpty Then Return
            If background AndAlso TypeOf owner Is DataGridView Then
                DirectCast(owner, DataGridView).BackgroundColor = value
                Return
            End If
            Try
                owner.BackColor = value
            Catch ex As ArgumentException
                ' a control that cannot show a transparent colour keeps its own
            End Try
        End Sub

        Friend Sub SetForeColor(owner As Control, value As Color)
            If owner Is Nothing OrElse value.IsEmpty Then Return
            owner.ForeColor = value
        End Sub

        Friend Sub SetFont(owner As Control, value As Font)
            If owner Is Nothing OrElse value Is Nothing Then Return
            owner.Font = value
        End Sub

        Friend Sub SetPadding(owner As Control, value As Padding)
            If owner Is Nothing OrElse value.All = -1 Then Return
            owner.Padding = value
        End Sub

        Friend Sub SetTextH(owner As Control, value As PaletteRelativeAlign)
            If owner Is Nothing OrElse value = PaletteRelativeAlign.Inherit Then Return
            Dim h As HorizontalAlignment = If(value = PaletteRelativeAlign.Near, HorizontalAlignment.Left, If(value = PaletteRelativeAlign.Center, HorizontalAlignment.Center, HorizontalAlignment.Right))
            Dim c As ContentAlignment = If(value = PaletteRelativeAlign.Near, ContentAlignment.MiddleLeft, If(value = PaletteRelativeAlign.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight))
            If TypeOf owner Is Label Then
                DirectCast(owner, Label).TextAlign = c
            ElseIf TypeOf owner Is ButtonBase Then
                DirectCast(owner, ButtonBase).TextAlign = c
            ElseIf TypeOf owner Is TextBox Then
                DirectCast(owner, TextBox).TextAlign = h
            End If
        End Sub

        Friend Sub SetBackImage(owner As Control, value As Image, style As PaletteImageStyle)
            If owner Is Nothing Then Return
            owner.BackgroundImage = value
            Select Case style
                Case PaletteImageStyle.Stretch : owner.BackgroundImageLayout = ImageLayout.Stretch
                Case PaletteImageStyle.StretchProportional : owner.BackgroundImageLayout = ImageLayout.Zoom
                Case PaletteImageStyle.CenterMiddle : owner.BackgroundImageLayout = ImageLayout.Center
                Case PaletteImageStyle.TopLeft : owner.BackgroundImageLayout = ImageLayout.None
                Case Else : owner.BackgroundImageLayout = ImageLayout.Tile
            End Select
        End Sub

    End Module

    Public Class PaletteBack
        Private ReadOnly _owner As Control
        Private ReadOnly _background As Boolean
        Private _color1 As Color = Color.Empty

        Friend Sub New(owner As Control, background As Boolean)
            _owner = owner
            _background = background
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                SetBackColor(_owner, value, _background)
            End Set
        End Property

        Public Property Color2 As Color = Color.Empty
        Public Property ColorAngle As Single = -1
        Public Property Draw As InheritBool = InheritBool.Inherit
        Public Property Image As Image
        Public Property ImageStyle As PaletteImageStyle = PaletteImageStyle.Inherit
    End Class

    Public Class PaletteBorder
        Public Property Style As PaletteBorderStyle = PaletteBorderStyle.ControlClient
        Public Property Color1 As Color = Color.Empty
        Public Property Color2 As Color = Color.Empty
        Public Property Draw As InheritBool = InheritBool.Inherit
        Public Property DrawBorders As PaletteDrawBorders = PaletteDrawBorders.Inherit
        Public Property Rounding As Integer = -1
        Public Property Width As Integer = -1
    End Class

    Public Class PaletteContentText
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _color1 As Color = Color.Empty
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                SetFont(_owner, value)
            End Set
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                SetForeColor(_owner, value)
            End Set
        End Property

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(value As PaletteRelativeAlign)
                _textH = value
                SetTextH(_owner, value)
            End Set
        End Property

        Public Property Color2 As Color = Color.Empty
        Public Property TextV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
    End Class

    Public Class PaletteContentImage
        Public Property ImageH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
        Public Property ImageV As PaletteRelativeAlign = PaletteRelativeAlign.Inherit
    End Class

    Public Class PaletteContent
        Private ReadOnly _owner As Control
        Private _padding As Padding = New Padding(-1)
        Private _font As Font
        Private _color1 As Color = Color.Empty
        Private _textH As PaletteRelativeAlign = PaletteRelativeAlign.Inherit

        Friend Sub New(owner As Control)
            _owner = owner
            ShortText = New PaletteContentText(owner)
            LongText = New PaletteContentText(Nothing)
            Image = New PaletteContentImage()
        End Sub

        Public ReadOnly Property ShortText As PaletteContentText
        Public ReadOnly Property LongText As PaletteContentText
        Public ReadOnly Property Image As PaletteContentImage
        Public Property AdjacentGap As Integer = -1
        Public Property DrawFocus As InheritBool = InheritBool.Inherit

        Public Property Padding As Padding
            Get
                Return _padding
            End Get
            Set(value As Padding)
                _padding = value
                SetPadding(_owner, value)
            End Set
        End Property

        ' an input control's content holds its font, colour and alignment directly
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                SetFont(_owner, value)
            End Set
        End Property

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                SetForeColor(_owner, value)
            End Set
        End Property

        Public Property TextH As PaletteRelativeAlign
            Get
                Return _textH
            End Get
            Set(value As PaletteRelativeAlign)
                _textH = value
                SetTextH(_owner, value)
            End Set
        End Property
    End Class

    Public Class PaletteInputControlContentStates
        Inherits PaletteContent

        Friend Sub New(owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class PaletteMetrics
        Public Property PageButtonSpecPadding As Padding = New Padding(-1)
    End Class

    ' One state of a control (StateCommon, StateNormal, StateDisabled ...). Owner is Nothing for a state that
    ' WinForms has no place for: its values are only kept.
    Public Class PaletteState
        Private ReadOnly _owner As Control
        Private ReadOnly _parts As New Dictionary(Of String, Object)
        Private _padding As Padding = New Padding(-1)
        Private _color1 As Color = Color.Empty
        Private _image As Image
        Private _imageStyle As PaletteImageStyle = PaletteImageStyle.Inherit

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Protected Function Part(Of T)(name As String, make As Func(Of T)) As T
            Dim o As Object = Nothing
            If Not _parts.TryGetValue(name, o) Then
                o = make()
                _parts(name) = o
            End If
            Return DirectCast(o, T)
        End Function

        Public ReadOnly Property Back As PaletteBack
            Get
                Return Part("Back", Function() New PaletteBack(_owner, False))
            End Get
        End Property

        ' the grid's background (DataGridView.BackgroundColor)
        Public ReadOnly Property Background As PaletteBack
            Get
                Return Part("Background", Function() New PaletteBack(_owner, True))
            End Get
        End Property

        Public ReadOnly Property Border As PaletteBorder
            Get
                Return Part("Border", Function() New PaletteBorder())
            End Get
        End Property

        Public ReadOnly Property Content As PaletteContent
            Get
                Return Part("Content", Function() NewContent(_owner))
            End Get
        End Property

        Protected Overridable Function NewContent(owner As Control) As PaletteContent
            Return New PaletteContent(owner)
        End Function

        ' a label's text
        Public ReadOnly Property ShortText As PaletteContentText
            Get
                Return Part("ShortText", Function() New PaletteContentText(_owner))
            End Get
        End Property

        Public ReadOnly Property LongText As PaletteContentText
            Get
                Return Part("LongText", Function() New PaletteContentText(Nothing))
            End Get
        End Property

        Public ReadOnly Property Metrics As PaletteMetrics
            Get
                Return Part("Metrics", Function() New PaletteMetrics())
            End Get
        End Property

        ' the parts of a navigator, kept only
        Public ReadOnly Property HeaderGroup As PaletteState
            Get
                Return Part("HeaderGroup", Function() New PaletteState(Nothing))
            End Get
        End Property

        Public ReadOnly Property HeaderPrimary As PaletteState
            Get
                Return Part("HeaderPrimary", Function() New PaletteState(Nothing))
            End Get
        End Property

        Public ReadOnly Property RibbonTab As PaletteState
            Get
                Return Part("RibbonTab", Function() New PaletteState(Nothing))
            End Get
        End Property

        Public Property Padding As Padding
            Get
                Return _padding
            End Get
            Set(value As Padding)
                _padding = value
                SetPadding(_owner, value)
            End Set
        End Property

        ' a panel's state is its back directly
        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                SetBackColor(_owner, value, False)
            End Set
        End Property

        Public Property Color2 As Color = Color.Empty

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                SetBackImage(_owner, _image, _imageStyle)
            End Set
        End Property

        Public Property ImageStyle As PaletteImageStyle
            Get
                Return _imageStyle
            End Get
            Set(value As PaletteImageStyle)
                _imageStyle = value
                If _image IsNot Nothing Then SetBackImage(_owner, _image, _imageStyle)
            End Set
        End Property

        Public Property BackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
    End Class

    Public Class PaletteInputControlTripleRedirect
        Inherits PaletteState

        Friend Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Protected Overrides Function NewContent(owner As Control) As PaletteContent
            Return New PaletteInputControlContentStates(owner)
        End Function
    End Class

    ' Stand-in for the component that picks the palette of every Krypton control; the palettes are not drawn here.
    Public Class KryptonManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode As PaletteModeManager = PaletteModeManager.ProfessionalSystem
    End Class

    ' The look a LabelStyle or HeaderStyle gives a control's font.
    Friend Module KryptonStyles

        Friend Sub ApplyLabelStyle(owner As Control, style As LabelStyle)
            Dim f As Font = Control.DefaultFont
            Select Case style
                Case LabelStyle.BoldControl, LabelStyle.BoldPanel
                    owner.Font = New Font(f, FontStyle.Bold)
                Case LabelStyle.ItalicControl, LabelStyle.ItalicPanel
                    owner.Font = New Font(f, FontStyle.Italic)
                Case LabelStyle.TitleControl, LabelStyle.TitlePanel, LabelStyle.Title
                    owner.Font = New Font(f.FontFamily, f.Size * 1.5F, FontStyle.Bold)
                Case Else
                    owner.ResetFont()
            End Select
        End Sub

        ' Shows an image before the text, as the Krypton controls do.
        Friend Sub ShowImage(owner As Control, value As Image)
            If TypeOf owner Is ButtonBase Then
                Dim b As ButtonBase = DirectCast(owner, ButtonBase)
                b.Image = value
                b.TextImageRelation = If(value Is Nothing, TextImageRelation.Overlay, TextImageRelation.ImageBeforeText)
            ElseIf TypeOf owner Is Label Then
                Dim l As Label = DirectCast(owner, Label)
                l.Image = value
                l.ImageAlign = ContentAlignment.MiddleLeft
                l.Padding = New Padding(If(value Is Nothing, 0, value.Width + 2), 0, 0, 0)
            End If
        End Sub

    End Module

End Namespace
