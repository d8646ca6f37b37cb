' Edits one export setting in three parts: an input handle chosen from the database presets, an
' output format, and an output file path. On load the form reads its starting values from garrData
' (0 handle, 1 format name, 2 path). On OK it writes them back to gData as one pipe-joined string
' and sets DialogResult.OK. Choosing another format rewrites the path's extension, and Browse
' opens a save dialog filtered to that format. The popup menu is built once on load and shown from
' both picture boxes.
Imports ComponentFactory.Krypton.Toolkit
Imports VB = Microsoft.VisualBasic

Public Class frmCommandrsExport2File
    Private myPopup As ContextMenuStrip

    Private Sub frmCommandrsExport2File_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With Me
            .cmbInputHandle.Items.Clear()

            'Load databases
            For Each db In gDatabasePresets
                .cmbInputHandle.Items.Add(db.Name)
            Next

            ' garrData needs at least three entries. An empty handle keeps the combo's designer
            ' text.
            If garrData(0) <> "" Then
                .cmbInputHandle.Text = garrData(0)
            End If

            ' A format name outside these eight leaves the radio buttons as designed. Checking an
            ' option raises CheckedChanged, which can rewrite the path's extension. The path is
            ' assigned only afterwards, so the loaded path is kept as given: "C:\out\res.csv" with
            ' "PDF" stays ".csv".
            Select Case garrData(1)
                Case "CSV"
                    .optCSV.Checked = True
                Case "PDF"
                    .optPDF.Checked = True
                Case "HTML"
                    .optHTML.Checked = True
                Case "XML"
                    .optXML.Checked = True
                Case "Excel2003"
                    .optExcel2003.Checked = True
                Case "Excel2007"
                    .optExcel2007.Checked = True
                Case "Word2003"
                    .optWord2003.Checked = True
                Case "Word2007"
                    .optWord2007.Checked = True
            End Select

            txtOutputfile.Text = garrData(2)

            ' The one menu instance is shared by both MouseDown handlers, so it must exist before
            ' either picture box is clicked.
            myPopup = ContextPopupMenu()
        End With

    End Sub

    ''' <summary>
    ''' Cancel leaves gData as it was.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' An empty handle blocks OK and shows the error icon. Otherwise any earlier error is
        ' cleared.
        If cmbInputHandle.Text = "" Then
            ErrorProvider1.SetError(Me.cmbInputHandle, "Missing input - Handler cant be null value")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.cmbInputHandle, "")
        End If

        ' For example, handle "Db1", PDF and "C:\out\r.pdf" give "Db1|PDF|C:\out\r.pdf". If no
        ' option is checked, the format part is left out and only two fields remain.
        gData = cmbInputHandle.Text & "|"
        If optCSV.Checked = True Then
            gData = gData & "CSV|"
        ElseIf optPDF.Checked = True Then
            gData = gData & "PDF|"
        ElseIf optHTML.Checked = True Then
            gData = gData & "HTML|"
        ElseIf optXML.Checked = True Then
            gData = gData & "XML|"
        ElseIf optExcel2003.Checked = True Then
            gData = gData & "Excel2003|"
        ElseIf optExcel2007.Checked = True Then
            gData = gData & "Excel2007|"
        ElseIf optWord2003.Checked = True Then
            gData = gData & "Word2003|"
        ElseIf optWord2007.Checked = True Then
            gData = gData & "Word2007|"
        End If

        gData = gData & txtOutputfile.Text

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdBrowseOutputfile_Click(sender As Object, e As EventArgs) Handles cmdBrowseOutputfile.Click
        With SaveFileDialog1
            ' The current path seeds the dialog's folder and file name. Empty text, or text
            ' containing a double quote, only resets the file name.
            If Not txtOutputfile.Text = "" And Not txtOutputfile.Text.Contains(Chr(34)) Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtOutputfile.Text)
                .FileName = IO.Path.GetFileName(Me.txtOutputfile.Text)
            Else
                .FileName = ""
            End If

            If optCSV.Checked = True Then
                .Filter = "CSV(*.csv)|*.csv"
            ElseIf optPDF.Checked = True Then
                .Filter = "Adobe Acrobat(*.pdf)|*.pdf"
            ElseIf optHTML.Checked = True Then
                .Filter = "Html(*.html)|*.html"
            ElseIf optXML.Checked = True Then
                .Filter = "XML(*.xml)|*.xml"
            ElseIf optExcel2003.Checked = True Then
                .Filter = "Excel Workbook(*.xls)|*.xls"
            ElseIf optExcel2007.Checked = True Then
                .Filter = "Excel 2007 Workbook(*.xlsx)|*.xlsx"
            ElseIf optWord2003.Checked = True Then
                .Filter = "Word Document(*.doc)|*.doc"
            ElseIf optWord2007.Checked = True Then
                ' Unlike the docx that the option handler writes, this filter also accepts .doc
                ' and .rtf files.
                .Filter = "All Word Document(*.doc|*.docx|*.rtf)|*.doc;*.docx;*.rtf"
            End If

            ' Cancelling the dialog leaves the path text unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtOutputfile.Text = .FileName
            End If
        End With


    End Sub

    ''' <summary>
    ''' The combo gets focus with no selected text before the shared popup opens. The popup is
    ''' placed at the click point, relative to the picture box that was clicked.
    ''' </summary>
    Private Sub picInputHandle_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picInputHandle.MouseDown
        cmbInputHandle.Focus()
        cmbInputHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOutputfile_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picOutputfile.MouseDown
        txtOutputfile.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Runs from every option's CheckedChanged. That event fires when an option is cleared as well
    ''' as when it is checked, so one switch can call this twice.
    ''' </summary>
    Private Sub CheckUpdateExtension(strExt As String)

        If Not txtOutputfile.Text = "" And Not txtOutputfile.Text.Contains(Chr(34)) Then
            ' Only the extension is replaced. For example, "C:\out\res.csv" with "pdf" gives
            ' "C:\out\res.pdf". Empty text, or text with a double quote, is left as it is.
            Me.txtOutputfile.Text = IO.Path.Combine(IO.Path.GetDirectoryName(txtOutputfile.Text), IO.Path.GetFileNameWithoutExtension(txtOutputfile.Text) & "." & strExt)
        End If

    End Sub

    Private Sub optCSV_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optCSV.CheckedChanged
        CheckUpdateExtension("csv")
    End Sub

    Private Sub optPDF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPDF.CheckedChanged
        CheckUpdateExtension("pdf")
    End Sub

    Private Sub optHTML_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optHTML.CheckedChanged
        CheckUpdateExtension("html")
    End Sub

    Private Sub optXML_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optXML.CheckedChanged
        CheckUpdateExtension("xml")
    End Sub

    Private Sub optExcel2003_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optExcel2003.CheckedChanged
        CheckUpdateExtension("xls")
    End Sub

    Private Sub optExcel2007_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optExcel2007.CheckedChanged
        CheckUpdateExtension("xlsx")
    End Sub

    Private Sub optWord2003_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWord2003.CheckedChanged
        CheckUpdateExtension("doc")
    End Sub

    Private Sub optWord2007_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWord2007.CheckedChanged
        Me.CheckUpdateExtension("docx")
    End Sub

    ''' <summary>
    ''' Focus goes to Cancel once the form is visible, so no input field starts out focused.
    ''' </summary>
    Private Sub frmCommandrsExport2File_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Me.cmdCancel.Focus()
    End Sub

End Class
