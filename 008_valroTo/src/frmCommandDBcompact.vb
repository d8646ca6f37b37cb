''' <summary>
''' Edits the four settings of a database compact command, held in the shared gData array: index 0
''' is the database path, 1 an enable flag stored as "1" or "0", 2 a days value and 3 an expression.
''' Load copies gData into the controls. OK validates them, rebuilds gData from them and ends the
''' dialog with OK. Cancel leaves gData untouched. Each icon focuses its field and opens the shared
''' context menu gCMmain.
''' </summary>
Public Class frmCommandDBcompact

    Private Sub frmCommandDBcompact_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Load reads indexes 0 to 3, so gData must already hold at least four elements; an empty
        ' entry keeps the control's designer value.
        txtSourcefile.Text = gData(0)
        ' CInt("1") gives 1, which converts to Checked = True; "0" gives False.
        If gData(1) <> "" Then chkEnable.Checked = CInt(gData(1))
        If gData(2) <> "" Then txtDays.Text = gData(2)
        If gData(3) <> "" Then txtExpression.Text = gData(3)
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Database required when clicking OK")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If
        ' Days and expression are required only when the option is enabled. The first failing
        ' field stops OK, so the dialog stays open, and a passing field clears its earlier error
        ' mark.
        If chkEnable.Checked Then
            If txtDays.Text = "" Then
                ErrorProvider1.SetError(txtDays, "You need to specify the days insinde database after the enable active")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtDays, "")
            End If
            If txtExpression.Text = "" Then
                ErrorProvider1.SetError(txtExpression, "You need to specify an additional condition")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtExpression, "")
            End If
        End If
        ' ReDim without Preserve drops the old contents, and all four slots are then refilled;
        ' days and expression are saved even when the option is off.
        ReDim gData(3)
        gData(0) = txtSourcefile.Text
        If chkEnable.Checked Then
            gData(1) = "1"
        Else
            gData(1) = "0"
        End If
        gData(2) = txtDays.Text
        gData(3) = txtExpression.Text

        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseSource_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseSource.Click
        With OpenFileDialog1
            .Filter = "*.mdb|*.mdb"
            ' A path containing "Torbelix\" opens the picker with no file or folder preset.
            If txtSourcefile.Text <> "" And Not txtSourcefile.Text.Contains("Torbelix\") Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = IO.Path.GetFileName(txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSourcefile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub chkEnable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnable.CheckedChanged
        ' Changing Checked in Load also raises this, so navMain matches the loaded flag.
        navMain.Enabled = (chkEnable.Checked)
    End Sub

    Private Sub picDatabase_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDatabase.MouseDown
        ' The field that belongs to the icon gets focus before gCMmain opens at the click point,
        ' measured from the icon.
        txtSourcefile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picDays_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDays.MouseDown
        txtDays.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picExpression_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picExpression.MouseDown
        txtExpression.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
End Class
