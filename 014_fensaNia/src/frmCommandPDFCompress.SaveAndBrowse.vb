' Validates the PDF compression dialog's settings and packs them into the shared gData array when
' OK is pressed. It also handles the browse buttons, the source checkbox toggle and the preset
' combo that fill those settings. The presets in cmbOption push values into the compression
' combos, quality trackbars and checkboxes, which cmdOk_Click later reads. The OK handler requires
' both file boxes to be non-empty, then rebuilds gData from scratch with fixed slot numbers, so
' the slot layout is the contract with whatever reads gData after the dialog closes.
Imports System.IO

Partial Public Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Both text boxes are checked in order, and the first empty one stops the handler with an
    ''' error marker beside it, leaving DialogResult unset so the form stays open. A non-empty box
    ''' has its marker cleared.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "% sign is not allowed")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If
        If txtOutput.Text = "" Then
            ErrorProvider1.SetError(txtOutput, "Please write a output filename")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtOutput, "")
        End If

        ' ReDim without Preserve discards any earlier gData and makes 28 slots, indices 0 to 27.
        ' Each slot below is assigned once or built by appending, so adding a setting means
        ' raising this bound.
        ReDim gData(27)

        gData(0) = txtSourcefile.Text
        gData(1) = txtOutput.Text
        ' Checkbox states are stored as the strings "True" or "False" here and in slots 10 to 12,
        ' 17 and 18, while the flag strings in slots 9 and 27 use "1" or "0", so a reader must
        ' handle both forms.
        If chkSource.Checked = True Then
            gData(2) = "True"
        Else
            gData(2) = "False"
        End If
        gData(3) = cmbSecurityCompatibility.Text
        gData(4) = cmbPDFcompression.Text
        gData(5) = cmbImageCompression.Text
        ' Trackbar positions become decimal strings; for example, the Standard compression preset
        ' gives "50" here and "5" in slot 8.
        gData(6) = tbImage.Value.ToString()
        gData(7) = cmbMonochromeCompression.Text
        gData(8) = tbMonochrome.Value.ToString()
        If chkCreateObjectStreams.Checked = True Then
            ' Slot 9 starts fresh with this first flag, so the appends below always produce
            ' exactly eight characters.
            gData(9) = "1"
        Else
            gData(9) = "0"
        End If

        ' gData(9) becomes eight one-character flags ("1" or "0") in a fixed order: object streams,
        ' bookmarks, JavaScript, forms, labels, layers, embedded files, fast web viewing. For
        ' example, "10000000" means only object streams. Load and the run read this string one
        ' character per flag, in that order.
        If chkRemoveBookmarks.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkRemoveAnnotations.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkRemoveForms.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkRemoveLabels.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkRemoveLayers.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkRemoveArticles.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkFastWebViewing.Checked = True Then
            gData(9) += "1"
        Else
            gData(9) += "0"
        End If
        If chkEncrypt.Checked = True Then
            gData(10) = "True"
        Else
            gData(10) = "False"
        End If
        If optEncryptAll.Checked = True Then
            gData(11) = "True"
        Else
            gData(11) = "False"
        End If
        If chkPassword.Checked = True Then
            gData(12) = "True"
        Else
            gData(12) = "False"
        End If

        ' PWIDENT is appended whatever the password is; the daemon strips it before the run and Load
        ' before showing it.
        gData(13) = txtOpenPassword.Text & PWIDENT
        gData(14) = txtChangePermissionPassword.Text & PWIDENT
        gData(15) = cmbPrinting.Text
        gData(16) = cmbChanges.Text
        If chkEnableCopying.Checked = True Then
            gData(17) = "True"
        Else
            gData(17) = "False"
        End If
        If chkEnableTextAccess.Checked = True Then
            gData(18) = "True"
        Else
            gData(18) = "False"
        End If
        gData(19) = txtTitle.Text
        gData(20) = txtAuthor.Text
        gData(21) = txtSubject.Text
        ' Line breaks in the keywords become spaces, so "a", CR LF, "b" is stored as "a b" and the
        ' slot stays on one line.
        gData(22) = Replace(txtKeywords.Text, vbCrLf, " ")
        gData(23) = cmbNavigationTab.Text
        gData(24) = cmbPageLayout.Text
        gData(25) = cmbMagnification.Text
        gData(26) = txtOpenToPage.Text
        If chkResizeWindow.Checked = True Then
            ' Slot 27 starts fresh here, so the following appends always yield exactly five
            ' characters.
            gData(27) = "1"
        Else
            gData(27) = "0"
        End If
        ' gData(27) becomes five flags in the order resize, center, hide menu bar, hide toolbars,
        ' hide window controls, e.g. "11000".
        If chkCenterWindow.Checked = True Then
            gData(27) += "1"
        Else
            gData(27) += "0"
        End If
        If chkHideMenuBar.Checked = True Then
            gData(27) += "1"
        Else
            gData(27) += "0"
        End If
        If chkHideToolbars.Checked = True Then
            gData(27) += "1"
        Else
            gData(27) += "0"
        End If
        If chkHideWindowControls.Checked = True Then
            gData(27) += "1"
        Else
            gData(27) += "0"
        End If
        ' Setting DialogResult on a modal form closes it and returns OK to the code that showed
        ' it, which can then read gData. The empty-field exits above never reach this line.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkSource_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSource.CheckedChanged
        ' The output panel is enabled only while chkSource is unchecked, so its controls can't be
        ' edited while that option is on. The checkbox value itself is still saved in slot 2.
        panelOutput.Enabled = If(chkSource.Checked = True, False, True)
    End Sub

    Private Sub cmdBrowseSource1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource1.Click
        With OpenFileDialog1
            .Filter = "PDF files|*.pdf|All files|*.*"
            ' A path containing an asterisk is treated as a pattern rather than a file, so the
            ' dialog opens with no file name. Otherwise it starts in the current file's folder
            ' with that name preselected. And evaluates both sides, which causes no error here
            ' because Contains works on an empty string.
            If Me.txtSourcefile.Text <> "" And txtSourcefile.Text.Contains("*") = False Then
                .InitialDirectory = Path.GetDirectoryName(Me.txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            ' Cancelling the dialog leaves the text box unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtSourcefile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = "PDF files|*.pdf|All files|*.*"
            ' The same preselection rule as the source browse applies here to the output path,
            ' through the save dialog.
            If Me.txtOutput.Text <> "" And txtOutput.Text.Contains("*") = False Then
                .InitialDirectory = Path.GetDirectoryName(txtOutput.Text)
                .FileName = Path.GetFileName(Me.txtOutput.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtOutput.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each preset first sets image and monochrome compression from the current resolution, then
    ''' the two quality trackbars and the object-stream and fast-web checkboxes. For example, Reduce
    ''' the size of PDF file with 600 dpi gives JBIG2, CCITT G4 Fax, 35 and 2, with object streams
    ''' on and fast web viewing off and greyed out. A resolution other than the three listed leaves
    ''' both compression combos as they were, and text matching no case changes nothing.
    ''' </summary>
    Private Sub cmbOption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOption.SelectedIndexChanged
        Dim cmdValue As String

        cmdValue = cmbOption.Text
        Select Case cmdValue
            Case Is = "High resolution image / Pre press"
                Select Case cmbPDFcompression.Text
                    Case Is = "150 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "300 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "600 dpi"
                        cmbImageCompression.Text = "JBIG2"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                End Select
                tbImage.Value = 75
                tbMonochrome.Value = 7
                chkCreateObjectStreams.Checked = False
                ' Only this preset re-enables fast web viewing, and it keeps the box's checked
                ' state as the user left it. The other three presets clear and disable it.
                chkFastWebViewing.Enabled = True
            Case Is = "Standard compression"
                Select Case cmbPDFcompression.Text
                    Case Is = "150 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "300 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "600 dpi"
                        cmbImageCompression.Text = "JBIG2"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                End Select
                tbImage.Value = 50
                tbMonochrome.Value = 5
                chkCreateObjectStreams.Checked = True
                chkFastWebViewing.Enabled = False
                chkFastWebViewing.Checked = False
            Case Is = "Reduce the size of PDF file"
                Select Case cmbPDFcompression.Text
                    Case Is = "150 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "300 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "600 dpi"
                        cmbImageCompression.Text = "JBIG2"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                End Select
                tbImage.Value = 35
                tbMonochrome.Value = 2
                chkCreateObjectStreams.Checked = True
                chkFastWebViewing.Enabled = False
                chkFastWebViewing.Checked = False
            ' The case text is compared exactly, so this preset runs only when the combo's text is
            ' this exact string.
            Case Is = "High compresson"
                Select Case cmbPDFcompression.Text
                    Case Is = "150 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "300 dpi"
                        cmbImageCompression.Text = "JPEG2000"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                    Case Is = "600 dpi"
                        cmbImageCompression.Text = "JBIG2"
                        cmbMonochromeCompression.Text = "CCITT G4 Fax"
                End Select
                tbImage.Value = 10
                tbMonochrome.Value = 1
                chkCreateObjectStreams.Checked = True
                chkFastWebViewing.Enabled = False
                chkFastWebViewing.Checked = False
        End Select
    End Sub

End Class
