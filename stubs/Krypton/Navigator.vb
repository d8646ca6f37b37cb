' Stand-in for the Krypton Navigator (ComponentFactory.Krypton.Navigator): the navigator is a WinForms TabControl
' whose tab pages are the KryptonPage pages of its Pages collection. In the modes that show tabs the user switches
' pages with them; in the header, group and panel modes the tabs are hidden and the code switches pages. A page set
' Visible = False leaves the tabs until it is shown again.

Imports ComponentFactory.Krypton.Toolkit

Namespace ComponentFactory.Krypton.Navigator

    ' HeaderGroup is 15 and BarTabGroup 2: the designers also write these two as numbers.
    Public Enum NavigatorMode
        BarTabGroup = 2
        BarTabOnly = 3
        BarRibbonTabGroup = 4
        BarRibbonTabOnly = 5
        BarCheckButtonGroupOutside = 6
        BarCheckButtonGroupInside = 7
        BarCheckButtonGroupOnly = 8
        BarCheckButtonOnly = 9
        HeaderBarCheckButtonGroup = 10
        HeaderBarCheckButtonOnly = 11
        HeaderBarCheckButtonGroupOnly = 12
        HeaderBarCheckButtonCluster = 13
        HeaderOnly = 14
        HeaderGroup = 15
        Panel = 16
        Group = 17
        StackCheckButtonGroup = 18
        StackCheckButtonOnly = 19
        OutlookFull = 20
        OutlookMini = 21
        OutlookDayView = 22
    End Enum

    Public Enum ButtonDisplay
        Hide = 0
        ShowDisabled
        ShowEnabled
        Logic
    End Enum

    Public Enum ButtonDisplayLogic
        None = 0
        Context
        NextPrevious
        ContextNextPrevious
        Never
    End Enum

    Public Enum CloseButtonAction
        None = 0
        RemovePage
        RemovePageAndDispose
        HidePage
    End Enum

    Public Enum MapKryptonPageImage
        None = 0
        Small
        Medium
        Large
        SmallMedium
        MediumSmall
    End Enum

    ' A fixed button of the navigator (close, context, next, previous); kept only.
    Public Class NavigatorFixedButton
        Public Property Edge As PaletteRelativeEdgeAlign = PaletteRelativeEdgeAlign.Inherit
        Public Property ExtraText As String = ""
        Public Property Image As Image
        Public Property Orientation As PaletteButtonOrientation = PaletteButtonOrientation.Inherit
        Public Property Text As String = ""
        Public Property UniqueName As String = ""
    End Class

    Public Class NavigatorButton
        Public Property ButtonDisplayLogic As ButtonDisplayLogic = ButtonDisplayLogic.Context
        Public Property CloseButtonAction As CloseButtonAction = CloseButtonAction.RemovePageAndDispose
        Public Property CloseButtonDisplay As ButtonDisplay = ButtonDisplay.ShowEnabled
        Public ReadOnly Property CloseButton As New NavigatorFixedButton()
        Public ReadOnly Property ContextButton As New NavigatorFixedButton()
        Public ReadOnly Property NextButton As New NavigatorFixedButton()
        Public ReadOnly Property PreviousButton As New NavigatorFixedButton()
    End Class

    Public Class NavigatorGroup
        Public ReadOnly Property Border As New PaletteBorder()
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient
    End Class

    Public Class NavigatorHeader
        Public Property HeaderStylePrimary As HeaderStyle = HeaderStyle.Primary
        Public Property HeaderStyleSecondary As HeaderStyle = HeaderStyle.Secondary
        Public Property HeaderStyleBar As HeaderStyle = HeaderStyle.Secondary
        Public Property HeaderPositionBar As VisualOrientation = VisualOrientation.Top
        Public Property HeaderVisiblePrimary As Boolean = True
        Public Property HeaderVisibleSecondary As Boolean = True
        Public ReadOnly Property HeaderValuesPrimary As New HeaderValuesBase(Nothing)
        Public ReadOnly Property HeaderValuesSecondary As New HeaderValuesBase(Nothing)
    End Class

    ' The tab bar: its edge is the tab control's Alignment.
    Public Class NavigatorBar
        Private ReadOnly _owner As TabControl
        Private _barOrientation As VisualOrientation = VisualOrientation.Top

        Friend Sub New(owner As TabControl)
            _owner = owner
        End Sub

        Public Property BarOrientation As VisualOrientation
            Get
                Return _barOrientation
            End Get
            Set(value As VisualOrientation)
                _barOrientation = value
                Select Case value
                    Case VisualOrientation.Bottom : _owner.Alignment = TabAlignment.Bottom
                    Case VisualOrientation.Left : _owner.Alignment = TabAlignment.Left
                    Case VisualOrientation.Right : _owner.Alignment = TabAlignment.Right
                    Case Else : _owner.Alignment = TabAlignment.Top
                End Select
            End Set
        End Property

        Public Property ItemOrientation As ButtonOrientation = ButtonOrientation.Auto
        Public Property TabBorderStyle As TabBorderStyle = TabBorderStyle.RoundedOutsizeMedium
    End Class

    Public Class NavigatorToolTips
        Public Property AllowButtonSpecToolTips As Boolean
        Public Property AllowPageToolTips As Boolean
        Public Property MapImage As MapKryptonPageImage = MapKryptonPageImage.Large
    End Class

    ' The pages of a navigator, in order; the visible ones are its tabs.
    Public Class KryptonPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of KryptonPage)

        Private ReadOnly _owner As KryptonNavigator

        Friend Sub New(owner As KryptonNavigator)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As KryptonPage())
            For Each p As KryptonPage In pages
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As KryptonPage)
            MyBase.InsertItem(index, item)
            item.Navigator = _owner
            _owner.SyncPages()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As KryptonPage)
            Me(index).Navigator = Nothing
            MyBase.SetItem(index, item)
            item.Navigator = _owner
            _owner.SyncPages()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Navigator = Nothing
            MyBase.RemoveItem(index)
            _owner.SyncPages()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each p As KryptonPage In Me
                p.Navigator = Nothing
            Next
            MyBase.ClearItems()
            _owner.SyncPages()
        End Sub
    End Class

    Public Class KryptonNavigator
        Inherits TabControl
        Implements ISupportInitialize

        Private _navigatorMode As NavigatorMode = NavigatorMode.BarTabGroup
        Private _syncing As Boolean
        Private _lastPage As KryptonPage
        Private _tabsHidden As Boolean
        Private _initializing As Boolean

        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New KryptonPageCollection(Me)
            Bar = New NavigatorBar(Me)
            StateCommon = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property Pages As KryptonPageCollection
        Public ReadOnly Property Button As New NavigatorButton()
        Public ReadOnly Property Group As New NavigatorGroup()
        Public ReadOnly Property Header As New NavigatorHeader()
        Public ReadOnly Property Bar As NavigatorBar
        Public ReadOnly Property ToolTips As New NavigatorToolTips()
        Public Property PageBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property AllowTabFocus As Boolean = True
        Public ReadOnly Property StateCommon As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property AllowPageReorder As Boolean = True

        Public Property SelectedPage As KryptonPage
            Get
                Return TryCast(SelectedTab, KryptonPage)
            End Get
            Set(value As KryptonPage)
                If value IsNot Nothing AndAlso TabPages.Contains(value) Then SelectedTab = value
                ' Mono raises no SelectedIndexChanged for a navigator that is not shown yet
                If Not _syncing Then RaiseIfChanged()
            End Set
        End Property

        ' As Krypton's: the index in Pages, hidden pages counted (the tabs hold only the visible pages).
        Public Shadows Property SelectedIndex As Integer
            Get
                Return Pages.IndexOf(SelectedPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < Pages.Count Then SelectedPage = Pages(value)
            End Set
        End Property

        Public Property NavigatorMode As NavigatorMode
            Get
                Return _navigatorMode
            End Get
            Set(value As NavigatorMode)
                _navigatorMode = value
                If ShowsTabs(value) Then
                    ' tabs come back at a plain height (Mono draws none for an explicit empty size)
                    If Not _tabsHidden Then Return
                    _tabsHidden = False
                    Appearance = TabAppearance.Normal
                    SizeMode = TabSizeMode.Normal
                    ItemSize = New Size(0, Font.Height + 5)
                Else
                    _tabsHidden = True
                    Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property

        Private Shared Function ShowsTabs(mode As NavigatorMode) As Boolean
            Select Case mode
                Case NavigatorMode.HeaderGroup, NavigatorMode.HeaderOnly, NavigatorMode.Panel, NavigatorMode.Group
                    Return False
                Case Else
                    Return True
            End Select
        End Function

        ' Makes the tabs the visible pages, in the order of Pages, keeping the selected page where it can.
        Friend Sub SyncPages()
            Dim selected As KryptonPage = SelectedPage
            _syncing = True
            Try
                For i As Integer = TabPages.Count - 1 To 0 Step -1
                    Dim p As KryptonPage = TryCast(TabPages(i), KryptonPage)
                    If p Is Nothing OrElse Not Pages.Contains(p) OrElse Not p.Visible Then TabPages.RemoveAt(i)
                Next
                Dim index As Integer = 0
                For Each p As KryptonPage In Pages
                    If Not p.Visible Then Continue For
                    If index >= TabPages.Count OrElse TabPages(index) IsNot p Then
                        If TabPages.Contains(p) Then TabPages.Remove(p)
                        TabPages.Insert(index, p)
                    End If
                    index += 1
                Next
                For Each p As KryptonPage In Pages
                    If p.ImageKey = "" Then ShowPageImage(p)
                Next
                If selected IsNot Nothing AndAlso TabPages.Contains(selected) Then SelectedTab = selected
            Finally
                _syncing = False
            End Try
            RaiseIfChanged()
        End Sub

        ' Mono's TabControl raises the old page's Leave here and again when the focus leaves the page; a Krypton
        ' page raises it once, when the focus leaves it.
        Protected Overrides Sub OnDeselected(e As TabControlEventArgs)
            Dim page As KryptonPage = TryCast(e.TabPage, KryptonPage)
            If page IsNot Nothing Then page.SkipLeave = True
            Try
                MyBase.OnDeselected(e)
            Finally
                If page IsNot Nothing Then page.SkipLeave = False
            End Try
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _syncing Then RaiseIfChanged()
        End Sub

        ' no event while the designer fills the navigator
        Private Sub RaiseIfChanged()
            Dim page As KryptonPage = SelectedPage
            If page Is _lastPage Then Return
            _lastPage = page
            If _initializing Then Return
            RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub

        ' the page's small image, shown on its tab (a page gets its image key once it is a tab)
        Friend Sub ShowPageImage(page As KryptonPage)
            If page.ImageSmall Is Nothing OrElse page.Parent IsNot Me Then Return
            If ImageList Is Nothing Then ImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit}
            Dim key As String = "page" & page.GetHashCode().ToString()
            If ImageList.Images.ContainsKey(key) Then ImageList.Images.RemoveByKey(key)
            ImageList.Images.Add(key, page.ImageSmall)
            page.ImageKey = key
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            _lastPage = SelectedPage
        End Sub
    End Class

    Public Class KryptonPage
        Inherits TabPage
        Implements ISupportInitialize

        Friend Navigator As KryptonNavigator
        Friend SkipLeave As Boolean
        Private _visible As Boolean = True
        Private _imageSmall As Image

        Public Sub New()
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property TextTitle As String = ""
        Public Property TextDescription As String = ""
        Public Property UniqueName As String = Guid.NewGuid().ToString("N")
        Public Property Flags As Integer
        Public Property LastVisibleSet As Boolean = True
        Public Property AutoHiddenSlideSize As Size
        Public Property ToolTipTitle As String = ""
        Public Property ToolTipBody As String = ""
        Public Property ToolTipStyle As LabelStyle = LabelStyle.SuperTip

        Public Property ImageSmall As Image
            Get
                Return _imageSmall
            End Get
            Set(value As Image)
                _imageSmall = value
                If Navigator IsNot Nothing Then Navigator.ShowPageImage(Me)
            End Set
        End Property

        ' Visible keeps the page among the navigator's tabs or out of them.
        Public Shadows Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If _visible = value Then Return
                _visible = value
                If Navigator IsNot Nothing Then Navigator.SyncPages()
            End Set
        End Property

        Protected Overrides Sub OnLeave(e As EventArgs)
            If Not SkipLeave Then MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
