<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandXMLimport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandXMLimport))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtColumnNamePrefix = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picColumnNamePrefix = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTablenamePrefix = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTablenamePrefix = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picDatatype = New System.Windows.Forms.PictureBox()
        Me.cmbDatatype = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtRelationsInfo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRelationsInfo = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseRelationsInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkSaveRelations = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXMLfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXMLfile = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseXML = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picOutputHandle = New System.Windows.Forms.PictureBox()
        Me.cmbOutputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picColumnNamePrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTablenamePrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDatatype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDatatype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRelationsInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(461, 278)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtColumnNamePrefix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picColumnNamePrefix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTablenamePrefix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTablenamePrefix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDatatype)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbDatatype)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRelationsInfo)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRelationsInfo)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseRelationsInfo)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSaveRelations)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtXMLfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picXMLfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseXML)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbOutputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(461, 278)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(274, 114)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(127, 20)
        Me.KryptonLabel5.TabIndex = 194
        Me.KryptonLabel5.Values.Text = "Column name prefix :"
        '
        'txtColumnNamePrefix
        '
        Me.txtColumnNamePrefix.Location = New System.Drawing.Point(278, 136)
        Me.txtColumnNamePrefix.Name = "txtColumnNamePrefix"
        Me.txtColumnNamePrefix.Size = New System.Drawing.Size(169, 20)
        Me.txtColumnNamePrefix.TabIndex = 6
        Me.txtColumnNamePrefix.Text = "i_"
        '
        'picColumnNamePrefix
        '
        Me.picColumnNamePrefix.BackColor = System.Drawing.Color.Transparent
        Me.picColumnNamePrefix.Image = CType(resources.GetObject("picColumnNamePrefix.Image"), System.Drawing.Image)
        Me.picColumnNamePrefix.Location = New System.Drawing.Point(256, 138)
        Me.picColumnNamePrefix.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picColumnNamePrefix.Name = "picColumnNamePrefix"
        Me.picColumnNamePrefix.Size = New System.Drawing.Size(16, 16)
        Me.picColumnNamePrefix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picColumnNamePrefix.TabIndex = 193
        Me.picColumnNamePrefix.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(27, 114)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(114, 20)
        Me.KryptonLabel4.TabIndex = 191
        Me.KryptonLabel4.Values.Text = "Table name prefix :"
        '
        'txtTablenamePrefix
        '
        Me.txtTablenamePrefix.Location = New System.Drawing.Point(31, 136)
        Me.txtTablenamePrefix.Name = "txtTablenamePrefix"
        Me.txtTablenamePrefix.Size = New System.Drawing.Size(214, 20)
        Me.txtTablenamePrefix.TabIndex = 5
        Me.txtTablenamePrefix.Text = "XmlImport_"
        '
        'picTablenamePrefix
        '
        Me.picTablenamePrefix.BackColor = System.Drawing.Color.Transparent
        Me.picTablenamePrefix.Image = CType(resources.GetObject("picTablenamePrefix.Image"), System.Drawing.Image)
        Me.picTablenamePrefix.Location = New System.Drawing.Point(9, 138)
        Me.picTablenamePrefix.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTablenamePrefix.Name = "picTablenamePrefix"
        Me.picTablenamePrefix.Size = New System.Drawing.Size(16, 16)
        Me.picTablenamePrefix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTablenamePrefix.TabIndex = 190
        Me.picTablenamePrefix.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(273, 58)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(156, 20)
        Me.KryptonLabel3.TabIndex = 188
        Me.KryptonLabel3.Values.Text = "Datatype for string values :"
        '
        'picDatatype
        '
        Me.picDatatype.BackColor = System.Drawing.Color.Transparent
        Me.picDatatype.Image = CType(resources.GetObject("picDatatype.Image"), System.Drawing.Image)
        Me.picDatatype.Location = New System.Drawing.Point(256, 83)
        Me.picDatatype.Name = "picDatatype"
        Me.picDatatype.Size = New System.Drawing.Size(16, 16)
        Me.picDatatype.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDatatype.TabIndex = 187
        Me.picDatatype.TabStop = False
        '
        'cmbDatatype
        '
        Me.cmbDatatype.DropDownWidth = 207
        Me.cmbDatatype.Items.AddRange(New Object() {"varchar(255)", "varchar(MAX)", "memo"})
        Me.cmbDatatype.Location = New System.Drawing.Point(278, 80)
        Me.cmbDatatype.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDatatype.Name = "cmbDatatype"
        Me.cmbDatatype.Size = New System.Drawing.Size(169, 21)
        Me.cmbDatatype.TabIndex = 4
        '
        'txtRelationsInfo
        '
        Me.txtRelationsInfo.Enabled = False
        Me.txtRelationsInfo.Location = New System.Drawing.Point(31, 199)
        Me.txtRelationsInfo.Name = "txtRelationsInfo"
        Me.txtRelationsInfo.Size = New System.Drawing.Size(385, 20)
        Me.txtRelationsInfo.TabIndex = 8
        '
        'picRelationsInfo
        '
        Me.picRelationsInfo.BackColor = System.Drawing.Color.Transparent
        Me.picRelationsInfo.Enabled = False
        Me.picRelationsInfo.Image = CType(resources.GetObject("picRelationsInfo.Image"), System.Drawing.Image)
        Me.picRelationsInfo.Location = New System.Drawing.Point(9, 201)
        Me.picRelationsInfo.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRelationsInfo.Name = "picRelationsInfo"
        Me.picRelationsInfo.Size = New System.Drawing.Size(16, 16)
        Me.picRelationsInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRelationsInfo.TabIndex = 185
        Me.picRelationsInfo.TabStop = False
        '
        'cmdBrowseRelationsInfo
        '
        Me.cmdBrowseRelationsInfo.AutoSize = True
        Me.cmdBrowseRelationsInfo.Enabled = False
        Me.cmdBrowseRelationsInfo.Location = New System.Drawing.Point(422, 195)
        Me.cmdBrowseRelationsInfo.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseRelationsInfo.Name = "cmdBrowseRelationsInfo"
        Me.cmdBrowseRelationsInfo.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseRelationsInfo.TabIndex = 9
        Me.cmdBrowseRelationsInfo.Values.Image = CType(resources.GetObject("cmdBrowseRelationsInfo.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseRelationsInfo.Values.Text = ""
        '
        'chkSaveRelations
        '
        Me.chkSaveRelations.Location = New System.Drawing.Point(32, 173)
        Me.chkSaveRelations.Name = "chkSaveRelations"
        Me.chkSaveRelations.Size = New System.Drawing.Size(139, 20)
        Me.chkSaveRelations.TabIndex = 7
        Me.chkSaveRelations.Values.Text = "Save relations to file :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel2.TabIndex = 181
        Me.KryptonLabel2.Values.Text = "Xml file :"
        '
        'txtXMLfile
        '
        Me.txtXMLfile.Location = New System.Drawing.Point(31, 32)
        Me.txtXMLfile.Name = "txtXMLfile"
        Me.txtXMLfile.Size = New System.Drawing.Size(385, 20)
        Me.txtXMLfile.TabIndex = 1
        '
        'picXMLfile
        '
        Me.picXMLfile.BackColor = System.Drawing.Color.Transparent
        Me.picXMLfile.Image = CType(resources.GetObject("picXMLfile.Image"), System.Drawing.Image)
        Me.picXMLfile.Location = New System.Drawing.Point(9, 34)
        Me.picXMLfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLfile.Name = "picXMLfile"
        Me.picXMLfile.Size = New System.Drawing.Size(16, 16)
        Me.picXMLfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLfile.TabIndex = 179
        Me.picXMLfile.TabStop = False
        '
        'cmdBrowseXML
        '
        Me.cmdBrowseXML.AutoSize = True
        Me.cmdBrowseXML.Location = New System.Drawing.Point(422, 28)
        Me.cmdBrowseXML.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseXML.Name = "cmdBrowseXML"
        Me.cmdBrowseXML.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseXML.TabIndex = 2
        Me.cmdBrowseXML.Values.Image = CType(resources.GetObject("cmdBrowseXML.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseXML.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(27, 58)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(121, 20)
        Me.KryptonLabel1.TabIndex = 178
        Me.KryptonLabel1.Values.Text = "Destination Handle :"
        '
        'picOutputHandle
        '
        Me.picOutputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picOutputHandle.Image = CType(resources.GetObject("picOutputHandle.Image"), System.Drawing.Image)
        Me.picOutputHandle.Location = New System.Drawing.Point(9, 83)
        Me.picOutputHandle.Name = "picOutputHandle"
        Me.picOutputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picOutputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputHandle.TabIndex = 177
        Me.picOutputHandle.TabStop = False
        '
        'cmbOutputHandle
        '
        Me.cmbOutputHandle.DropDownWidth = 207
        Me.cmbOutputHandle.Location = New System.Drawing.Point(31, 80)
        Me.cmbOutputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbOutputHandle.Name = "cmbOutputHandle"
        Me.cmbOutputHandle.Size = New System.Drawing.Size(214, 21)
        Me.cmbOutputHandle.TabIndex = 3
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = My.Resources.Resources.is_XMLimport
        Me.picIconSmall.Location = New System.Drawing.Point(48, 232)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 124
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(312, 239)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(135, 25)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 239)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(259, 25)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_XMLimport
        Me.picIcon.Location = New System.Drawing.Point(10, 232)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 123
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandXMLimport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 278)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandXMLimport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XMLimport Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picColumnNamePrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTablenamePrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDatatype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDatatype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRelationsInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picOutputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbOutputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXMLfile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseXML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtRelationsInfo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRelationsInfo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseRelationsInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkSaveRelations As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDatatype As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDatatype As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtColumnNamePrefix As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picColumnNamePrefix As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTablenamePrefix As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTablenamePrefix As System.Windows.Forms.PictureBox
End Class
