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
            MyBase.DataMember = lDataMember
            MyBase.DataSource = lDataSource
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
