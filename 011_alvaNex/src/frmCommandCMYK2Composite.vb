' A dialog that gathers separate cyan, magenta, yellow and black TIFF paths, an output path and a
' sizing choice, and passes them to the rest of the program through the shared gData array. On
' load it fills the controls from gData slots 0 to 8, so the last choices reappear. On OK it
' checks that the five path boxes are filled, rebuilds gData in the same slot order and returns
' DialogResult OK. Browse buttons open file dialogs that start from the current text. Picture
' boxes focus their text box and open the shared menu gCMmain, and the three sizing options switch
' the percentage and resize panels on or off.
Option Strict On
Option Explicit On
Imports System.IO

Public Class frmCommandCMYK2Composite
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmCommandCMYK2Composite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "100" is set before gData is read, so it stays whenever slot 6 is empty or is not one of
        ' the combo's items.
        Me.cmbPercentage.Text = "100"

        'revert back previous selection
        Me.txtCyan.Text = gData(0)
        Me.txtMagenta.Text = gData(1)
        Me.txtYellow.Text = gData(2)
        Me.txtBlack.Text = gData(3)
        Me.txtOutput.Text = gData(4)
        ' Slot 5 holds the mode word written by cmdOk_Click; any value other than "Resize" or
        ' "Percentage", including an empty one, selects Unchanged. Setting Checked raises that
        ' option's CheckedChanged handler, which sets the panels.
        Select Case gData(5)
            Case "Resize"
                Me.optResize.Checked = True
            Case "Percentage"
                Me.optPercentage.Checked = True
            Case Else
                Me.optUnchanged.Checked = True
        End Select

        ' Only a value already in the combo's item list is restored, e.g. a saved "50" is shown
        ' only if "50" is an item; any other value leaves the "100" default.
        If gData(6) <> "" Then
            If Me.cmbPercentage.Items.Contains(gData(6)) = True Then
                Me.cmbPercentage.Text = gData(6)
            End If
        End If

        ' Width and height go back as raw text; neither this method nor cmdOk_Click checks that
        ' they are numbers.
        Me.txtWidth.Text = gData(7)
        Me.txtHeight.Text = gData(8)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The checks run in the order cyan, magenta, yellow, black, output. The first empty box
        ' gets an error icon, and Return leaves DialogResult unset so the form stays open. A box
        ' that passes has any earlier error cleared.
        If Me.txtCyan.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtCyan, "You need to specify the cyan file.")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtCyan, "")
        End If
        If Me.txtMagenta.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtMagenta, "You need to specify the output path.")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtMagenta, "")
        End If
        If Me.txtYellow.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtYellow, "You need to specify the output path.")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtYellow, "")
        End If
        If Me.txtBlack.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtBlack, "You need to specify the output path.")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtBlack, "")
        End If
        If Me.txtOutput.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtOutput, "You need to specify the output path.")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtOutput, "")
        End If
        ' ReDim without Preserve throws away the old contents and makes nine empty slots (0 to 8)
        ' before they are refilled in the order that the Load handler reads back.
        ReDim gData(8)
        gData(0) = Me.txtCyan.Text
        gData(1) = Me.txtMagenta.Text
        gData(2) = Me.txtYellow.Text
        gData(3) = Me.txtBlack.Text
        gData(4) = Me.txtOutput.Text
        ' If neither Unchanged nor Percentage is checked, the mode falls through to "Resize".
        If Me.optUnchanged.Checked = True Then
            gData(5) = "Unchanged"
        ElseIf Me.optPercentage.Checked = True Then
            gData(5) = "Percentage"
        Else
            gData(5) = "Resize"
        End If
        ' Percentage, width and height are saved whatever the mode, so the Load handler can
        ' restore them the next time the form opens.
        gData(6) = Me.cmbPercentage.Text
        gData(7) = Me.txtWidth.Text
        gData(8) = Me.txtHeight.Text
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller, which then reads gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseCyan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseCyan.Click
        With Me.OpenFileDialog
            ' The dialog is only seeded when the box holds something other than "No file," text.
            ' It then opens in that path's folder with the name preselected; otherwise only the
            ' name is cleared and InitialDirectory keeps whatever the shared dialog last had.
            If Me.txtCyan.Text <> "" And Me.txtCyan.Text.Contains("No file,") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtCyan.Text)
                .FileName = Path.GetFileName(Me.txtCyan.Text)
            Else
                .FileName = ""
            End If
            ' The filter is reset on every browse because the same OpenFileDialog instance serves
            ' all four channel buttons.
            .Filter = "TIFF (*.tif)|*.tif"
            If .ShowDialog = DialogResult.OK Then
                Me.txtCyan.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseMagenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseMagenta.Click
        With OpenFileDialog
            If Me.txtMagenta.Text <> "" And Me.txtMagenta.Text.Contains("No file") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtMagenta.Text)
                .FileName = Path.GetFileName(Me.txtMagenta.Text)
            Else
                .FileName = ""
            End If

            .Filter = "TIFF (*.tif)|*.tif"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtMagenta.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseYellow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseYellow.Click
        With Me.OpenFileDialog
            If Me.txtYellow.Text <> "" And Me.txtYellow.Text.Contains("No file,") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtYellow.Text)
                .FileName = Path.GetFileName(Me.txtYellow.Text)
            Else
                .FileName = ""
            End If

            .Filter = "TIFF (*.tif)|*.tif"

            ' Cancelling leaves the yellow path as it was.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            Me.txtYellow.Text = .FileName
        End With
    End Sub

    Private Sub cmdBrowseBlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseBlack.Click
        With Me.OpenFileDialog
            If Me.txtBlack.Text <> "" And Me.txtBlack.Text.Contains("No file,") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtBlack.Text)
                .FileName = Path.GetFileName(Me.txtBlack.Text)
            Else
                .FileName = ""
            End If
            .Filter = "TIFF (*.tif)|*.tif"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.txtBlack.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cmdBrowseOutput.Click
        With SaveFileDialog1
            ' The save dialog is used to pick the output location, and its chosen file name is
            ' stored as the output path.
            .Filter = "Folder|*.folder"

            If Me.txtOutput.Text <> "" And Me.txtOutput.Text.Contains("No file,") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtOutput.Text)
                .FileName = Path.GetFileName(Me.txtOutput.Text)
            Else
                .FileName = ""
            End If

            ' Cancelling keeps the current output path.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub

            Me.txtOutput.Text = .FileName
        End With
    End Sub

    Private Sub picBlack_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picBlack.MouseDown
        ' The matching text box gets focus first, so it is the focused control when gCMmain opens
        ' at the click point, which is given relative to the picture box.
        Me.txtBlack.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picCyan_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picCyan.MouseDown
        Me.txtCyan.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picMagenta_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picMagenta.MouseDown
        Me.txtMagenta.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picOutput.MouseDown
        Me.txtOutput.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picYellow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picYellow.MouseDown
        Me.txtYellow.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub optUnchanged_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnchanged.CheckedChanged
        ' Unchanged turns off both the percentage and the resize panels.
        panelPercentage.Enabled = False
        Me.panelResize.Enabled = False
    End Sub

    Private Sub optPercentage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPercentage.CheckedChanged
        ' Percentage turns on only the percentage combo's panel.
        Me.panelPercentage.Enabled = True
        Me.panelResize.Enabled = False
    End Sub

    Private Sub optResize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optResize.CheckedChanged
        ' Resize turns on only the width and height panel.
        Me.panelPercentage.Enabled = False
        Me.panelResize.Enabled = True
    End Sub

    Private Sub picWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWidth.MouseDown
        ' Same pattern as the path icons: focus the width box, then open the shared menu where the
        ' click happened.
        Me.txtWidth.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picHeight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeight.MouseDown
        Me.txtHeight.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
End Class
