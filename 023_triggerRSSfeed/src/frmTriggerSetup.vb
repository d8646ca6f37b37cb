''' <summary>
''' A settings dialog for an RSS feed trigger, sharing its values with the caller through the gData
''' array: index 0 holds the trigger name, 1 the feed address, 2 the query mode keyword and 3 the
''' article count. On load it fills the controls from gData. OK validates the input, rebuilds gData
''' through SaveSettings and closes with an OK result. Test also rebuilds gData and then passes it
''' to TriggerRSSfeed, so gData is overwritten even if the dialog is later cancelled.
''' </summary>
Public Class frmTriggerSetup

    Private Sub frmTriggerSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtFeedAddress.Text = gData(1)

            ' An unknown or empty mode keyword falls back to the plain "has articles" option.
            Select Case gData(2)
                Case "ArticlesQuery"
                    .optFeedHasArticles.Checked = True
                Case "NewArticlesQuery"
                    .optFeedHasNewArticles.Checked = True
                Case "ArticlesNumQuery"
                    .optFeedHasNumArticles.Checked = True
                Case "NoArticlesQuery"
                    .optFeedHasNoArticles.Checked = True
                Case Else
                    .optFeedHasArticles.Checked = True
            End Select

            ' An empty stored count leaves the text box at its designer default.
            If gData(3) <> "" Then
                .txtNumArticles.Text = gData(3)
            End If
        End With

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        If txtFeedAddress.Text = "" Then
            ' Leaving before DialogResult is set keeps the dialog open so the user can correct the
            ' field.
            ErrorProvider1.SetError(txtFeedAddress, "Please enter a valid FeedAddress")
            Exit Sub
        Else
            ' Clears any error icon left by an earlier failed attempt.
            ErrorProvider1.SetError(txtFeedAddress, "")
        End If

        ' validate num articles
        If optFeedHasNumArticles.Checked = True Then
            ' A count is required only when the count mode is selected.
            If txtNumArticles.Text = "" Then
                ErrorProvider1.SetError(txtNumArticles, "Please enter a number of articles")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtNumArticles, "")
            End If
        End If

        SaveSettings()
        ' Setting DialogResult on a modal form closes it and returns OK to the caller.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub SaveSettings()

        ' ReDim without Preserve discards the old array and makes four empty slots, so each index
        ' must be set again below.
        ReDim gData(3)
        gData(0) = gTriggerName
        gData(1) = txtFeedAddress.Text
        If optFeedHasArticles.Checked Then
            gData(2) = "ArticlesQuery"
        ElseIf optFeedHasNewArticles.Checked Then
            gData(2) = "NewArticlesQuery"
        ElseIf optFeedHasNumArticles.Checked Then
            gData(2) = "ArticlesNumQuery"
        ElseIf optFeedHasNoArticles.Checked Then
            gData(2) = "NoArticlesQuery"
        End If

        ' The count is saved in every mode, even while its text box is disabled.
        gData(3) = txtNumArticles.Text


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim retval As Boolean

        Me.Cursor = Cursors.WaitCursor
        txtStatusInfo.Text = "Triggering..."
        ' Repaints the status bar so "Triggering..." shows before the blocking call.
        sbStatus.Refresh()
        ' Saving first makes the test use the values currently on the form.
        SaveSettings()
        retval = TriggerRSSfeed(gData)
        Me.Cursor = Cursors.Default
        txtStatusInfo.Text = "Feed Triggered OK: " & retval.ToString

        MessageBox.Show(retval.ToString, "Trigger works...", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub picFeedAddress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFeedAddress.MouseDown
        txtFeedAddress.Focus()
        ' Opens the shared context menu at the click point, with the address box focused.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub optFeedHasArticles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFeedHasArticles.CheckedChanged
        lblNumArticles.Enabled = False
        txtNumArticles.Enabled = False
    End Sub

    Private Sub optFeedHasNewArticles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFeedHasNewArticles.CheckedChanged
        lblNumArticles.Enabled = False
        txtNumArticles.Enabled = False
    End Sub

    Private Sub optFeedHasNumArticles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFeedHasNumArticles.CheckedChanged
        ' Only this option enables the count input.
        lblNumArticles.Enabled = True
        txtNumArticles.Enabled = True
    End Sub

    Private Sub optFeedHasNoArticles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFeedHasNoArticles.CheckedChanged
        lblNumArticles.Enabled = False
        txtNumArticles.Enabled = False
    End Sub

End Class
