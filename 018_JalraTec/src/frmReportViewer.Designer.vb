Partial Class frmReportViewer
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        dsReports = New System.Data.DataSet()
        tableWorkflows = New System.Data.DataTable()
        DataColumn15 = New System.Data.DataColumn()
        DataColumn1 = New System.Data.DataColumn()
        DataColumn2 = New System.Data.DataColumn()
        DataColumn3 = New System.Data.DataColumn()
        DataColumn4 = New System.Data.DataColumn()
        DataColumn5 = New System.Data.DataColumn()
        DataColumn6 = New System.Data.DataColumn()
        DataColumn7 = New System.Data.DataColumn()
        DataColumn8 = New System.Data.DataColumn()
        DataColumn9 = New System.Data.DataColumn()
        CType(KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        KryptonPanel.SuspendLayout()
        CType(dsReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(tableWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' KryptonPanel
        ' 
        KryptonPanel.Controls.Add(ReportViewer1)
        KryptonPanel.Dock = DockStyle.Fill
        KryptonPanel.Location = New Point(0, 0)
        KryptonPanel.Name = "KryptonPanel"
        KryptonPanel.Size = New Size(654, 406)
        KryptonPanel.TabIndex = 0
        ' 
        ' ReportViewer1
        ' 
        ReportViewer1.Dock = DockStyle.Fill
        ReportViewer1.Location = New Point(0, 0)
        ReportViewer1.Name = "ReportViewer1"
        ReportViewer1.ShowBackButton = False
        ReportViewer1.ShowCredentialPrompts = False
        ReportViewer1.ShowDocumentMapButton = False
        ReportViewer1.ShowFindControls = False
        ReportViewer1.ShowParameterPrompts = False
        ReportViewer1.ShowPromptAreaButton = False
        ReportViewer1.ShowStopButton = False
        ReportViewer1.Size = New Size(654, 406)
        ReportViewer1.TabIndex = 0
        ' 
        ' dsReports
        ' 
        dsReports.DataSetName = "dsReports"
        dsReports.Tables.AddRange(New DataTable() {tableWorkflows})
        ' 
        ' tableWorkflows
        ' 
        tableWorkflows.Columns.AddRange(New DataColumn() {DataColumn15, DataColumn1, DataColumn2, DataColumn3, DataColumn4, DataColumn5, DataColumn6, DataColumn7, DataColumn8,
            DataColumn9})
        tableWorkflows.TableName = "tableWorkflows"
        ' 
        ' DataColumn15
        ' 
        DataColumn15.ColumnName = "colName"
        ' 
        ' DataColumn1
        ' 
        DataColumn1.ColumnName = "colStatus"
        ' 
        ' DataColumn2
        ' 
        DataColumn2.ColumnName = "colTrigger"
        ' 
        ' DataColumn3
        ' 
        DataColumn3.ColumnName = "colInterval"
        ' 
        ' DataColumn4
        ' 
        DataColumn4.ColumnName = "colTriggerInfo"
        ' 
        ' DataColumn5
        ' 
        DataColumn5.ColumnName = "colRunDays"
        ' 
        ' DataColumn6
        ' 
        DataColumn6.ColumnName = "colRunTime"
        ' 
        ' DataColumn7
        ' 
        DataColumn7.ColumnName = "colFixed"
        ' 
        ' DataColumn8
        ' 
        DataColumn8.ColumnName = "colInstance"
        ' 
        ' DataColumn9
        ' 
        DataColumn9.ColumnName = "colComputername"
        ' 
        ' frmReportViewer
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(654, 406)
        Controls.Add(KryptonPanel)
        FormBorderStyle = FormBorderStyle.SizableToolWindow
        Name = "frmReportViewer"
        Text = "Report Viewer"
        WindowState = FormWindowState.Maximized
        CType(KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        KryptonPanel.ResumeLayout(False)
        CType(dsReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(tableWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dsReports As System.Data.DataSet
    Friend WithEvents tableWorkflows As System.Data.DataTable
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
End Class
