' Stand-in for the grid of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): the WinForms DataGridView and its
' text box column.

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonDataGridView
        Inherits DataGridView
        Implements ISupportInitialize

        Public Sub New()
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        ' The designers bind the grid before they fill the data set; Mono's grid binds at once, so
        ' between BeginInit and EndInit the binding is kept and made at EndInit.
        Private lInitializing As Boolean
        Private lDataSource As Object
        Private lDataMember As String = ""

        Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
            lInitializing = True
        End Sub

        Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
            If lInitializing Then
                lInitializing = False
                Dim notify As ISupportInitializeNotification = TryCast(lDataSource, ISupportInitializeNotification)
                If notify IsNot Nothing AndAlso Not notify.IsInitialized Then
                    ' a data set still being filled: bind once it is complete
                    AddHandler notify.Initialized, AddressOf DataSourceInitialized
                ElseIf lDataSource IsNot Nothing Then
                    DataSourceInitialized(Nothing, EventArgs.Empty)
                End If
            End If
        End Sub

        Private Sub DataSourceInitialized(ByVal sender As Object, ByVal e As EventArgs)
            If sender IsNot Nothing Then RemoveHandler CType(sender, ISupportInitializeNotification).Initialized, AddressOf DataSourceInitialized
            ' Mono puts the row of an item added to the list after the new-row placeholder, so the
            ' grid's rows stop matching the list (the last item reads as the new row) and code that
            ' reads the rows loses it. Until the grid has a window there is no placeholder.
            If Not IsHandleCreated AndAlso MyBase.AllowUserToAddRows Then
                lHeldBack = True
                MyBase.AllowUserToAddRows = False
            End If
            MyBase.DataMember = lDataMember
            MyBase.DataSource = lDataSource
            If BindingContext IsNot Nothing AndAlso lDataSource IsNot Nothing Then lManager = TryCast(BindingContext(lDataSource, lDataMember), CurrencyManager)
            If lManager IsNot Nothing Then AddHandler lManager.ListChanged, AddressOf ManagerListChanged
        End Sub

        Private lHeldBack As Boolean
        Private lManager As CurrencyManager
        Private lResyncPending As Boolean

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If lHeldBack Then
                lHeldBack = False
                MyBase.AllowUserToAddRows = True
                Resync()
            End If
        End Sub

        ' Items the code adds while the grid has its window (and the user is not typing in it) are
        ' shown by reading the list anew once the code is done.
        Private Sub ManagerListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType <> ListChangedType.ItemAdded OrElse Not IsHandleCreated OrElse ContainsFocus OrElse lResyncPending Then Return
            lResyncPending = True
            BeginInvoke(New MethodInvoker(AddressOf Resync))
        End Sub

        ' Drops a new row left pending in the list and reads the list anew.
        Private Sub Resync()
            lResyncPending = False
            If lManager Is Nothing Then Return
            lManager.CancelCurrentEdit()
            lManager.Refresh()
        End Sub

        Public Shadows Property DataSource() As Object
            Get
                Return If(lInitializing, lDataSource, MyBase.DataSource)
            End Get
            Set(ByVal value As Object)
                If lInitializing Then lDataSource = value Else MyBase.DataSource = value
            End Set
        End Property

        Public Shadows Property DataMember() As String
            Get
                Return If(lInitializing, lDataMember, MyBase.DataMember)
            End Get
            Set(ByVal value As String)
                If lInitializing Then lDataMember = value Else MyBase.DataMember = value
            End Set
        End Property

        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
    End Class

    Public Class KryptonDataGridViewTextBoxColumn
        Inherits DataGridViewTextBoxColumn
    End Class

End Namespace
