' Stand-in for Microsoft.Reporting.WinForms (ReportViewer, LocalReport, ReportDataSource, ProcessingMode).
' No report definition (.rdlc) is rendered: RefreshReport shows the data of the report's data sources
' plainly, one read-only grid per source.
Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local
        Remote
    End Enum

    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name As String = ""
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Private ReadOnly lDataSources As New List(Of ReportDataSource)

        Public Property ReportPath As String = ""

        Public ReadOnly Property DataSources() As List(Of ReportDataSource)
            Get
                Return lDataSources
            End Get
        End Property
    End Class

    <System.ComponentModel.DesignerCategory("Code")>
    Public Class ReportViewer
        Inherits UserControl

        Private lLocalReport As New LocalReport

        Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
        Public Property ShowBackButton As Boolean = True
        Public Property ShowCredentialPrompts As Boolean = True
        Public Property ShowDocumentMapButton As Boolean = True
        Public Property ShowFindControls As Boolean = True
        Public Property ShowParameterPrompts As Boolean = True
        Public Property ShowPromptAreaButton As Boolean = True
        Public Property ShowStopButton As Boolean = True

        Public ReadOnly Property LocalReport() As LocalReport
            Get
                Return lLocalReport
            End Get
        End Property

        ''' <summary>Drops the report and its data sources.</summary>
        Public Sub Reset()
            lLocalReport = New LocalReport
            Controls.Clear()
        End Sub

        ''' <summary>Shows each data source's rows in a grid.</summary>
        Public Sub RefreshReport()
            SuspendLayout()
            Controls.Clear()
            For Each lSource As ReportDataSource In lLocalReport.DataSources
                Dim lGrid As New DataGridView With {.Dock = DockStyle.Top, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .DataSource = lSource.Value, .Name = lSource.Name, .Height = Math.Max(Height \ Math.Max(lLocalReport.DataSources.Count, 1), 60), .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
                If lLocalReport.DataSources.Count = 1 Then lGrid.Dock = DockStyle.Fill
                Controls.Add(lGrid)
            Next
            ResumeLayout()
        End Sub
    End Class

End Namespace
