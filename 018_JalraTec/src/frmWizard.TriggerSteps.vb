' Drives a multi-page trigger wizard: each Continue handler checks the current page's inputs,
' flags gaps with ErrorProvider1 and stops, or reveals and selects the next navMain page. The
' pages run from the schedule, to navDays, to the hotfolder, then on to FTP or actions, and
' finally to an action-specific page. Option-button handlers enable only the inputs that the
' chosen option needs, matching the checks in the Continue handlers. Each page switch is wrapped
' by setting bContinue to True and back to False.
Option Strict Off
Option Explicit On

Partial Public Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The same popup menu is shared by both picture-box MouseDown handlers below, so it must
        ' be built on Load before either can be clicked.
        myPopup = ContextPopupMenu()

    End Sub

    ''' <summary>
    ''' Builds an HTML fragment holding a one-row table, with the index in a 25-wide bold cell and
    ''' the command in a full-width bold cell. The values are inserted as they are, unescaped. For
    ''' example, index "1" and command "Copy" give cells containing &lt;b&gt;1&lt;/b&gt; and
    ''' &lt;b&gt;Copy&lt;/b&gt;.
    ''' </summary>
    Private Function CreateContent(ByVal strCommand As String, ByVal strIndex As String) As String
        Dim strContent As String = String.Empty

        strContent = "<div><table width=""100%"" style=""align:middleleft"">"
        strContent += "<tr><td width=""25"" style=""align:middleleft""><font face=""Arial"" size=""9""><b>" & strIndex & "</b></font></td><td width=""100%""><font face=""Arial"" size=""9""><b>" & strCommand & "</b></font></td></tr>"
        strContent += "</table></div>"

        Return strContent
    End Function

    Private Sub cmdContinue1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue1.Click

        ' The interval text is required only for the interval option, and the daily time only for
        ' the daily option. Startup and shutdown need neither. Each failed check leaves its error
        ' icon set and stays on this page.
        If optInterval.Checked And txtInterval.Text = "" Then
            ErrorProvider1.SetError(txtInterval, "Interval not configured!")
            Exit Sub
        End If
        ' Setting an empty message clears any error icon left on this field by an earlier attempt.
        ErrorProvider1.SetError(txtInterval, "")


        If optIntervalDaily.Checked And txtIntervalAt.Text = "" Then
            ErrorProvider1.SetError(txtIntervalAt, "Interval not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(txtIntervalAt, "")

        ' bContinue is True only while the next page is made visible and selected, and is reset
        ' straight afterwards.
        bContinue = True

        navDays.Visible = True
        navMain.SelectedPage = navDays

        bContinue = False
    End Sub

    Private Sub cmdContinue2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue2.Click

        bContinue = True

        navHotfolder.Visible = True
        navMain.SelectedPage = navHotfolder

        bContinue = False
    End Sub

    Private Sub cmdContinue3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue3.Click

        ' All three checks apply only when a hotfolder is used. The filter text is needed only for
        ' the user-defined filter, and the stable time must pass IsNumeric, so an empty value
        ' fails too.
        If optHotfolderYes.Checked And txtHotfolder.Text = "" Then
            ErrorProvider1.SetError(txtHotfolder, "Hotfolder not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(txtHotfolder, "")

        If optHotfolderYes.Checked And optFilterUser.Checked And txtFilter.Text = "" Then
            ErrorProvider1.SetError(txtFilter, "Filter not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(txtFilter, "")


        If optHotfolderYes.Checked And Not IsNumeric(txtStabletime.Text) Then
            ErrorProvider1.SetError(txtStabletime, "Stabletime not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(txtStabletime, "")

        bContinue = True

        ' With no hotfolder, a Version of "LITE" skips the FTP page and goes straight to actions.
        ' Every other version sees FTP first. Using a hotfolder always leads to actions.
        If optHotfolderNo.Checked Then
            If gInfo.Version = "LITE" Then
                navActions.Visible = True
                navMain.SelectedPage = navActions
            Else
                navFTP.Visible = True
                navMain.SelectedPage = navFTP
            End If

        Else
            navActions.Visible = True
            navMain.SelectedPage = navActions
        End If
        bContinue = False
    End Sub

    Private Sub optHotfolderYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHotfolderYes.CheckedChanged

        ' Turning these controls on here, and off in the No handler, keeps the hotfolder inputs
        ' usable only while the hotfolder option is chosen.
        lblInfo.Enabled = True
        picHotfolder.Enabled = True
        txtHotfolder.Enabled = True
        cmdBrowseHotfolder.Enabled = True
        chkIncludeSubdir.Enabled = True
        panelHotfolder.Visible = True
    End Sub

    Private Sub optHotfolderNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHotfolderNo.CheckedChanged

        lblInfo.Enabled = False
        picHotfolder.Enabled = False
        txtHotfolder.Enabled = False
        cmdBrowseHotfolder.Enabled = False
        chkIncludeSubdir.Enabled = False
        panelHotfolder.Visible = False

    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton3.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exactly one of the interval text boxes is enabled, to match the checks in
    ''' cmdContinue1_Click. Startup and shutdown disable both.
    ''' </summary>
    Private Sub optIntervalDaily_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIntervalDaily.CheckedChanged
        txtInterval.Enabled = False
        txtIntervalAt.Enabled = True

    End Sub

    Private Sub optInterval_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInterval.CheckedChanged
        txtInterval.Enabled = True
        txtIntervalAt.Enabled = False
    End Sub

    Private Sub optIntervalStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIntervalStartup.CheckedChanged
        txtInterval.Enabled = False
        txtIntervalAt.Enabled = False
    End Sub

    Private Sub optIntervalShutdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optIntervalShutdown.CheckedChanged
        txtInterval.Enabled = False
        txtIntervalAt.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the user filter enables the filter text and the cmdRE button. The all, text and image
    ''' filters disable them.
    ''' </summary>
    Private Sub optFilterAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFilterAll.CheckedChanged
        txtFilter.Enabled = False
        cmdRE.Enabled = False
    End Sub

    Private Sub optFilterText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFilterText.CheckedChanged
        txtFilter.Enabled = False
        cmdRE.Enabled = False
    End Sub

    Private Sub optFilterImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFilterImage.CheckedChanged
        txtFilter.Enabled = False
        cmdRE.Enabled = False
    End Sub

    Private Sub optFilterUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFilterUser.CheckedChanged
        txtFilter.Enabled = True
        cmdRE.Enabled = True
    End Sub

    Private Sub KryptonButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton6.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton8.Click
        Me.Close()
    End Sub


    Private Sub picSourcefile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSourcefile.MouseDown

        ' Focus moves to the text box before the menu opens, so the text box is the focused
        ' control while the popup is in use.
        txtSourcefile.Focus()

        ' The menu opens at the click point, given in the picture box's own coordinates.
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown

        txtDestination.Focus()

        myPopup.Show(CType(sender, Control), e.Location)

    End Sub


    Private Sub KryptonButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton9.Click
        bContinue = True
        ' activeCommand is cleared before the page for the chosen action is shown. If no action
        ' option is checked, the page stays the same but bContinue is still reset.
        activeCommand = Nothing

        If optActionLater.Checked Then
            navFinalize.Visible = True
            navMain.SelectedPage = navFinalize
        ElseIf optActionCopy.Checked Then
            navCopy.Visible = True
            navMain.SelectedPage = navCopy
        ElseIf optActionMove.Checked Then
            navMove.Visible = True
            navMain.SelectedPage = navMove
        ElseIf optActionPurge.Checked Then
            navPurge.Visible = True
            navMain.SelectedPage = navPurge
        End If
        bContinue = False

    End Sub

    Private Sub KryptonButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton10.Click
        Me.Close()

    End Sub

    Private Sub cmdRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRE.Click
        ' The filter test dialog opens modally, so the wizard is blocked until it closes.
        frmTestRE.ShowDialog()
    End Sub

End Class
