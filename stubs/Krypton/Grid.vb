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
            ' A combo box column that the designer points at the whole data set, with the table in its
            ' DisplayMember ("table.column"), is given that table's list, which Mono's column does not look up.
            For Each column As DataGridViewComboBoxColumn In Columns.OfType(Of DataGridViewComboBoxColumn)()
                Dim dot As Integer = column.DisplayMember.LastIndexOf("."c)
                If column.DataSource Is Nothing OrElse dot < 0 Then Continue For
                column.DataSource = ListBindingHelper.GetList(column.DataSource, column.DisplayMember.Substring(0, dot))
                column.DisplayMember = column.DisplayMember.Substring(dot + 1)
            Next
            MyBase.DataMember = lDataMember
            MyBase.DataSource = lDataSource
            If BindingContext IsNot Nothing AndAlso lDataSource IsNot Nothing Then lManager = TryCast(BindingContext(lDataSource, lDataMember), CurrencyManager)
            If lManager IsNot Nothing Then AddHandler lManager.ListChanged, AddressOf ManagerListChanged
            If TypeOf lManager?.List Is Data.DataView Then AddHandler CType(lManager.List, Data.DataView).Table.TableClearing, AddressOf TableClearing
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

        ' Items the code adds while the grid has its window, and a typed item that Mono's list reports
        ' added a second time when it is committed, are shown by reading the list anew once the code is
        ' done (not the item the grid adds for a row the user starts).
        Private Sub ManagerListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType <> ListChangedType.ItemAdded OrElse Not IsHandleCreated OrElse lUserAdding OrElse lResyncPending Then Return
            lResyncPending = True
            BeginInvoke(New MethodInvoker(AddressOf Resync))
        End Sub

        ' An edit still open when the code clears the table is dropped first: committed once its row
        ' is gone, it would write to no item.
        Private Sub TableClearing(ByVal sender As Object, ByVal e As Data.DataTableClearEventArgs)
            If IsCurrentCellInEditMode Then CancelEdit()
        End Sub

        Private lUserAdding As Boolean

        ' Mono's grid adds the item of the new row as soon as a cell of that row becomes current, also
        ' when the grid moves there by itself, and a second row when the item is committed: rows and
        ' list fall out of step (a blank row after each typed one, values written to another item). A
        ' bound grid here adds the item when the user starts to edit the new row, as WinForms does; the
        ' item takes the row before the new row, and the edit goes on there.
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            If lManager Is Nothing Then MyBase.OnUserAddedRow(e)
        End Sub

        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            If lManager Is Nothing OrElse e.RowIndex <> NewRowIndex Then
                MyBase.OnCellBeginEdit(e)
                Return
            End If
            e.Cancel = True
            lUserAdding = True
            Try
                lManager.EndCurrentEdit()
                If Rows.Count - 1 <> lManager.Count Then lManager.Refresh()
                lManager.AddNew()
            Finally
                lUserAdding = False
            End Try
            CurrentCell = Rows(lManager.Position).Cells(e.ColumnIndex)
            BeginEdit(True)
        End Sub

        ' Entering the new row sets the list's position past its end; Mono then takes the last item as
        ' the position and moves the current cell there, where the user's typing would land. The
        ' position is put on the last item first, so the cell stays in the new row.
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If lManager IsNot Nothing AndAlso rowIndex >= 0 AndAlso rowIndex = NewRowIndex AndAlso lManager.Position < lManager.Count - 1 Then lManager.Position = lManager.Count - 1
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function

        ' Leaving the grid commits the row the user typed, as WinForms does when the grid loses the focus.
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            If lManager IsNot Nothing AndAlso EndEdit() Then lManager.EndCurrentEdit()
            MyBase.OnLeave(e)
        End Sub

        ' Reads the list anew.
        Private Sub Resync()
            lResyncPending = False
            If lManager IsNot Nothing Then lManager.Refresh()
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
