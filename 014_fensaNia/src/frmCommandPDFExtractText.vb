''' <summary>
''' Edits the settings of a PDF text-extraction command through the shared string array gData:
''' loading fills the controls from slots 0 to 7, and OK validates the inputs and writes them back
''' into the same slots before closing. Variable choices come from gVariables and gVariablesShared,
''' shown as "&lt;name&gt;" and "&lt;&lt;name&gt;&gt;" respectively. Cancel closes without touching
''' gData. The checkboxes enable their matching panels, and clicking a picture box focuses its text
''' box and opens the shared gCMmain menu.
''' </summary>
Public Class frmCommandPDFExtractText

    Private Sub frmCommandPDFExtractText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' Default strategy, replaced below only when gData(7) holds a value.
            .cmbStrategy.Text = "Top to bottom"
            .cmbVarName.Items.Clear()


            If Not IsNothing(gVariables) Then
                For Each element As clsVariable In gVariables
                    .cmbVarName.Items.Add("<" & element.varName & ">")
                Next
            End If
            If Not IsNothing(gVariablesShared) Then
                For Each element As clsVariable In gVariablesShared
                    .cmbVarName.Items.Add("<<" & element.varName & ">>")
                Next
            End If
            ' gData needs at least eight elements here; slots 0 and 6 are copied as they are,
            ' while the other slots are applied only when non-empty, so the designer defaults
            ' survive.
            .txtSourcefile1.Text = gData(0)
            If gData(1) <> "" Then .txtFromPage.Text = gData(1)
            If gData(2) <> "" Then .txtToPage.Text = gData(2)
            ' The stored "true" or "false" string is converted implicitly to Boolean when assigned
            ' to Checked.
            If gData(3) <> "" Then .chkEnableVariable.Checked = gData(3)
            ' A saved variable name is restored only if it still appears in the list just built,
            ' so a name no longer present leaves the combo box blank.
            If gData(4) <> "" Then If .cmbVarName.Items.Contains(gData(4)) Then .cmbVarName.Text = gData(4)
            If gData(5) <> "" Then .chkEnableFile.Checked = gData(5)
            .txtOutput.Text = gData(6)
            If gData(7) <> "" Then .cmbStrategy.Text = gData(7)
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Fields are checked in order: source file, output file (only when file output is
        ' enabled), from page, then to page. The first empty one gets an error marker and stops
        ' the save, and each field that passes has its marker cleared.
        Select Case True
            Case txtSourcefile1.Text = ""
                ErrorProvider1.SetError(txtSourcefile1, "Empty source file!")
                Exit Sub
            Case Else
                ErrorProvider1.SetError(txtSourcefile1, "")
        End Select
        If chkEnableFile.Checked Then
            Select Case True
                Case txtOutput.Text = ""
                    ErrorProvider1.SetError(txtOutput, "Empty output file!")
                    Exit Sub
                Case Else
                    ErrorProvider1.SetError(txtOutput, "")
            End Select
        End If
        Select Case True
            Case txtFromPage.Text = ""
                ErrorProvider1.SetError(txtFromPage, "Empty selection from page!")
                Exit Sub
            Case Else
                ErrorProvider1.SetError(txtFromPage, "")
        End Select
        Select Case True
            Case txtToPage.Text = ""
                ErrorProvider1.SetError(txtToPage, "Empty selection to page!")
                Exit Sub
            Case Else
                ErrorProvider1.SetError(txtToPage, "")
                ' ReDim without Preserve replaces the old array with eight empty slots (0 to 7).
                ' This happens only after every check has passed, so a failed validation leaves
                ' gData as it was.
                ReDim gData(7)
                gData(0) = txtSourcefile1.Text
                gData(1) = txtFromPage.Text
                gData(2) = txtToPage.Text
        End Select
        Select Case True
            Case Else

                ' Flags are stored as the strings "true" and "false", which the load handler
                ' converts back to Boolean.
                If chkEnableVariable.Checked Then gData(3) = "true" Else gData(3) = "false"
                ' The variable name and output path are stored even when their checkboxes are
                ' cleared, so they reappear the next time the dialog opens.
                gData(4) = cmbVarName.Text

                If chkEnableFile.Checked Then gData(5) = "true" Else gData(5) = "false"
                gData(6) = txtOutput.Text
                gData(7) = cmbStrategy.Text

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
        End Select
    End Sub

    Private Sub chkEnableVariable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableVariable.CheckedChanged
        navVariable.Enabled = chkEnableVariable.Checked
    End Sub

    Private Sub chkEnableFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableFile.CheckedChanged
        navFile.Enabled = chkEnableFile.Checked
    End Sub

    Private Sub cmdBrowseSource1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource1.Click


        With OpenFileDialog1
            .Filter = "All files (*.*)|*.*"
            ' Only text containing ":\" seeds the dialog. For example, "C:\docs\a.pdf" gives
            ' InitialDirectory "C:\docs" and FileName "a.pdf". Any other text, such as "<var>",
            ' just clears FileName.
            If txtSourcefile1.Text <> "" And txtSourcefile1.Text.Contains(":\") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtSourcefile1.Text)
                .FileName = System.IO.Path.GetFileName(txtSourcefile1.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtSourcefile1.Text = .FileName
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        Select Case True
            Case Else
                With SaveFileDialog1
                    .Filter = "All files (*.*)|*.*"
                    ' Uses the same ":\" rule as the source browser. A text without it opens the
                    ' save dialog with an empty file name.
                    If txtOutput.Text <> "" And txtOutput.Text.Contains(":\") Then
                        .InitialDirectory = System.IO.Path.GetDirectoryName(txtOutput.Text)

                        .FileName = System.IO.Path.GetFileName(txtOutput.Text)
                    Else
                        .FileName = ""
                    End If

                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtOutput.Text = .FileName

                End With
        End Select
    End Sub

    Private Sub picFromPage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFromPage.MouseDown
        ' Focus moves to the matching text box before the menu opens, so the focused control is
        ' the field that the picture box sits beside.
        txtFromPage.Focus()
        ' Because sender is the clicked picture box, e.Location places the menu at the click point
        ' within that control.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSource1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource1.MouseDown
        txtSourcefile1.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub


    Private Sub picToPage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picToPage.MouseDown
        txtToPage.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub


End Class
