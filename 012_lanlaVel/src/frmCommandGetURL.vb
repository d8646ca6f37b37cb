' A dialog that edits the settings of a URL-fetch step through the six-slot string array gData:
' Load reads the slots into the controls and OK validates the controls and writes them back. Slots
' hold, in order, the URL, the save-to-file flag, the filename, the save-to-variable flag, the
' braced variable name and the timeout. The caller fills gData before showing the form and reads
' it after an OK result. The variable list comes from gVariables and gVariablesShared, and the
' icon pictures open the shared menu gCMmain beside their textboxes.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmCommandGetURL

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmCommandGetURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me

            ' The combo is filled before slot 4 is restored, because the restore only accepts a
            ' name already in the list; a saved variable missing from both lists leaves the combo
            ' blank.
            .cmbVariable.Items.Clear()
            Dim var As clsVariable
            If Not gVariables Is Nothing Then
                For Each var In gVariables
                    ' Names are wrapped in braces, so variable count appears as {count}, the same
                    ' form that OK stores in gData(4).
                    .cmbVariable.Items.Add("{" & var.varName & "}")
                Next
            End If

            If Not gVariablesShared Is Nothing Then
                For Each var In gVariablesShared
                    .cmbVariable.Items.Add("{" & var.varName & "}")
                Next
            End If

            ' Empty slots keep the designer defaults. gData must have at least six elements, or
            ' reading gData(5) throws.
            If Not gData(0) = "" Then
                .txtURL.Text = gData(0)
            End If
            If Not gData(1) = "" Then
                ' CBool reads the "True"/"False" text that OK writes; other non-empty text makes
                ' CBool throw InvalidCastException.
                .chkSave2File.Checked = CBool(gData(1))
            End If
            .txtFilename.Text = gData(2)
            If Not gData(3) = "" Then
                .chkSave2Variable.Checked = CBool(gData(3))
            End If

            If Not gData(4) = "" Then
                If .cmbVariable.Items.Contains(gData(4)) Then .cmbVariable.Text = gData(4)
            End If

            If Not gData(5) = "" Then
                .txtTimeout.Text = gData(5)
            End If

        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'validation
        If txtURL.Text = "" Then
            ErrorProvider1.SetError(txtURL, "Please set an URL to get data from.")
            Exit Sub
        End If

        ErrorProvider1.SetError(txtURL, "")

        If chkSave2File.Checked Then
            If txtFilename.Text = "" Then
                Me.ErrorProvider1.SetError(txtFilename, "Please set a filename.")
                Exit Sub
            End If
            ErrorProvider1.SetError(txtFilename, "")
        End If

        If chkSave2Variable.Checked = True Then
            ' SelectedItem is tested rather than Text, so the user must pick an entry from the
            ' list.
            If cmbVariable.SelectedItem Is Nothing Then
                ErrorProvider1.SetError(cmbVariable, "Please set a variable.")
                Exit Sub
            End If
            ErrorProvider1.SetError(cmbVariable, "")
        End If

        If txtTimeout.Text = "" Then
            ErrorProvider1.SetError(txtTimeout, "Please specify a timeout.")
            Exit Sub
        End If

        ErrorProvider1.SetError(txtTimeout, "")

        ' ReDim without Preserve replaces gData with a new array of indices 0 to 5, and every slot
        ' is then rewritten.
        ReDim gData(5)
        gData(0) = txtURL.Text

        If chkSave2File.Checked Then
            gData(1) = "True"
        Else
            gData(1) = "False"
        End If

        ' The filename and variable are stored even when their checkbox is off, so they reappear
        ' the next time the dialog opens.
        gData(2) = txtFilename.Text

        If chkSave2Variable.Checked = True Then
            gData(3) = "True"
        Else
            gData(3) = "False"
        End If

        gData(4) = cmbVariable.Text

        gData(5) = txtTimeout.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub chkSave2File_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSave2File.CheckedChanged
        ' This also runs when Load changes Checked, so restored flags enable or disable the
        ' matching controls.
        Me.picFilename.Enabled = Me.chkSave2File.Checked
        Me.txtFilename.Enabled = Me.chkSave2File.Checked
        Me.cmdBrowseFilename.Enabled = Me.chkSave2File.Checked
    End Sub

    Private Sub chkSave2Variable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSave2Variable.CheckedChanged

        Me.cmbVariable.Enabled = Me.chkSave2Variable.Checked

    End Sub


    Private Sub cmdBrowseFilename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFilename.Click
        Dim dlg As System.Windows.Forms.SaveFileDialog

        With Me
            dlg = .SaveFileDialog1
            dlg.Filter = "All Files (*.*)|*.*"

            'If a filename is set, use that for InitialDirectory and Filename.

            If Not .txtFilename.Text = "" And Not .txtFilename.Text.Contains("{") Then
                ' Text containing { holds a variable placeholder rather than a path, so it is not
                ' split. For example, C:\logs\out.txt opens in C:\logs with out.txt filled in.
                dlg.InitialDirectory = System.IO.Path.GetDirectoryName(.txtFilename.Text)
                dlg.FileName = System.IO.Path.GetFileName(.txtFilename.Text)
            Else
                dlg.FileName = ""
            End If

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                'store it
                .txtFilename.Text = dlg.FileName
            End If

        End With

        dlg = Nothing
    End Sub

    Private Sub picFilename_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilename.MouseDown

        'show context menu appropriately
        Me.txtFilename.Focus()
        ' Focus moves to the matching textbox, then the shared menu opens at the click point on
        ' the picture.
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picURL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picURL.MouseDown

        'show context menu appropriately
        Me.txtURL.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown

        'show context menu appropriately
        Me.txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub
End Class
