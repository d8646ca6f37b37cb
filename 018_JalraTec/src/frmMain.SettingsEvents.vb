' Event handlers of the main form that copy settings controls into gConfiguration, open the
' program's modal dialogs and adjust the workflow list and diagram. Most handlers that change a
' value end with gDocument.Changed() to mark the document modified, and several of them act only
' while gStartup is true. The diagram timer is one-shot: each tick links orgOrigin to
' orgDestination when both are set, colours the link by its branch, clears both and then disables
' tmrDiagram. Two settings handlers write a default table name into a text box, which raises that
' box's TextChanged handler and stores the name in gConfiguration.
Imports JalraTec.clsIcons
Imports JalraTec.clsWorkflow
Imports JalraTec.modCommonAll
Imports JalraTec.modManagerCommon
Imports LidorSystems.IntegralUI
Imports LidorSystems.IntegralUI.Lists
Imports LidorSystems.IntegralUI.Style
Imports MindFusion.Diagramming
Imports MindFusion.Drawing

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Main menu strip"

    ''' <summary>
    ''' Disables every selected workflow and recolours its list item: light blue when the workflow
    ''' is shared, pale red otherwise. The item's content is then rebuilt from the workflow and from
    ''' whether tsMainFileQueues is checked.
    ''' </summary>
    Private Sub cmWorkflowsDisable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmWorkflowsDisable.Click
        Dim tmpColor As Color
        Dim recWorkflow As clsWorkflow

        For Each recItem As ListBoxItem In lbWorkflows.SelectedItems
            recWorkflow = SelectWorkflow(recItem.Key)
            recWorkflow.Enabled = enumEnabled.eDisabled
            If recWorkflow.isShared Then
                tmpColor = Color.LightSkyBlue
            Else
                tmpColor = ColorTranslator.FromHtml("#F0C0C0")
            End If
            ' All four states get the same colour, so the item keeps it when selected, focused or
            ' hovered. DirectCast throws if a style is not a BackgroundStyle.
            DirectCast(recItem.NormalStyle, BackgroundStyle).BackColor = tmpColor
            DirectCast(recItem.SelectedStyle, BackgroundStyle).BackColor = tmpColor
            DirectCast(recItem.FocusedStyle, BackgroundStyle).BackColor = tmpColor
            DirectCast(recItem.HoverStyle, BackgroundStyle).BackColor = tmpColor
            ' The content is rebuilt so the item reflects the workflow's new Enabled value.
            recItem.Content = CreateItemContent(recWorkflow, tsMainFileQueues.Checked)
        Next
        ' Called once after the loop, even when nothing was selected.
        gDocument.Changed()
    End Sub

    ''' <summary>
    ''' The toolbar's Open and the instance bar's "Open Inifile" browse for an ini file, as
    ''' File > Open does.
    ''' </summary>
    Private Sub tsMainOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMainOpen.Click, cmInstanceOpenini.Click
        SelectDaemonPage(0)
    End Sub

#End Region

#Region "Diagrams"

    ''' <summary>
    ''' Clicking a link hides the workflow menu's node entries and separators and disables Copy and
    ''' Cut. Nothing in this handler shows them again.
    ''' </summary>
    Private Sub diaWorkflow_LinkClicked(ByVal sender As Object, ByVal e As MindFusion.Diagramming.LinkEventArgs) Handles diaWorkflow.LinkClicked
        mnuWorkflowEnable.Visible = False
        mnuWorkflowDisable.Visible = False
        mnuEditCopy.Enabled = False
        mnuEditCut.Enabled = False
        mnuWorkflowSP3.Visible = False
        cmDiagramColor.Visible = False
        cmDiagramAlignment.Visible = False
        mnuWorkflowProperties.Visible = False
        mnuWorkflowSP1.Visible = False
        mnuWorkflowSP2.Visible = False
        mnuWorkflowArrangeFromHere.Visible = False
        mnuWorkflowEditComment.Visible = False
    End Sub

#End Region

#Region "Diagram scripting"

#Region "Script info"

    Private Sub rtWorkflowInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtWorkflowInfo.LostFocus
        ' The text is stored only when the box loses focus. With no workflow selected, the edit is
        ' dropped.
        If gSelectedWorkflow IsNot Nothing Then gSelectedWorkflow.ScriptInfo = rtWorkflowInfo.Text
    End Sub

#End Region

#Region "Managing databases"

    Private Sub mnuOptionsManageDatabases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsManageDatabases.Click
        ' The dialog is shown modally, the same as the toolbar's preset-databases button.
        frmManageDatabases.ShowDialog()
    End Sub

    Private Sub tsWorkflowPresetDatabases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsWorkflowPresetDatabases.Click
        frmManageDatabases.ShowDialog()
    End Sub

#End Region

#Region "Querying"

    Private Sub tsWorkflowQueryDatabase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsWorkflowQueryDatabase.Click
        ' garrData is cleared first so the dialog starts with no earlier result. Disposing the
        ' default form instance makes ShowDialog create a fresh one, so no state from a previous
        ' query carries over.
        garrData = Nothing
        frmCommandQueryDatabase.Dispose()
        frmCommandQueryDatabase.ShowDialog()
    End Sub

    Private Sub mnuOptionsQueryDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsQueryDatabase.Click
        ' Same sequence as the toolbar's query button: clear garrData, dispose the default
        ' instance, then show a new one.
        garrData = Nothing
        frmCommandQueryDatabase.Dispose()
        frmCommandQueryDatabase.ShowDialog()
    End Sub

#End Region

#Region "Timer"

    Private Sub tmrDiagram_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrDiagram.Tick
        Dim tmpLink As DiagramLink

        ' Nothing is linked unless gStartup is true, but the timer is stopped in either case.
        If gStartup Then
            If orgOrigin IsNot Nothing And orgDestination IsNot Nothing Then
                tmpLink = diaWorkflow.Factory.CreateDiagramLink(orgOrigin, orgDestination)
                ' HyperLink carries the branch of an OnCondition link. With no other outgoing link
                ' listed, the new one is True; otherwise it takes the opposite of the first listed
                ' link. If that link is neither "T" nor "F", the new link keeps its default colour
                ' and labels.
                If orgOrigin.Command = "OnCondition" Then
                    ' CreateDiagramLink has already added the new link to the origin's outgoing
                    ' links, so a count of 1 means it is the only one. For example, if the origin
                    ' already has a "T" link, the count is 2, OutgoingLinks(0) is that "T" link,
                    ' and the new link becomes a red "F" link.
                    If orgOrigin.OutgoingLinks.Count <= 1 Then
                        tmpLink.Pen.Color = Color.Green
                        tmpLink.HyperLink = "T"
                        tmpLink.ToolTip = "True"
                    Else
                        Select Case DirectCast(orgOrigin.OutgoingLinks(0), DiagramLink).HyperLink
                            Case "T"
                                tmpLink.Pen.Color = Color.Red
                                tmpLink.HyperLink = "F"
                                tmpLink.ToolTip = "False"
                            Case "F"
                                tmpLink.Pen.Color = Color.Green
                                tmpLink.HyperLink = "T"
                                tmpLink.ToolTip = "True"
                        End Select
                    End If
                Else
                    ' A link from any other command is blue and has an empty HyperLink and
                    ' ToolTip.
                    tmpLink.Pen.Color = Color.Blue
                    tmpLink.HyperLink = ""
                    tmpLink.ToolTip = ""
                End If
                ' The arrowhead pen and the fill brush take the line's colour, so green, red and
                ' blue links are one colour throughout.
                tmpLink.HeadPen.Color = tmpLink.Pen.Color
                tmpLink.HeadShape = MindFusion.Diagramming.ArrowHead.StickArrow
                tmpLink.Brush = New SolidBrush(tmpLink.Pen.Color)
                ' Clearing both ends stops a later tick from creating a duplicate link between the
                ' same nodes.
                orgOrigin = Nothing
                orgDestination = Nothing
                gDocument.Changed()
            End If
        End If
        ' The timer stops after every tick, so each time it is enabled it handles at most one
        ' pending link.
        tmrDiagram.Enabled = False
    End Sub

#End Region

#End Region

#Region "Settings"

#Region "Remote logging"

    ''' <summary>
    ''' The configure button is usable only while pairing is on, and the flag is copied to
    ''' gConfiguration.Pairing.
    ''' </summary>
    Private Sub chkEnablePairing_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEnablePairing.CheckedChanged
        cmdConfigurePairing.Enabled = chkEnablePairing.Checked
        gConfiguration.Pairing = chkEnablePairing.Checked
        gDocument.Changed()
    End Sub

    Private Sub cmdConfigurePairing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigurePairing.Click
        ' Shows the pairing dialog modally, the same as Options > Configure pairing.
        frmPairing.ShowDialog()
    End Sub

    Private Sub mnuOptionsConfigurePairing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsConfigurePairing.Click
        frmPairing.ShowDialog()
    End Sub

#End Region

#Region "Style"

    Private Sub mnuStyle6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStyle6.Click
        ' Each style menu entry passes its own number to SetMainStyle.
        SetMainStyle(6)
    End Sub
    Private Sub mnuStyle8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStyle8.Click
        SetMainStyle(8)
    End Sub
    Private Sub mnuStyle7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStyle7.Click
        SetMainStyle(7)
    End Sub

#End Region

#Region "Preferences"

    ''' <summary>
    ''' ValidateWorkflows and the shared file read gConfiguration.Validation, so the box is copied
    ''' there.
    ''' </summary>
    Private Sub chkValidate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkValidate.CheckedChanged
        gConfiguration.Validation = chkValidate.Checked
        gDocument.Changed()
    End Sub

    Private Sub chkVerboseLogging_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVerboseLogging.CheckedChanged
        ' Only marks the document changed; the checkbox value is not copied anywhere by this
        ' handler.
        gDocument.Changed()
    End Sub

    ''' <summary>
    ''' Sets the revision back to 0; the next save that has changes counts on from there.
    ''' </summary>
    Private Sub cmdClearRevision_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearRevision.Click
        txtRevision.Text = "0"
        gDocument.Changed()
    End Sub

    Private Sub kbBrowseLogdir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kbBrowseLogdir.Click
        ' Any error in this routine is skipped and the next statement runs. An unusable path in
        ' SelectedPath therefore does not stop the dialog from opening.
        On Error Resume Next

        With FolderBrowserDialog
            ' With no directory entered, browsing starts at the Logging folder under the startup
            ' directory. txtLogDirectory_TextChanged copies the choice to gConfiguration.
            If txtLogDirectory.Text <> "" Then
                .SelectedPath = txtLogDirectory.Text
            Else
                .SelectedPath = gInfo.StartupDir & "\Logging"
            End If
            .Description = "Select the daemons' log directory..."

            ' On Cancel the text box keeps its current value.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtLogDirectory.Text = .SelectedPath
            End If

        End With
    End Sub

    ''' <summary>
    ''' A variable whose group is no longer in the group list cannot be shown in the group column.
    ''' The grid's own error dialog would come back at every repaint, so the cell stays blank
    ''' instead until a group is chosen; other errors are shown once.
    ''' </summary>
    Private Sub gridVariables_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles gridVariables.DataError, gridSharedVariables.DataError, gridVariableGroups.DataError
        e.ThrowException = False
        ' Context is a set of flags, so the test is bitwise. An error whose context includes
        ' Display stays silent even when other flags are also set, while commit or parse errors
        ' without Display show a message box.
        If (e.Context And DataGridViewDataErrorContexts.Display) = 0 Then
            MessageBox.Show(e.Exception.Message, "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "Database logging"

    Private Sub chkLog2Database_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLog2Database.CheckedChanged
        ' While gStartup is false the checkbox changes nothing: navLog2Database is not enabled or
        ' disabled and the configuration is not updated.
        If gStartup Then
            navLog2Database.Enabled = chkLog2Database.Checked
            gConfiguration.Log2Database = chkLog2Database.Checked
            ' Writing the default name raises txtLog2DatabaseTablename_TextChanged, which stores
            ' LOGGING in gConfiguration.LogTable. This happens whether the box was checked or
            ' unchecked.
            If txtLog2DatabaseTablename.Text = "" Then txtLog2DatabaseTablename.Text = "LOGGING"
            gDocument.Changed()
        End If
    End Sub

    Private Sub chkLogOnlineQueries_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkLogOnlineQueries.CheckedChanged
        If gStartup Then
            ' The label, picture and table-name box are enabled together with the checkbox.
            lblQueryLog.Enabled = chkLogOnlineQueries.Checked
            picQueryLogTablename.Enabled = chkLogOnlineQueries.Checked
            txtQueryLogTablename.Enabled = chkLogOnlineQueries.Checked
            gConfiguration.LogQueries = chkLogOnlineQueries.Checked
            ' As with the log table, the QUERYLOG default reaches gConfiguration.LogQueryTable
            ' through txtQueryLogTablename_TextChanged.
            If txtQueryLogTablename.Text = "" Then txtQueryLogTablename.Text = "QUERYLOG"
            gDocument.Changed()
        End If
    End Sub

    Private Sub picLog2DatabaseTablename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLog2DatabaseTablename.MouseDown
        ' The text box receives focus before the shared popup menu opens at the click point, which
        ' is given relative to the picture.
        txtLog2DatabaseTablename.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picQueryLogTablename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQueryLogTablename.MouseDown
        ' Same order as the log-table picture: focus the query-log table box, then show the popup.
        txtQueryLogTablename.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub txtLog2DatabaseTablename_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLog2DatabaseTablename.TextChanged
        If gStartup Then
            ' The text is stored as typed on every change, including when it is empty.
            gConfiguration.LogTable = txtLog2DatabaseTablename.Text
            gDocument.Changed()
        End If
    End Sub

    Private Sub chkOnlyLogErrors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnlyLogErrors.CheckedChanged
        If gStartup Then
            ' Stored only while gStartup is true, like the other database-logging settings.
            gConfiguration.LogErrors = chkOnlyLogErrors.Checked
            gDocument.Changed()
        End If
    End Sub

    Private Sub txtQueryLogTablename_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtQueryLogTablename.TextChanged
        If gStartup Then
            ' The name is stored on every change while gStartup is true, as with the logging table
            ' name.
            gConfiguration.LogQueryTable = txtQueryLogTablename.Text
            gDocument.Changed()
        End If
    End Sub

#End Region

#End Region

#Region "Printing"

    Private Sub tsMainPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMainPrint.Click
        ' The report option is set on the viewer's default instance before it is shown; File >
        ' Print uses the same sequence.
        frmReportViewer.lReportOption = "workflows"
        frmReportViewer.ShowDialog()
    End Sub

    Private Sub mnuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click
        frmReportViewer.lReportOption = "workflows"
        frmReportViewer.ShowDialog()
    End Sub

#End Region

#Region "Importing"

    Private Sub mnuFileImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImport.Click
        ' Opens the import dialog modally.
        frmImport.ShowDialog()
    End Sub

#End Region

End Class
