<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageAddGroup As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDeleteGroup As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageAddFlow As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDeleteFlow As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageUpdateFlow As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageUpdateJob As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageUpdateStep As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navAddGroup As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navDeleteGroup As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navAddFlow As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navDeleteFlow As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navUpdateFlow As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navUpdateJob As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navUpdateStep As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage7 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAddGroupDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddGroupDescription As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAddGroupName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddGroupName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDeleteFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDeleteFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents cmdInitStepsAddFlow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picAddFlowSteps As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAddFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picAddFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gridTrackingGroupStepsAddFlow As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents colStep As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents colDescription As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAddFlowDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddFlowDescription As System.Windows.Forms.PictureBox
    Friend WithEvents chkDeleteProcessedJobs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbAddFlowSteps As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAddFlowName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDeleteFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDeleteFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDeleteFlowGroup2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDeleteFlowGroup2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateFlowDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateFlowDescription As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateFlowStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateFlowStatus As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateFlowProgress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateFlowProgress As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents cmdUpdateJobInitSteps As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents listUpdateJobSteps As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateJobName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateJobName As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateJobStepMessage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateJobStepMessage As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateJobStepStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateJobStepStatus As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateJobFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateJobFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateJobGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateJobGroup As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateStepQueue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateStepQueue As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateStepDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateStepDescription As System.Windows.Forms.PictureBox
    Friend WithEvents cmdUpdateStepInitSteps As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents listUpdateStepSteps As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cmbUpdateStepFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateStepFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateStepGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateStepGroup As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUpdateStepStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel27 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUpdateStepStatus As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUpdateStepProgress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUpdateStepProgress As System.Windows.Forms.PictureBox
    Friend WithEvents chkEnableAddGroup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableDeleteGroup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableAddFlow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableDeleteFlow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableUpdateFlow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableUpdateJob As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableUpdateStep As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
