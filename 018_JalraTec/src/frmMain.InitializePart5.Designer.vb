Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'tsLogViewSize
        '
        Me.tsLogViewSize.Size = New System.Drawing.Size(75, 25)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripLabel3.Text = "kBytes"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'tsAutoTail
        '
        Me.tsAutoTail.CheckOnClick = True
        Me.tsAutoTail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsAutoTail.Image = CType(resources.GetObject("tsAutoTail.Image"), System.Drawing.Image)
        Me.tsAutoTail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsAutoTail.Name = "tsAutoTail"
        Me.tsAutoTail.Size = New System.Drawing.Size(56, 19)
        Me.tsAutoTail.Text = "AutoTail"
        Me.tsAutoTail.ToolTipText = "Auto Tail Logfile"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "plugins_16_256.ico")
        Me.ilSmall.Images.SetKeyName(1, "workflow_start_32_256.ico")
        Me.ilSmall.Images.SetKeyName(2, "missing_16_256.ico")
        '
        'ilLarge
        '
        Me.ilLarge.ImageStream = CType(resources.GetObject("ilLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilLarge.TransparentColor = System.Drawing.Color.Transparent
        Me.ilLarge.Images.SetKeyName(0, "plugins_32_256.ico")
        Me.ilLarge.Images.SetKeyName(1, "workflow_start_32_256.ico")
        Me.ilLarge.Images.SetKeyName(2, "missing_32_256.ico")
        '
        'fWatchLogfile
        '
        Me.fWatchLogfile.EnableRaisingEvents = True
        Me.fWatchLogfile.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.fWatchLogfile.SynchronizingObject = Me
        '
        'tmrQueueInfo
        '
        Me.tmrQueueInfo.Interval = 5000
        '
        'KryptonManagerMain
        '
        Me.KryptonManagerMain.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
        '
        'tmrLog
        '
        Me.tmrLog.Interval = 1000
        '
        'tmrRefreshStatus
        '
        Me.tmrRefreshStatus.Interval = 5000
        '
        'tmrDiagram
        '
        Me.tmrDiagram.Interval = 50
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 512)
        Me.Controls.Add(Me.kSplitMain)
        Me.Controls.Add(Me.navDaemons)
        Me.Controls.Add(Me.statusMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Title"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.statusMain.ResumeLayout(False)
        Me.statusMain.PerformLayout()
        CType(Me.navDaemons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDaemons.ResumeLayout(False)
        Me.cmInstance.ResumeLayout(False)
        CType(Me.pageOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kSplitMain.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitMain.Panel1.ResumeLayout(False)
        Me.kSplitMain.Panel1.PerformLayout()
        CType(Me.kSplitMain.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitMain.Panel2.ResumeLayout(False)
        CType(Me.kSplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitMain.ResumeLayout(False)
        CType(Me.KryptonNavigator8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator8.ResumeLayout(False)
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage9.ResumeLayout(False)
        CType(Me.lbWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmWorkflows.ResumeLayout(False)
        Me.tsWorkflows.ResumeLayout(False)
        Me.tsWorkflows.PerformLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navWorkflowScript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWorkflowScript.ResumeLayout(False)
        Me.navWorkflowScript.PerformLayout()
        CType(Me.kSplitWorkflow.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitWorkflow.Panel1.ResumeLayout(False)
        CType(Me.kSplitWorkflow.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitWorkflow.Panel2.ResumeLayout(False)
        CType(Me.kSplitWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitWorkflow.ResumeLayout(False)
        CType(Me.kSplitCommandList.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitCommandList.Panel1.ResumeLayout(False)
        CType(Me.kSplitCommandList.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitCommandList.Panel2.ResumeLayout(False)
        CType(Me.kSplitCommandList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kSplitCommandList.ResumeLayout(False)
        CType(Me.navPluginLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPluginLibrary.ResumeLayout(False)
        CType(Me.pagePluginLibrary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagePluginLibrary.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.cmDiagram.ResumeLayout(False)
        CType(Me.ksDiagram.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksDiagram.Panel1.ResumeLayout(False)
        CType(Me.ksDiagram.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksDiagram.Panel2.ResumeLayout(False)
        CType(Me.ksDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksDiagram.ResumeLayout(False)
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        CType(Me.ksWorkflowInfo.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksWorkflowInfo.Panel1.ResumeLayout(False)
        CType(Me.ksWorkflowInfo.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksWorkflowInfo.Panel2.ResumeLayout(False)
        CType(Me.ksWorkflowInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksWorkflowInfo.ResumeLayout(False)
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator4.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        CType(Me.KryptonNavigator5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator5.ResumeLayout(False)
        CType(Me.pageProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageProperties.ResumeLayout(False)
        Me.tsWorkflow.ResumeLayout(False)
        Me.tsWorkflow.PerformLayout()
        CType(Me.navDaemonVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDaemonVariables.ResumeLayout(False)
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator6.ResumeLayout(False)
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage8.ResumeLayout(False)
        CType(Me.gridVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtSharedVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtACR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtVarGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPrefs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefs.ResumeLayout(False)
        CType(Me.navPrefsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsMain.ResumeLayout(False)
        CType(Me.navPrefsGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsGeneral.ResumeLayout(False)
        Me.navPrefsGeneral.PerformLayout()
        CType(Me.KryptonNavigator9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator9.ResumeLayout(False)
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage10.ResumeLayout(False)
        Me.KryptonPage10.PerformLayout()
        CType(Me.cmbAutoBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPrefsLogging, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsLogging.ResumeLayout(False)
        Me.navPrefsLogging.PerformLayout()
        CType(Me.navLog2Database, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navLog2Database.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picQueryLogTablename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLog2DatabaseTablename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLog.ResumeLayout(False)
        Me.panelLog.PerformLayout()
        CType(Me.picLogDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPrefsAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsAdvanced.ResumeLayout(False)
        Me.navPrefsAdvanced.PerformLayout()
        CType(Me.navSharedVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSharedVariables.ResumeLayout(False)
        CType(Me.KryptonNavigator11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator11.ResumeLayout(False)
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage11.ResumeLayout(False)
        CType(Me.gridSharedVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPrefsLists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsLists.ResumeLayout(False)
        CType(Me.navPrefsListsSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPrefsListsSub.ResumeLayout(False)
        CType(Me.navListGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navListGroups.ResumeLayout(False)
        CType(Me.navVariableGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navVariableGroups.ResumeLayout(False)
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage7.ResumeLayout(False)
        CType(Me.gridVariableGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navListACR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navListACR.ResumeLayout(False)
        CType(Me.navACRlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navACRlist.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.gridACR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navLogViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navLogViewer.ResumeLayout(False)
        Me.navLogViewer.PerformLayout()
        CType(Me.navMainLogviewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMainLogviewer.ResumeLayout(False)
        CType(Me.pageLogViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageLogViewer.ResumeLayout(False)
        Me.tsLogviewer.ResumeLayout(False)
        Me.tsLogviewer.PerformLayout()
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
