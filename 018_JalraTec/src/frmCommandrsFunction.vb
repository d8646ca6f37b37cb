''' <summary>
''' A modal dialog for configuring one command function: Load fills both handle lists from
''' gDatabasePresets and restores the six saved fields from garrData, and cmdOk validates the fields
''' and joins them into gData in that same order. Choosing a function relabels the option rows and
''' enables or disables the input handle and each option row. The picture icons beside each field
''' focus that field and open the shared popup menu.
''' </summary>
Public Class frmCommandrsFunction

    ''' <summary>
    ''' Replaced in Load by the result of ContextPopupMenu, so the icon handlers depend on Load
    ''' having already run.
    ''' </summary>
    Private myPopup As New ContextMenuStrip

    Private Sub frmCommandrsFunction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me

            'clear combobox
            .cmbInputHandle.Items.Clear()
            .cmbOutputHandle.Items.Clear()

            'Fill combobox
            For Each Anydatabase In gDatabasePresets

                .cmbInputHandle.Items.Add(Anydatabase.dbName)           'input handle
                .cmbOutputHandle.Items.Add(Anydatabase.dbName)          'output handle

            Next

            ' garrData must hold at least six entries, indexes 0 to 5, in the same order cmdOk
            ' writes them. An empty entry leaves that combobox's text unchanged, while the option
            ' boxes take their value as it is.
            If garrData(0) <> "" Then .cmbInputHandle.Text = garrData(0)     'input handle
            If garrData(1) <> "" Then .cmbOutputHandle.Text = garrData(1)    'ouput handle
            If garrData(2) <> "" Then .cmbFunction.Text = garrData(2)        'function
            .txtOption1.Text = garrData(3)                                   'option 1
            .txtOption2.Text = garrData(4)                                   'option 2
            .txtOption3.Text = garrData(5)                                   'option 3

        End With

        myPopup = ContextPopupMenu()

    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A handle is only checked while it is enabled, so GetPIDs, which disables the input
        ' handle, accepts an empty one. Each failed check returns before DialogResult is set, so
        ' the dialog stays open with the error icon shown. A passing check clears any earlier
        ' error.
        If cmbInputHandle.Enabled = True Then
            If cmbInputHandle.Text = "" Then
                ErrorProvider1.SetError(cmbInputHandle, "Source handle not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbInputHandle, "")
            End If
        End If

        If cmbOutputHandle.Enabled = True Then
            If cmbOutputHandle.Text = "" Then
                ErrorProvider1.SetError(cmbOutputHandle, "Destination handle not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbOutputHandle, "")
            End If
        End If

        If cmbFunction.Text = "" Then
            ErrorProvider1.SetError(cmbFunction, "Function not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFunction, "")
        End If

        ' The separator is banned because it would shift the fields once the record is split. For
        ' example, option 1 "a]|[b" would produce seven fields instead of six. Disabled option
        ' boxes are still checked.
        For Each optBox As TextBox In New TextBox() {txtOption1, txtOption2, txtOption3}
            If optBox.Text.Contains("]|[") Then
                ErrorProvider1.SetError(optBox, "Option may not contain ""]|[""!")
                Exit Sub
            Else
                ErrorProvider1.SetError(optBox, "")
            End If
        Next

        ' Six fields joined by "]|[", with no trailing separator. For example, DB1, DB2, Cumul, x,
        ' y and an empty third option give "DB1]|[DB2]|[Cumul]|[x]|[y]|[". A disabled input
        ' handle's text is still written.
        gData = cmbInputHandle.Text & "]|["            'input handle
        gData &= cmbOutputHandle.Text & "]|["          'output handle
        gData &= cmbFunction.Text & "]|["              'function
        gData &= txtOption1.Text & "]|["               'option 1
        gData &= txtOption2.Text & "]|["               'option 2
        gData &= txtOption3.Text                       'option 3

        ' Setting DialogResult on a modally shown form closes it and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmbFunction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFunction.SelectedIndexChanged
        Dim Enable As Boolean

        ' Any function text other than these two leaves the labels and enabled states as they
        ' were.
        Select Case cmbFunction.Text
            Case "Cumul"
                lblOption1.Text = "Inputfield Name or Value :"
                lblOption2.Text = "Resetfield Name :"
                lblOption3.Text = "Outputfield Name :"
                picInputHandle.Enabled = True
                cmbInputHandle.Enabled = True
                lblSourceHandle.Enabled = True
            Case "GetPIDs"
                lblOption1.Text = "Process Name (regular-expression) :"
                lblOption2.Text = ""
                lblOption3.Text = ""
                picInputHandle.Enabled = False
                cmbInputHandle.Enabled = False
                lblSourceHandle.Enabled = False
        End Select

        ' An option row is enabled only when its label has text. GetPIDs blanks labels 2 and 3, so
        ' those rows are disabled.
        If lblOption1.Text <> "" Then Enable = True Else Enable = False
        lblOption1.Enabled = Enable
        picOption1.Enabled = Enable
        txtOption1.Enabled = Enable

        If lblOption2.Text <> "" Then Enable = True Else Enable = False
        lblOption2.Enabled = Enable
        picOption2.Enabled = Enable
        txtOption2.Enabled = Enable

        If lblOption3.Text <> "" Then Enable = True Else Enable = False
        lblOption3.Enabled = Enable
        picOption3.Enabled = Enable
        txtOption3.Enabled = Enable

    End Sub

    Private Sub picInputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picInputHandle.MouseDown
        cmbInputHandle.Focus()
        ' Clears the text highlight that focusing the combobox may leave, before the popup is
        ' shown at the click point relative to the icon.
        cmbInputHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOutputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputHandle.MouseDown
        cmbOutputHandle.Focus()
        cmbOutputHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOption1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOption1.MouseDown
        ' Same pattern as the handle icons, without the selection reset.
        txtOption1.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOption2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOption2.MouseDown
        txtOption2.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOption3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOption3.MouseDown
        txtOption3.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

End Class
