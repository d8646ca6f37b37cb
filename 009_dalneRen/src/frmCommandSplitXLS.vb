''' <summary>
''' Dialog that collects settings for splitting an Excel workbook and exchanges them with the rest
''' of the program through the shared gData array. On load it fills the controls from gData slots 0
''' to 4: source file, split mode, sheet name, output folder and format. OK validates the inputs and
''' then rebuilds gData with the same slot layout, so the caller should read gData only after an OK
''' result. The browse buttons prefill their dialogs from the current text. The picture boxes focus
''' their paired text box and open the shared gCMmain menu.
''' </summary>
Public Class frmCommandSplitXLS


    Private Sub frmCommandSplitXLS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me
            .txtExcelfile.Text = gData(0)
            ' Any mode value other than "Specific Sheet" falls through to split-all, and setting
            ' Checked raises the CheckedChanged handlers that enable or disable the sheet-name
            ' input.
            If gData(1) = "Specific Sheet" Then
                .optSpecific.Checked = True
            Else : .optSplitAll.Checked = True
            End If
            .txtSheetName.Text = gData(2)
            .txtOutput.Text = gData(3)

            ' Any value other than "xls", including an empty one, selects the 2007 format.
            If gData(4) = "xls" Then
                opt97.Checked = True
            Else : opt2007.Checked = True
            End If
        End With

    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, clearing each field's error marker once
    ''' it passes. The sheet name is required only in specific-sheet mode.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtExcelfile.Text = "" Then
            ErrorProvider1.SetError(txtExcelfile, "Excel File is required.")
            Exit Sub
        Else : ErrorProvider1.SetError(txtExcelfile, "")
            If txtOutput.Text = "" Then
                ErrorProvider1.SetError(txtOutput, "Output is required.")
                Exit Sub
            Else : ErrorProvider1.SetError(txtOutput, "")
                If Me.optSpecific.Checked Then
                    If txtSheetName.Text = "" Then
                        ErrorProvider1.SetError(txtSheetName, "No sheet name was specified.")
                        Exit Sub
                    Else : ErrorProvider1.SetError(Me.txtSheetName, "")
                    End If
                End If

                ' ReDim without Preserve replaces gData with a new five-element array, dropping
                ' whatever was there before.
                ReDim gData(4)
                gData(0) = txtExcelfile.Text
                If optSplitAll.Checked Then
                    gData(1) = "All Sheets"
                Else : gData(1) = "Specific Sheet"
                End If
                gData(2) = txtSheetName.Text
                gData(3) = txtOutput.Text
                If opt97.Checked Then
                    gData(4) = "xls"
                Else : gData(4) = "xlsx"
                End If
                ' Setting DialogResult ends the dialog when it is shown modally; the earlier Exit
                ' Sub paths leave it open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub optSpecific_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpecific.CheckedChanged
        picSheetName.Enabled = True
        txtSheetName.Enabled = True
    End Sub

    Private Sub optSplitAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSplitAll.CheckedChanged
        picSheetName.Enabled = False
        txtSheetName.Enabled = False
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        With FolderBrowserDialog1
            .Description = "Where to save the output file."

            ' A colon is taken as a sign of a full path. GetDirectoryName returns the parent of
            ' the text, so "C:\out\reports" opens the browser at "C:\out".
            If txtOutput.Text <> "" And txtOutput.Text.Contains(":") Then
                .SelectedPath = System.IO.Path.GetDirectoryName(txtOutput.Text)
            Else : .SelectedPath = ""
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOutput.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub cmdBrowseExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcel.Click
        With OpenFileDialog1
            ' The pattern *.xls* matches .xls as well as .xlsx and .xlsm.
            .Filter = "Microsoft Excel Files|*.xls*"
            If txtExcelfile.Text <> "" And txtExcelfile.Text.Contains(":") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtExcelfile.Text)
                ' For "C:\data\book.xlsx" the dialog opens in "C:\data" with "book.xlsx"
                ' preselected.
                .FileName = System.IO.Path.GetFileName(txtExcelfile.Text)
            Else : .FileName = ""
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtExcelfile.Text = .FileName
            End If
        End With
    End Sub


    Private Sub picExcelFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExcelFile.MouseDown
        txtExcelfile.Focus()
        ' The text box is focused before the menu opens, so the focused box is the one paired with
        ' the clicked picture box.
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSheetName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSheetName.MouseDown
        txtSheetName.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub
End Class
