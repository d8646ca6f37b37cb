''' <summary>
''' Dialog for importing an older configuration into the current one, from either a single Lite v1
''' file, a single v6 file, or every numbered v6 daemon file found in a directory. Choosing the type
''' in cmbType and the option buttons decides which panels and path boxes are shown. The path boxes
''' and the default-directory option enable or disable cmdImport. cmdImport_Click confirms,
''' validates the chosen path, calls modImport to convert the data and modManagerCommon to reload
''' the main form's state, and then restores the controls. While an import runs, the same button
''' becomes an abort button that sets bAbort, which the directory loop checks.
''' </summary>
Public Class frmImport

    ''' <summary>
    ''' Set by a click on cmdImport while its caption is "...abort". It is reset to False before
    ''' each import and tested at the start of each pass of the directory loop.
    ''' </summary>
    Private bAbort As Boolean

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on the form closes it when it is shown modally, so Cancel closes
        ' without importing.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        ' Any text other than the two known entries leaves the panels as they were.
        Select Case cmbType.Text
            Case "FST-Pro Lite v1"
                panelQuestionLite.Visible = True
                panelQuestion1.Visible = False
                panelQuestion2.Visible = False
            Case "FST-Pro v6"
                panelQuestionLite.Visible = False
                panelQuestion1.Visible = True
                ' On switching to v6, the directory panel follows optAll.
                If optAll.Checked = True Then
                    panelQuestion2.Visible = True
                Else
                    panelQuestion2.Visible = False
                End If
        End Select
    End Sub

    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        ' Runs both when optAll becomes checked and when it becomes unchecked, and it sets these
        ' controls without testing Checked.
        lblBrowseFile.Visible = False
        txtSelectedFile.Visible = False
        cmdBrowseFile.Visible = False

        panelQuestion2.Visible = True
        ' Only the all-files plus default-directory case enables import here, because that case
        ' needs no typed path. Otherwise the state left by the path boxes stands.
        If optAll.Checked AndAlso optDefaultDir.Checked Then cmdImport.Enabled = True
    End Sub

    Private Sub optJustOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJustOne.CheckedChanged
        lblBrowseFile.Visible = True
        txtSelectedFile.Visible = True
        cmdBrowseFile.Visible = True

        panelQuestion2.Visible = False
    End Sub

    Private Sub cmdBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFile.Click
        With OpenFileDialog1
            ' The dialog opens in the directory named by the WINDIR environment variable.
            .InitialDirectory = System.Environment.GetEnvironmentVariable("WINDIR")
            .FileName = ""
            .Filter = "Configuration (*.ini)|*.ini|All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSelectedFile.Text = .FileName
                ' Moving the caret to the end keeps the file-name end of a long path visible in
                ' the box.
                txtSelectedFile.SelectionStart = txtSelectedFile.Text.Length
            End If
        End With
    End Sub

    Private Sub txtSelectedFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSelectedFile.TextChanged
        ' cmdImport starts disabled. Each of the three path boxes enables or disables it from its
        ' own text alone, and choosing the default directory enables it, so the last change decides.
        If txtSelectedFile.Text <> "" Then
            cmdImport.Enabled = True
        Else
            cmdImport.Enabled = False
        End If
    End Sub

    Private Sub cmdBrowseLite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseLite.Click
        With OpenFileDialog1
            .InitialDirectory = System.Environment.GetEnvironmentVariable("WINDIR")
            .FileName = ""
            .Filter = "Configuration (*.ini)|*.ini|All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFileLite.Text = .FileName
                txtFileLite.SelectionStart = txtFileLite.Text.Length
            End If
        End With
    End Sub

    Private Sub txtFileLite_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileLite.TextChanged
        If txtFileLite.Text <> "" Then
            cmdImport.Enabled = True
        Else
            cmdImport.Enabled = False
        End If
    End Sub

    Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
        With FolderBrowserDialog1
            ' As with the file dialogs, browsing starts from the WINDIR directory.
            .SelectedPath = System.Environment.GetEnvironmentVariable("WINDIR")
            If .ShowDialog() = DialogResult.OK Then
                txtDirectory.Text = .SelectedPath
                txtDirectory.SelectionStart = txtDirectory.Text.Length
            End If
        End With
    End Sub

    Private Sub txtDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDirectory.TextChanged
        If txtDirectory.Text <> "" Then
            cmdImport.Enabled = True
        Else
            cmdImport.Enabled = False
        End If
    End Sub

    Private Sub optDefaultDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultDir.CheckedChanged
        lblSelectDir.Visible = False
        txtDirectory.Visible = False
        cmdBrowseDir.Visible = False
        ' The default directory needs no path text, so checking it enables import even when
        ' txtDirectory is empty.
        If optDefaultDir.Checked Then cmdImport.Enabled = True
    End Sub

    Private Sub optSpecifyDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpecifyDir.CheckedChanged
        lblSelectDir.Visible = True
        txtDirectory.Visible = True
        cmdBrowseDir.Visible = True
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        ' The caption doubles as the mode flag. It must match the text set below exactly, or a
        ' click during import would start a second confirmation instead of aborting.
        If cmdImport.Text = "...abort" Then
            bAbort = True
        Else
            ' Answering Cancel leaves before any control is changed, so nothing needs restoring.
            If MessageBox.Show("Are you sure you want to continue with the import?" & vbNewLine & vbNewLine & _
                               "This will overwrite you current configuration!", "Import", _
                               MessageBoxButtons.OKCancel, _
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            bAbort = False
            Cursor = Cursors.WaitCursor
            ' Cancel is disabled while importing, so the dialog can't be closed mid-import through
            ' that button.
            cmdCancel.Enabled = False
            cmdImport.Text = "...abort"

            Select Case cmbType.Text
                Case "FST-Pro Lite v1"
                    ' An empty path fails File.Exists, so a cleared box also reports not found.
                    If Not System.IO.File.Exists(txtFileLite.Text) Then
                        lblError.Text = "Configuration file not found!"
                        lblError.Visible = True
                        ErrorProvider1.SetError(lblError, lblError.Text)
                    Else
                        lblError.Visible = False
                        ErrorProvider1.SetError(lblError, "")
                        modImport.ImportLiteV1(txtFileLite.Text)
                        modImport.LogImport("Loading configuration...")
                    End If
                Case "FST-Pro v6"
                    If optJustOne.Checked = True Then
                        If Not System.IO.File.Exists(txtSelectedFile.Text) Then
                            lblError.Text = "Configuration file not found!"
                            lblError.Visible = True
                            ErrorProvider1.SetError(lblError, lblError.Text)
                        Else
                            lblError.Visible = False
                            ErrorProvider1.SetError(lblError, "")
                            modImport.ImportV6(txtSelectedFile.Text)
                            ' The single v6 file is imported, cleaned up, and the main form state
                            ' is reloaded in this order. Nothing is saved here; the document is
                            ' only marked changed.
                            modImport.CleanupVariables()
                            modImport.LogImport("Loading configuration...")

                            modManagerCommon.LoadFormConfig()
                            modManagerCommon.LoadVariableGroups()
                            modManagerCommon.LoadWorkflows("")
                            modManagerCommon.LoadUserVariables()
                            modManagerCommon.LoadACRtriggers()
                            ' Selecting the first workflow is guarded by gWorkflows.Count, so an
                            ' import without workflows selects nothing.
                            If gWorkflows.Count > 0 Then
                                frmMain.prevSelItem = Nothing
                                frmMain.lbWorkflows.SelectedItem = frmMain.lbWorkflows.Items(0)
                            End If
                            modManagerCommon.SetButtonState()
                            modManagerCommon.gDocument.Changed()
                            modManagerCommon.gStartup = True
                        End If
                    Else
                        Dim sDir As String
                        ' The default-directory option searches WINDIR. optSpecifyDir replaces it
                        ' with the typed path, and an empty typed path fails Directory.Exists
                        ' below.
                        sDir = System.Environment.GetEnvironmentVariable("WINDIR")
                        If optSpecifyDir.Checked = True Then sDir = txtDirectory.Text

                        If Not System.IO.Directory.Exists(sDir) Then
                            lblError.Text = "Directory not found!"
                            lblError.Visible = True
                            ErrorProvider1.SetError(lblError, lblError.Text)
                        Else
                            lblError.Visible = False
                            ErrorProvider1.SetError(lblError, "")


                            ' Becomes True once any daemon file has been imported. It decides
                            ' between the final reload and the nothing-found message.
                            Dim bFound As Boolean
                            bFound = False
                            ' Each daemon number from 1 to gInfo.NumDaemons is tried as
                            ' fst6d<n>.ini. For example, with NumDaemons = 3 and only fst6d1.ini
                            ' and fst6d3.ini present, pass 1 imports and saves instance "1", pass
                            ' 2 is skipped, and pass 3 does the same for instance "3". If
                            ' NumDaemons is below 1, the loop body never runs and the
                            ' nothing-found message appears.
                            For i As Integer = 1 To gInfo.NumDaemons
                                If Not bAbort Then
                                    If System.IO.File.Exists(sDir & "\fst6d" & i.ToString & ".ini") Then
                                        ' dInstance and gInifile are switched to this daemon
                                        ' number before the import, cleanup, reload and save calls
                                        ' of this pass.
                                        dInstance = i.ToString
                                        gInifile = gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & dInstance & ".ini"
                                        ' A failed import stops the loop. Instances saved on
                                        ' earlier passes stay saved, and bFound still reflects
                                        ' them, so the reload below can still run.
                                        If Not modImport.ImportV6(sDir & "\fst6d" & i.ToString & ".ini") Then
                                            MessageBox.Show("Error during import. Import aborted!", "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                                            Exit For
                                        End If
                                        ' The shared file, when present, is imported again on
                                        ' every pass after that instance's own file.
                                        If System.IO.File.Exists(sDir & "\fstp6shared.ini") Then
                                            modImport.ImportV6shared(sDir & "\fstp6shared.ini")
                                        End If
                                        modImport.CleanupVariables()
                                        modImport.LogImport("Loading configuration...")

                                        modManagerCommon.LoadFormConfig()
                                        modManagerCommon.LoadVariableGroups()
                                        modManagerCommon.LoadWorkflows("")
                                        modManagerCommon.LoadUserVariables()
                                        modManagerCommon.LoadACRtriggers()
                                        If gWorkflows.Count > 0 Then
                                            frmMain.prevSelItem = Nothing
                                            frmMain.lbWorkflows.SelectedItem = frmMain.lbWorkflows.Items(0)
                                        End If
                                        modManagerCommon.SetButtonState()
                                        modManagerCommon.gDocument.Changed()
                                        modManagerCommon.gStartup = True

                                        modImport.LogImport("Saving configuration...")
                                        ' Each instance is saved inside its own pass, before
                                        ' dInstance moves to the next number.
                                        modManagerCommon.ConfigurationSave(True)

                                        bFound = True
                                    End If
                                Else
                                    ' Abort jumps straight to thisExit, skipping both the reset to
                                    ' instance 1 and the Reload below.
                                    MessageBox.Show("Import aborted!", "Abort", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                                    GoTo thisExit

                                End If
                            Next
                            If bFound Then
                                ' After all passes, the instance is set back to "1" and its
                                ' configuration file is reloaded, whichever instance was imported
                                ' last.
                                dInstance = "1"
                                gInifile = gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & dInstance & ".ini"
                                modManagerCommon.Reload()
                            Else
                                ' This message does not show lblError, so the dialog still closes
                                ' with OK afterward.
                                MessageBox.Show("No FST-Pro v6 configuration files found!" & vbNewLine & vbNewLine & "Nothing imported!", "Import", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            End If
                        End If
                    End If
            End Select

' Reached on every path past the confirmation, including not-found errors and abort. It restores
' the controls and sets DialogResult OK unless a not-found error is shown.
thisExit:
            cmdCancel.Enabled = True
            cmdImport.Text = "Start &Import"
            stMain.Text = ""
            Cursor = Cursors.Default
            ' Leaving lblError visible keeps the dialog open, so the user can correct the path and
            ' try again.
            If Not lblError.Visible Then Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub
End Class
