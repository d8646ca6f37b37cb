<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents isModifyUser As System.Windows.Forms.PictureBox
    Friend WithEvents ilModifyUser As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOU As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOU As System.Windows.Forms.PictureBox
    Friend WithEvents chkLocalMachine As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLogonName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picLogonName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDomain As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDomain As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageAccountProperties As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageADproperties As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageGroupMembershipCreate As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optDisableAccount As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optEnableAccount As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblP2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtVerifyPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picVerifyPassword As System.Windows.Forms.PictureBox
    Friend WithEvents chkChangePassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblP1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblDays As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPasswordExpiration As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picExpiration As System.Windows.Forms.PictureBox
    Friend WithEvents optPasswordExpires As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPasswordNeverExpires As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkNoChangePassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMustChangePassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroups As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroups As System.Windows.Forms.PictureBox
    Friend WithEvents gridProperties As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents dsMain As System.Data.DataSet
    Friend WithEvents tableProperties As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdLoadPropertyList As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCleanupList As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ColGroupDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColPropertyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColValueDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pageGroupMembershipModify As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroupRemove As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroupRemove As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroupsAdd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroupsAdd As System.Windows.Forms.PictureBox
    Friend WithEvents chkUnlock As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navGroupMembership As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navAccountProperties As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navADproperties As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnable2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
