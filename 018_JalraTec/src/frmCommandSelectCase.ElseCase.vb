' Part of the select-case dialog form; this part only clears one stored option entry when the
' else-branch plugin selection changes.
Imports VB = Microsoft.VisualBasic

Imports ActiproSoftware.Text
Imports ActiproSoftware.SyntaxEditor

Partial Public Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "CASE"


    Private Sub cmbPluginsElse_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPluginsElse.SelectedIndexChanged
        ' Entry 8 is emptied on every selection change, including changes made from code, so any
        ' value stored there is discarded.
        SetVarOptions(8) = ""
    End Sub

#End Region

#Region "TEXT PROPERTIES"


#End Region

#Region "DESIGNER EVENT"

#End Region

End Class
