<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenameCommand
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.cmdClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.txtLabel = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPanel.SuspendLayout()
		Me.SuspendLayout()
		'
		'KryptonPanel
		'
		Me.KryptonPanel.Controls.Add(Me.cmdClear)
		Me.KryptonPanel.Controls.Add(Me.txtLabel)
		Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
		Me.KryptonPanel.Controls.Add(Me.cmdCancel)
		Me.KryptonPanel.Controls.Add(Me.cmdOk)
		Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
		Me.KryptonPanel.Name = "KryptonPanel"
		Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
		Me.KryptonPanel.Size = New System.Drawing.Size(364, 69)
		Me.KryptonPanel.TabIndex = 0
		'
		'cmdClear
		'
		Me.cmdClear.Location = New System.Drawing.Point(172, 38)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.Size = New System.Drawing.Size(87, 25)
		Me.cmdClear.TabIndex = 3
		Me.cmdClear.Values.Text = "CLEAR"
		'
		'txtLabel
		'
		Me.txtLabel.Location = New System.Drawing.Point(85, 12)
		Me.txtLabel.Name = "txtLabel"
		Me.txtLabel.Size = New System.Drawing.Size(267, 20)
		Me.txtLabel.TabIndex = 1
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(67, 20)
		Me.KryptonLabel1.TabIndex = 68
		Me.KryptonLabel1.Values.Text = "Name: "
		'
		'cmdCancel
		'
		Me.cmdCancel.Location = New System.Drawing.Point(265, 38)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(87, 25)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Values.Text = "CANCEL"
		'
		'cmdOk
		'
		Me.cmdOk.Location = New System.Drawing.Point(12, 38)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(154, 25)
		Me.cmdOk.TabIndex = 2
		Me.cmdOk.Values.Text = "OK"
		'
		'frmRenameCommand
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(364, 69)
		Me.Controls.Add(Me.KryptonPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmRenameCommand"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "REMOVE COMMAND"
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPanel.ResumeLayout(False)
		Me.KryptonPanel.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents txtLabel As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents cmdClear As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
