' Stand-in for the grid of the Krypton Toolkit (ComponentFactory.Krypton.Toolkit): the WinForms DataGridView and its
' text box column.

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonDataGridView
        Inherits DataGridView

        Public Sub New()
            StateCommon = New PaletteState(Me)
            StateNormal = New PaletteState(Me)
            StateDisabled = New PaletteState(Nothing)
        End Sub

        Public ReadOnly Property StateCommon As PaletteState
        Public ReadOnly Property StateNormal As PaletteState
        Public ReadOnly Property StateDisabled As PaletteState
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
    End Class

    Public Class KryptonDataGridViewTextBoxColumn
        Inherits DataGridViewTextBoxColumn
    End Class

End Namespace
