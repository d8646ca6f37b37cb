''' <summary>
''' Shows a local RDLC report chosen by lReportOption, which must be set before the form loads. On
''' Load, InitReport first fills tableWorkflows from gWorkflows. Load then points the viewer at
''' repWorkflows.rdlc in the application's Reports folder and binds the table as the "dsWorkflows"
''' data source. Only "workflows" is handled, and any other option just refreshes the viewer.
''' </summary>
Public Class frmReportViewer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub frmReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' load the report 
        InitReport()
        Select Case lReportOption
            Case "workflows"
                ' Reset clears any earlier report definition and data sources, so the Add below
                ' leaves a single dsWorkflows source.
                ReportViewer1.Reset()
                ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
                ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\Reports\repWorkflows.rdlc"
                ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("dsWorkflows", tableWorkflows))
                ReportViewer1.RefreshReport()
        End Select

        ReportViewer1.RefreshReport()
    End Sub

    Private Sub InitReport()

        Select Case lReportOption
            Case "workflows"

                ' initialise the report data to be shown
                Dim lWorkflow As clsWorkflow
                Dim oRowNew As DataRow
                ' The shared table is cleared so that loading the form again does not duplicate
                ' rows.
                tableWorkflows.Clear()

                ' loop through all workflows
                For Each lWorkflow In gWorkflows


                    ' Separator entries are list dividers, not workflows, so they produce no row.
                    If lWorkflow.Enabled <> enumEnabled.eSeparator Then
                        oRowNew = tableWorkflows.NewRow()

                        ' Instance...used to filter data for specific ZaldeVo instance
                        oRowNew("colInstance") = dInstance
                        ' Each row also records the local machine name.
                        oRowNew("colComputername") = Environment.MachineName
                        ' Name
                        oRowNew("colName") = lWorkflow.Name

                        ' Status
                        Select Case lWorkflow.Enabled
                            Case Is = enumEnabled.eDisabled
                                oRowNew("colStatus") = "Disabled"
                            Case Is = enumEnabled.eEnabled
                                oRowNew("colStatus") = "Enabled"
                            Case Is = enumEnabled.eStandby
                                oRowNew("colStatus") = "Standby"
                        End Select
                        ' For example, an enabled shared workflow is shown as "Enabled (shared)".
                        If lWorkflow.isShared Then oRowNew("colStatus") &= " (shared)"

                        ' Interval
                        oRowNew("colInterval") = lWorkflow.Interval


                        ' Trigger & Trigger info
                        Select Case lWorkflow.Trigger

                            Case Is = enumTrigger.eExternal
                                oRowNew("colTrigger") = "External"
                                ' The first "]|["-separated entry of an external trigger's
                                ' settings is the plug-in name; for example, "Mail]|[x" shows
                                ' "Mail".
                                Dim lSettings = Split(lWorkflow.TriggerProperties, "]|[", -1, CompareMethod.Text)
                                oRowNew("colTriggerInfo") = lSettings(0)

                            Case Is = enumTrigger.eHotfolder
                                oRowNew("colTrigger") = "Hotfolder"
                                oRowNew("colTriggerInfo") = lWorkflow.ScanDirectory

                            ' Scheduled workflows get no trigger info here; their schedule appears
                            ' in the run days and run time columns.
                            Case Is = enumTrigger.eScheduled
                                oRowNew("colTrigger") = "Scheduled"

                        End Select
                        oRowNew("colRunDays") = lWorkflow.RunDays
                        oRowNew("colRunTime") = lWorkflow.RunTime
                        oRowNew("colFixed") = lWorkflow.Fixed

                        tableWorkflows.Rows.Add(oRowNew)
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Read by both Load and InitReport to pick the report; the empty default selects none.
    ''' </summary>
    Friend lReportOption As String = ""
End Class
