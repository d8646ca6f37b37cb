Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandJobTicket))
        Me.cmdInteractiveRemove.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveRemove.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveRemove.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveRemove.TabIndex = 142
        Me.cmdInteractiveRemove.Text = "Remove"
        Me.cmdInteractiveRemove.Values.ExtraText = ""
        Me.cmdInteractiveRemove.Values.Image = CType(resources.GetObject("cmdInteractiveRemove.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveRemove.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdInteractiveRemove.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdInteractiveRemove.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdInteractiveRemove.Values.Text = "Remove"
        '
        'cmdInteractiveAdd
        '
        Me.cmdInteractiveAdd.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveAdd.Location = New System.Drawing.Point(183, 130)
        Me.cmdInteractiveAdd.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveAdd.Name = "cmdInteractiveAdd"
        Me.cmdInteractiveAdd.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdInteractiveAdd.Size = New System.Drawing.Size(90, 25)
        Me.cmdInteractiveAdd.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveAdd.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveAdd.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveAdd.TabIndex = 141
        Me.cmdInteractiveAdd.Text = "Add"
        Me.cmdInteractiveAdd.Values.ExtraText = ""
        Me.cmdInteractiveAdd.Values.Image = CType(resources.GetObject("cmdInteractiveAdd.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdInteractiveAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdInteractiveAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdInteractiveAdd.Values.Text = "Add"
        '
        'cmdInteractiveSave
        '
        Me.cmdInteractiveSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveSave.Location = New System.Drawing.Point(17, 130)
        Me.cmdInteractiveSave.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveSave.Name = "cmdInteractiveSave"
        Me.cmdInteractiveSave.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdInteractiveSave.Size = New System.Drawing.Size(90, 25)
        Me.cmdInteractiveSave.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveSave.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveSave.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveSave.TabIndex = 140
        Me.cmdInteractiveSave.Text = "Save"
        Me.cmdInteractiveSave.Values.ExtraText = ""
        Me.cmdInteractiveSave.Values.Image = CType(resources.GetObject("cmdInteractiveSave.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdInteractiveSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdInteractiveSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdInteractiveSave.Values.Text = "Save"
        '
        'txtInteractiveValue
        '
        Me.txtInteractiveValue.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtInteractiveValue.Location = New System.Drawing.Point(17, 92)
        Me.txtInteractiveValue.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtInteractiveValue.Name = "txtInteractiveValue"
        Me.txtInteractiveValue.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtInteractiveValue.Size = New System.Drawing.Size(352, 20)
        Me.txtInteractiveValue.TabIndex = 139
        '
        'KryptonLabel37
        '
        Me.KryptonLabel37.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel37.Location = New System.Drawing.Point(13, 70)
        Me.KryptonLabel37.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel37.Name = "KryptonLabel37"
        Me.KryptonLabel37.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel37.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel37.TabIndex = 136
        Me.KryptonLabel37.Text = "New Value :"
        Me.KryptonLabel37.Values.ExtraText = ""
        Me.KryptonLabel37.Values.Image = Nothing
        Me.KryptonLabel37.Values.Text = "New Value :"
        '
        'cmbInteractiveVariable
        '
        Me.cmbInteractiveVariable.DropBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.cmbInteractiveVariable.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbInteractiveVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteractiveVariable.DropDownWidth = 299
        Me.cmbInteractiveVariable.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbInteractiveVariable.ItemStyle = CType(12, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbInteractiveVariable.Location = New System.Drawing.Point(17, 32)
        Me.cmbInteractiveVariable.Margin = New System.Windows.Forms.Padding(15, 3, 15, 3)
        Me.cmbInteractiveVariable.Name = "cmbInteractiveVariable"
        Me.cmbInteractiveVariable.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbInteractiveVariable.Size = New System.Drawing.Size(352, 21)
        Me.cmbInteractiveVariable.TabIndex = 135
        '
        'KryptonLabel38
        '
        Me.KryptonLabel38.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel38.Location = New System.Drawing.Point(14, 10)
        Me.KryptonLabel38.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel38.Name = "KryptonLabel38"
        Me.KryptonLabel38.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel38.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel38.TabIndex = 134
        Me.KryptonLabel38.Text = "Jobticket Variable Name :"
        Me.KryptonLabel38.Values.ExtraText = ""
        Me.KryptonLabel38.Values.Image = Nothing
        Me.KryptonLabel38.Values.Text = "Jobticket Variable Name :"
        '
        'cmdBrowseJobticket
        '
        Me.cmdBrowseJobticket.AutoSize = True
        Me.cmdBrowseJobticket.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseJobticket.Location = New System.Drawing.Point(345, 29)
        Me.cmdBrowseJobticket.Name = "cmdBrowseJobticket"
        Me.cmdBrowseJobticket.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdBrowseJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseJobticket.TabIndex = 105
        Me.cmdBrowseJobticket.Values.ExtraText = ""
        Me.cmdBrowseJobticket.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseJobticket.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseJobticket.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseJobticket.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseJobticket.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(22, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel1.TabIndex = 104
        Me.KryptonLabel1.Text = "Jobticket :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Jobticket :"
        '
        'txtJobticket
        '
        Me.txtJobticket.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtJobticket.Location = New System.Drawing.Point(27, 33)
        Me.txtJobticket.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtJobticket.Name = "txtJobticket"
        Me.txtJobticket.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtJobticket.Size = New System.Drawing.Size(312, 20)
        Me.txtJobticket.TabIndex = 103
        '
        'picJobticket
        '
        Me.picJobticket.BackColor = System.Drawing.Color.Transparent
        Me.picJobticket.Image = My.Resources.Resources.pin_blue
        Me.picJobticket.Location = New System.Drawing.Point(5, 35)
        Me.picJobticket.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picJobticket.Name = "picJobticket"
        Me.picJobticket.Size = New System.Drawing.Size(16, 16)
        Me.picJobticket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJobticket.TabIndex = 102
        Me.picJobticket.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_JobTicket
        Me.PictureBox1.Location = New System.Drawing.Point(49, 292)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(290, 299)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 100
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(49, 299)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 99
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_JobTicket
        Me.picIcon.Location = New System.Drawing.Point(11, 292)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 98
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandJobTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 336)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandJobTicket"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JobTicket Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRead.ResumeLayout(False)
        CType(Me.navRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRead.ResumeLayout(False)
        CType(Me.pageReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar1.ResumeLayout(False)
        Me.pageReadVar1.PerformLayout()
        CType(Me.picReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadTicketVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar2.ResumeLayout(False)
        Me.pageReadVar2.PerformLayout()
        CType(Me.picReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar3.ResumeLayout(False)
        Me.pageReadVar3.PerformLayout()
        CType(Me.picReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar4.ResumeLayout(False)
        Me.pageReadVar4.PerformLayout()
        CType(Me.picReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar5.ResumeLayout(False)
        Me.pageReadVar5.PerformLayout()
        CType(Me.picReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite.ResumeLayout(False)
        CType(Me.navWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWrite.ResumeLayout(False)
        CType(Me.pageWrite1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite1.ResumeLayout(False)
        Me.pageWrite1.PerformLayout()
        CType(Me.picWriteValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite2.ResumeLayout(False)
        Me.pageWrite2.PerformLayout()
        CType(Me.picWriteValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite3.ResumeLayout(False)
        Me.pageWrite3.PerformLayout()
        CType(Me.picWriteValue3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite4.ResumeLayout(False)
        Me.pageWrite4.PerformLayout()
        CType(Me.picWriteValue4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite5.ResumeLayout(False)
        Me.pageWrite5.PerformLayout()
        CType(Me.picWriteValue5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd.ResumeLayout(False)
        CType(Me.navAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAdd.ResumeLayout(False)
        CType(Me.pageAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd1.ResumeLayout(False)
        Me.pageAdd1.PerformLayout()
        CType(Me.picAddValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd2.ResumeLayout(False)
        Me.pageAdd2.PerformLayout()
        CType(Me.picAddValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd3.ResumeLayout(False)
        Me.pageAdd3.PerformLayout()
        CType(Me.picAddValue3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd4.ResumeLayout(False)
        Me.pageAdd4.PerformLayout()
        CType(Me.picAddValue4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd5.ResumeLayout(False)
        Me.pageAdd5.PerformLayout()
        CType(Me.picAddValue5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove.ResumeLayout(False)
        CType(Me.navRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRemove.ResumeLayout(False)
        CType(Me.pageRemove1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove1.ResumeLayout(False)
        Me.pageRemove1.PerformLayout()
        CType(Me.cmbRemoveVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove2.ResumeLayout(False)
        Me.pageRemove2.PerformLayout()
        CType(Me.cmbRemoveVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove3.ResumeLayout(False)
        Me.pageRemove3.PerformLayout()
        CType(Me.cmbRemoveVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove4.ResumeLayout(False)
        Me.pageRemove4.PerformLayout()
        CType(Me.cmbRemoveVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove5.ResumeLayout(False)
        Me.pageRemove5.PerformLayout()
        CType(Me.cmbRemoveVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageInteractive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageInteractive.ResumeLayout(False)
        Me.pageInteractive.PerformLayout()
        CType(Me.cmbInteractiveVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJobticket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
