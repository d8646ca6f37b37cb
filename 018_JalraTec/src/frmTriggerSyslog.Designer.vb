<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerSyslog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbSeverityCode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbFacilityCode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbHostname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbTimestamp = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbSource = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbSeverity = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbMessage = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbFacility = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSeverityCode = New System.Windows.Forms.PictureBox
        Me.txtSeverityCode = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFacilityCode = New System.Windows.Forms.PictureBox
        Me.txtFacilityCode = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picMessage = New System.Windows.Forms.PictureBox
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtMessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSeverity = New System.Windows.Forms.PictureBox
        Me.txtSeverity = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFacility = New System.Windows.Forms.PictureBox
        Me.txtFacility = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkReceiveAll = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSource = New System.Windows.Forms.PictureBox
        Me.txtSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdReset = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.Panel.SuspendLayout()
        Me.KryptonGroupBox2.SuspendLayout()
        CType(Me.cmbSeverityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFacilityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHostname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTimestamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSeverity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.picSeverityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFacilityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSeverity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFacility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroupBox2)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox2)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(535, 439)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroupBox2.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox2.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(12, 222)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        '
        'KryptonGroupBox2.Panel
        '
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmdReset)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel17)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbSeverityCode)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbFacilityCode)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbHostname)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbTimestamp)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbSource)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbSeverity)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbMessage)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.cmbFacility)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(511, 177)
        Me.KryptonGroupBox2.TabIndex = 210
        Me.KryptonGroupBox2.Values.Heading = "Optional"
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(243, 64)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel17.TabIndex = 213
        Me.KryptonLabel17.Values.Text = "Severity code:"
        '
        'cmbSeverityCode
        '
        Me.cmbSeverityCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeverityCode.DropDownWidth = 299
        Me.cmbSeverityCode.Location = New System.Drawing.Point(337, 63)
        Me.cmbSeverityCode.Name = "cmbSeverityCode"
        Me.cmbSeverityCode.Size = New System.Drawing.Size(156, 21)
        Me.cmbSeverityCode.TabIndex = 14
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(248, 37)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel16.TabIndex = 211
        Me.KryptonLabel16.Values.Text = "Facility code:"
        '
        'cmbFacilityCode
        '
        Me.cmbFacilityCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacilityCode.DropDownWidth = 299
        Me.cmbFacilityCode.Location = New System.Drawing.Point(337, 36)
        Me.cmbFacilityCode.Name = "cmbFacilityCode"
        Me.cmbFacilityCode.Size = New System.Drawing.Size(156, 21)
        Me.cmbFacilityCode.TabIndex = 12
        '
        'cmbHostname
        '
        Me.cmbHostname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHostname.DropDownWidth = 299
        Me.cmbHostname.Location = New System.Drawing.Point(337, 9)
        Me.cmbHostname.Name = "cmbHostname"
        Me.cmbHostname.Size = New System.Drawing.Size(156, 21)
        Me.cmbHostname.TabIndex = 10
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(2, 118)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(77, 20)
        Me.KryptonLabel11.TabIndex = 209
        Me.KryptonLabel11.Values.Text = "Timestamp:"
        '
        'cmbTimestamp
        '
        Me.cmbTimestamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimestamp.DropDownWidth = 299
        Me.cmbTimestamp.Location = New System.Drawing.Point(82, 117)
        Me.cmbTimestamp.Name = "cmbTimestamp"
        Me.cmbTimestamp.Size = New System.Drawing.Size(156, 21)
        Me.cmbTimestamp.TabIndex = 16
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(12, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel5.TabIndex = 199
        Me.KryptonLabel5.Values.Text = "Hostname:"
        '
        'cmbSource
        '
        Me.cmbSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSource.DropDownWidth = 299
        Me.cmbSource.Location = New System.Drawing.Point(82, 9)
        Me.cmbSource.Name = "cmbSource"
        Me.cmbSource.Size = New System.Drawing.Size(156, 21)
        Me.cmbSource.TabIndex = 9
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(20, 64)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel9.TabIndex = 207
        Me.KryptonLabel9.Values.Text = "Severity:"
        '
        'cmbSeverity
        '
        Me.cmbSeverity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeverity.DropDownWidth = 299
        Me.cmbSeverity.Location = New System.Drawing.Point(82, 63)
        Me.cmbSeverity.Name = "cmbSeverity"
        Me.cmbSeverity.Size = New System.Drawing.Size(156, 21)
        Me.cmbSeverity.TabIndex = 13
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(262, 10)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel6.TabIndex = 201
        Me.KryptonLabel6.Values.Text = "Hostname:"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(25, 37)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel8.TabIndex = 205
        Me.KryptonLabel8.Values.Text = "Facility:"
        '
        'cmbMessage
        '
        Me.cmbMessage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMessage.DropDownWidth = 299
        Me.cmbMessage.Location = New System.Drawing.Point(82, 90)
        Me.cmbMessage.Name = "cmbMessage"
        Me.cmbMessage.Size = New System.Drawing.Size(156, 21)
        Me.cmbMessage.TabIndex = 15
        '
        'cmbFacility
        '
        Me.cmbFacility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFacility.DropDownWidth = 299
        Me.cmbFacility.Location = New System.Drawing.Point(82, 36)
        Me.cmbFacility.Name = "cmbFacility"
        Me.cmbFacility.Size = New System.Drawing.Size(156, 21)
        Me.cmbFacility.TabIndex = 11
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(14, 91)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel7.TabIndex = 203
        Me.KryptonLabel7.Values.Text = "Message:"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picSeverityCode)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtSeverityCode)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picFacilityCode)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtFacilityCode)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picMessage)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtMessage)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picSeverity)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtSeverity)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picFacility)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtFacility)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.chkReceiveAll)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picSource)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtSource)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(511, 214)
        Me.KryptonGroupBox1.TabIndex = 209
        Me.KryptonGroupBox1.Values.Heading = "Conditions"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(294, 128)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel14.TabIndex = 215
        Me.KryptonLabel14.Values.Text = "Severity code:"
        '
        'picSeverityCode
        '
        Me.picSeverityCode.BackColor = System.Drawing.Color.Transparent
        Me.picSeverityCode.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picSeverityCode.Location = New System.Drawing.Point(388, 130)
        Me.picSeverityCode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSeverityCode.Name = "picSeverityCode"
        Me.picSeverityCode.Size = New System.Drawing.Size(16, 16)
        Me.picSeverityCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSeverityCode.TabIndex = 214
        Me.picSeverityCode.TabStop = False
        '
        'txtSeverityCode
        '
        Me.txtSeverityCode.Location = New System.Drawing.Point(410, 128)
        Me.txtSeverityCode.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtSeverityCode.Name = "txtSeverityCode"
        Me.txtSeverityCode.Size = New System.Drawing.Size(83, 20)
        Me.txtSeverityCode.TabIndex = 7
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(299, 102)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel13.TabIndex = 212
        Me.KryptonLabel13.Values.Text = "Facility code:"
        '
        'picFacilityCode
        '
        Me.picFacilityCode.BackColor = System.Drawing.Color.Transparent
        Me.picFacilityCode.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picFacilityCode.Location = New System.Drawing.Point(388, 104)
        Me.picFacilityCode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFacilityCode.Name = "picFacilityCode"
        Me.picFacilityCode.Size = New System.Drawing.Size(16, 16)
        Me.picFacilityCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFacilityCode.TabIndex = 211
        Me.picFacilityCode.TabStop = False
        '
        'txtFacilityCode
        '
        Me.txtFacilityCode.Location = New System.Drawing.Point(410, 102)
        Me.txtFacilityCode.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtFacilityCode.Name = "txtFacilityCode"
        Me.txtFacilityCode.Size = New System.Drawing.Size(83, 20)
        Me.txtFacilityCode.TabIndex = 5
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(29, 37)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel12.TabIndex = 209
        Me.KryptonLabel12.Values.Text = "Hostname:"
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.Transparent
        Me.picMessage.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picMessage.Location = New System.Drawing.Point(104, 158)
        Me.picMessage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.Size = New System.Drawing.Size(16, 16)
        Me.picMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessage.TabIndex = 207
        Me.picMessage.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(36, 156)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel10.TabIndex = 208
        Me.KryptonLabel10.Values.Text = "Message:"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(126, 156)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(367, 20)
        Me.txtMessage.TabIndex = 8
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(42, 128)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel4.TabIndex = 205
        Me.KryptonLabel4.Values.Text = "Severity:"
        '
        'picSeverity
        '
        Me.picSeverity.BackColor = System.Drawing.Color.Transparent
        Me.picSeverity.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picSeverity.Location = New System.Drawing.Point(104, 130)
        Me.picSeverity.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSeverity.Name = "picSeverity"
        Me.picSeverity.Size = New System.Drawing.Size(16, 16)
        Me.picSeverity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSeverity.TabIndex = 204
        Me.picSeverity.TabStop = False
        '
        'txtSeverity
        '
        Me.txtSeverity.Location = New System.Drawing.Point(126, 128)
        Me.txtSeverity.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtSeverity.Name = "txtSeverity"
        Me.txtSeverity.Size = New System.Drawing.Size(166, 20)
        Me.txtSeverity.TabIndex = 6
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(47, 102)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel2.TabIndex = 202
        Me.KryptonLabel2.Values.Text = "Facility:"
        '
        'picFacility
        '
        Me.picFacility.BackColor = System.Drawing.Color.Transparent
        Me.picFacility.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picFacility.Location = New System.Drawing.Point(104, 104)
        Me.picFacility.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFacility.Name = "picFacility"
        Me.picFacility.Size = New System.Drawing.Size(16, 16)
        Me.picFacility.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFacility.TabIndex = 201
        Me.picFacility.TabStop = False
        '
        'txtFacility
        '
        Me.txtFacility.Location = New System.Drawing.Point(126, 102)
        Me.txtFacility.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtFacility.Name = "txtFacility"
        Me.txtFacility.Size = New System.Drawing.Size(166, 20)
        Me.txtFacility.TabIndex = 4
        '
        'chkReceiveAll
        '
        Me.chkReceiveAll.Location = New System.Drawing.Point(414, 37)
        Me.chkReceiveAll.Name = "chkReceiveAll"
        Me.chkReceiveAll.Size = New System.Drawing.Size(82, 20)
        Me.chkReceiveAll.TabIndex = 3
        Me.chkReceiveAll.Values.Text = "Receive all"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(155, 26)
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "Syslog Facility (Priority)"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(12, 70)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(169, 26)
        Me.KryptonLabel3.TabIndex = 185
        Me.KryptonLabel3.Values.Text = "Processed Message Source"
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picSource.Location = New System.Drawing.Point(104, 39)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 197
        Me.picSource.TabStop = False
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(126, 37)
        Me.txtSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(275, 20)
        Me.txtSource.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = Global.JalraTec.My.Resources.Resources.trigger_syslog_481
        Me.PictureBox2.Location = New System.Drawing.Point(65, 389)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 131
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.JalraTec.My.Resources.Resources.trigger_syslog_32xp
        Me.picIcon.Location = New System.Drawing.Point(5, 404)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 130
        Me.picIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.JalraTec.My.Resources.Resources.trigger_syslog_16xp
        Me.PictureBox1.Location = New System.Drawing.Point(43, 404)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 129
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(385, 411)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(147, 25)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(43, 411)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(336, 25)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Values.Text = "Ok"
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(432, 113)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(61, 25)
        Me.cmdReset.TabIndex = 17
        Me.cmdReset.Values.Text = "Reset"
        '
        'frmTriggerSyslog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 439)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerSyslog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manager triggers"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.KryptonGroupBox2.Panel.ResumeLayout(False)
        Me.KryptonGroupBox2.Panel.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        CType(Me.cmbSeverityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFacilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHostname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTimestamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSeverity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFacility, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.picSeverityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFacilityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSeverity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFacility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents txtSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSource As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbHostname As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbSeverity As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbMessage As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbFacility As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkReceiveAll As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picMessage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSeverity As System.Windows.Forms.PictureBox
    Friend WithEvents txtSeverity As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFacility As System.Windows.Forms.PictureBox
    Friend WithEvents txtFacility As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTimestamp As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFacilityCode As System.Windows.Forms.PictureBox
    Friend WithEvents txtFacilityCode As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSeverityCode As System.Windows.Forms.PictureBox
    Friend WithEvents txtSeverityCode As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSeverityCode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFacilityCode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmdReset As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
