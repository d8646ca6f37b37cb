Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkUseControlAddress As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSecureMode As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents pageRename As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameDestination As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameSource As System.Windows.Forms.PictureBox
    Friend WithEvents picIconRename As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents pageCommand As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents picIconCommand As System.Windows.Forms.PictureBox
    Friend WithEvents gridCommands As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents colCommand As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colModifier As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVariable As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents chkRename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTempfilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTempfilename As System.Windows.Forms.PictureBox
    Friend WithEvents chkGenerateTemp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelUpload As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkSkipExisting As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUploadMask As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUploadMask As System.Windows.Forms.PictureBox
    Friend WithEvents chkUploadMulti As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeSubdirUpload As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveDir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
