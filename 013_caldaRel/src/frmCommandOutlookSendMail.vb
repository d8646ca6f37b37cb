Option Explicit On

''' <summary>
''' Setup dialog of Outlook Send Mail, which no file held: one field per setup slot that
''' modOutlookSendMail.RunOutlookSendMail reads (slot n arrives there as Data(n + 1)).
''' </summary>
Public Class frmCommandOutlookSendMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ' Slot, label and whether the field takes several lines.
    Private Shared ReadOnly lFields As Object()() = {
        New Object() {0, "To (separated by "";""):", False},
        New Object() {5, "Cc:", False},
        New Object() {6, "Bcc:", False},
        New Object() {1, "Subject:", False},
        New Object() {2, "Body:", True},
        New Object() {3, "Attachments (separated by "";""):", False},
        New Object() {14, "Outlook profile (empty: default):", False}}

    Private ReadOnly lText As New Dictionary(Of Integer, TextBox)
    Private ReadOnly cmbPriority As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
    Private ReadOnly chkReadReceipt As New CheckBox With {.Text = "Request a read receipt", .AutoSize = True}
    Friend WithEvents cmdOk As New Button With {.Text = "OK", .Name = "cmdOk"}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .Name = "cmdCancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Outlook Send Mail"
        Size = New Size(520, 460)
        StartPosition = FormStartPosition.CenterParent
        Dim grid As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .Padding = New Padding(8)}
        grid.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        grid.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        For Each f As Object() In lFields
            Dim box As New TextBox With {.Dock = DockStyle.Fill, .Multiline = CBool(f(2)), .Name = "txtSlot" & f(0)}
            If box.Multiline Then
                box.Height = 120
                box.ScrollBars = ScrollBars.Vertical
            End If
            lText(CInt(f(0))) = box
            grid.Controls.Add(New Label With {.Text = CStr(f(1)), .AutoSize = True, .Anchor = AnchorStyles.Left})
            grid.Controls.Add(box)
        Next
        cmbPriority.Items.AddRange({SR.GetString(PriorityLow), SR.GetString(PriorityNormal), SR.GetString(PriorityHigh)})
        grid.Controls.Add(New Label With {.Text = "Importance:", .AutoSize = True, .Anchor = AnchorStyles.Left})
        grid.Controls.Add(cmbPriority)
        grid.Controls.Add(New Label)
        grid.Controls.Add(chkReadReceipt)
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
        buttons.Controls.Add(cmdCancel)
        buttons.Controls.Add(cmdOk)
        Controls.Add(grid)
        Controls.Add(buttons)
        AcceptButton = cmdOk
        CancelButton = cmdCancel
    End Sub

    Private Sub frmCommandOutlookSendMail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For Each pair As KeyValuePair(Of Integer, TextBox) In lText
            pair.Value.Text = Replace(gData(pair.Key), SR.GetString(BodyLineBreakSearch), vbCrLf)
        Next
        cmbPriority.SelectedItem = If(gData(7) IsNot Nothing AndAlso cmbPriority.Items.Contains(gData(7)), gData(7), SR.GetString(PriorityNormal))
        chkReadReceipt.Checked = (gData(8) = "True")
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If lText(0).Text.Trim = "" Then
            MessageBox.Show("Enter at least one recipient.", Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        For Each pair As KeyValuePair(Of Integer, TextBox) In lText
            ' Line breaks are stored as the marker the command turns back into line breaks.
            gData(pair.Key) = Replace(pair.Value.Text, vbCrLf, SR.GetString(BodyLineBreakSearch))
        Next
        gData(7) = CStr(cmbPriority.SelectedItem)
        gData(8) = chkReadReceipt.Checked.ToString
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
