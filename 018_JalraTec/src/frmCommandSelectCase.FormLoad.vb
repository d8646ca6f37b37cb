' Fills the pick lists of a Select Case command editor and then restores a saved command from the
' global string array garrData into the form's controls. The form load handler adds workflow names
' and plugin commands to eight parallel pairs of combo boxes, one pair for each of seven cases
' plus the Else branch. It then walks garrData in a fixed layout: index 0 is the select
' expression, each case uses four slots, index 29 is case sensitivity, and 30 to 32 describe the
' Else branch. The lists are filled before any saved selection text is assigned to the combo
' boxes.
Partial Public Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'declare window
#Region "Windows"

#End Region

    ''' <summary>
    ''' Runs once when the form loads. Every combo box of one kind gets the same items in the same
    ''' order, so the lists for each case match.
    ''' </summary>
    Private Sub frmCommandSelectCase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Two passes over gWorkflows put non-shared workflows first and shared ones last.
        ' Separator entries are skipped in both passes. A workflow is never added twice, because
        ' isShared is either False or True.
        With Me
            'add items
            For Each GetWorkflows As clsWorkflow In gWorkflows
                'don't show shared
                If GetWorkflows.isShared = False Then
                    'hide separators
                    If GetWorkflows.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows1.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows2.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows3.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows4.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows5.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows6.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows7.Items.Add(GetWorkflows.Name)
                        .cmbWorkflowsElse.Items.Add(GetWorkflows.Name)
                    End If
                End If
            Next
            'show shared last
            For Each GetWorkflows As clsWorkflow In gWorkflows
                'don't show not shared
                If GetWorkflows.isShared = True Then
                    'hide separators
                    If GetWorkflows.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows1.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows2.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows3.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows4.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows5.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows6.Items.Add(GetWorkflows.Name)
                        .cmbWorkflows7.Items.Add(GetWorkflows.Name)
                        .cmbWorkflowsElse.Items.Add(GetWorkflows.Name)
                    End If
                End If
            Next
            ' Only plugins that are not internal and that have a non-empty Command are offered.
            ' The Command text, not a name, becomes the list item.
            For Each GetPlugins As clsPlugin In gPlugins
                'only get non-internal commands
                If GetPlugins.isInternal = False And GetPlugins.Command <> "" Then
                    .cmbPlugins1.Items.Add(GetPlugins.Command)
                    .cmbPlugins2.Items.Add(GetPlugins.Command)
                    .cmbPlugins3.Items.Add(GetPlugins.Command)
                    .cmbPlugins4.Items.Add(GetPlugins.Command)
                    .cmbPlugins5.Items.Add(GetPlugins.Command)
                    .cmbPlugins6.Items.Add(GetPlugins.Command)
                    .cmbPlugins7.Items.Add(GetPlugins.Command)
                    .cmbPluginsElse.Items.Add(GetPlugins.Command)
                End If
            Next
            'load data
            .txtSelect.Text = garrData(0)
            ' Case n (1 to 7) reads slots 4n-3 to 4n. The slots hold the case value, the action
            ' descriptor, then two fields whose meaning depends on the descriptor. Case 1
            ' therefore uses slots 1 to 4.
            .txtCase1.Text = garrData(1)
            ' An empty descriptor leaves this case's option buttons, combo boxes and exit box as
            ' the designer set them. A non-empty descriptor must be at least six characters long,
            ' because its first six are read.
            If garrData(2) <> "" Then
                ' A descriptor starting with "PLUGIN" selects the plugin branch. Any other
                ' non-empty descriptor is treated as a workflow.
                If garrData(2).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins1.Checked = True
                    ' For a plugin, the third slot goes to SetVarOptions for this case number and
                    ' the fourth becomes the plugin combo text.
                    SetVarOptions(1) = garrData(3)
                    .cmbPlugins1.Text = garrData(4)
                Else
                    ' For a workflow, the third slot is the workflow name. The fourth slot is
                    ' converted with CBool into the commands-only flag, so it must hold text that
                    ' VB can convert to Boolean.
                    .optWorkflows1.Checked = True
                    .cmbWorkflows1.Text = garrData(3)
                    .chkCommandsOnly1.Checked = CBool(garrData(4))
                End If
                'set exit option
                If IsNumeric(garrData(2).Substring(garrData(2).Length - 1, 1)) = True Then
                    ' Only the last character of the descriptor matters here. If it is a digit,
                    ' CBool turns it into the exit flag: "PLUGIN1" checks the box and "PLUGIN0"
                    ' clears it. A descriptor ending in a letter leaves the box unchanged.
                    Me.chkExit1.Checked = CBool(garrData(2).Substring(garrData(2).Length - 1, 1))
                End If
            End If
            ' Case 2 follows the same layout shifted by four: case value at 5, descriptor at 6,
            ' and fields at 7 and 8.
            .txtCase2.Text = garrData(5)
            If garrData(6) <> "" Then
                If garrData(6).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins2.Checked = True
                    SetVarOptions(2) = garrData(7)
                    .cmbPlugins2.Text = garrData(8)
                Else
                    .optWorkflows2.Checked = True
                    .cmbWorkflows2.Text = garrData(7)
                    .chkCommandsOnly2.Checked = CBool(garrData(8))
                End If
                'set exit option
                If IsNumeric(garrData(6).Substring(garrData(6).Length - 1, 1)) = True Then
                    Me.chkExit2.Checked = CBool(garrData(6).Substring(garrData(6).Length - 1, 1))
                End If
            End If
            .txtCase3.Text = garrData(9)
            If garrData(10) <> "" Then
                If garrData(10).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins3.Checked = True
                    SetVarOptions(3) = garrData(11)
                    .cmbPlugins3.Text = garrData(12)
                Else
                    .optWorkflows3.Checked = True
                    .cmbWorkflows3.Text = garrData(11)
                    .chkCommandsOnly3.Checked = CBool(garrData(12))
                End If
                'set exit option
                If IsNumeric(garrData(10).Substring(garrData(10).Length - 1, 1)) = True Then
                    Me.chkExit3.Checked = CBool(garrData(10).Substring(garrData(10).Length - 1, 1))
                End If
            End If
            .txtCase4.Text = garrData(13)
            If garrData(14) <> "" Then
                If garrData(14).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins4.Checked = True
                    SetVarOptions(4) = garrData(15)
                    .cmbPlugins4.Text = garrData(16)
                Else
                    .optWorkflows4.Checked = True
                    .cmbWorkflows4.Text = garrData(15)
                    .chkCommandsOnly4.Checked = CBool(garrData(16))
                End If
                'set exit option
                If IsNumeric(garrData(14).Substring(garrData(14).Length - 1, 1)) = True Then
                    Me.chkExit4.Checked = CBool(garrData(14).Substring(garrData(14).Length - 1, 1))
                End If
            End If
            .txtCase5.Text = garrData(17)
            If garrData(18) <> "" Then
                If garrData(18).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins5.Checked = True
                    SetVarOptions(5) = garrData(19)
                    .cmbPlugins5.Text = garrData(20)
                Else
                    .optWorkflows5.Checked = True
                    .cmbWorkflows5.Text = garrData(19)
                    .chkCommandsOnly5.Checked = CBool(garrData(20))
                End If
                'set exit option
                If IsNumeric(garrData(18).Substring(garrData(18).Length - 1, 1)) = True Then
                    Me.chkExit5.Checked = CBool(garrData(18).Substring(garrData(18).Length - 1, 1))
                End If
            End If
            .txtCase6.Text = garrData(21)
            If garrData(22) <> "" Then
                If garrData(22).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins6.Checked = True
                    SetVarOptions(6) = garrData(23)
                    .cmbPlugins6.Text = garrData(24)
                Else
                    .optWorkflows6.Checked = True
                    .cmbWorkflows6.Text = garrData(23)
                    .chkCommandsOnly6.Checked = CBool(garrData(24))
                End If
                'set exit option
                If IsNumeric(garrData(22).Substring(garrData(22).Length - 1, 1)) = True Then
                    Me.chkExit6.Checked = CBool(garrData(22).Substring(garrData(22).Length - 1, 1))
                End If
            End If
            .txtCase7.Text = garrData(25)
            If garrData(26) <> "" Then
                If garrData(26).Substring(0, 6) = "PLUGIN" Then
                    .optPlugins7.Checked = True
                    SetVarOptions(7) = garrData(27)
                    .cmbPlugins7.Text = garrData(28)
                Else
                    .optWorkflows7.Checked = True
                    .cmbWorkflows7.Text = garrData(27)
                    .chkCommandsOnly7.Checked = CBool(garrData(28))
                End If
                'set exit option
                If IsNumeric(garrData(26).Substring(garrData(26).Length - 1, 1)) = True Then
                    Me.chkExit7.Checked = CBool(garrData(26).Substring(garrData(26).Length - 1, 1))
                End If
            End If
            ' Slot 29 is applied only when non-empty. Otherwise the case-sensitive box keeps its
            ' designer state.
            If garrData(29) <> "" Then chkCaseSensitive.Checked = CBool(garrData(29))
            ' The Else branch has no case value, so its descriptor sits at 30, right after the
            ' case-sensitivity slot, with its two fields at 31 and 32.
            If garrData(30) <> "" Then
                ' "DISABLED" is matched as a whole string before the six-character prefix test, so
                ' it never reaches the plugin or workflow branches. Its last letter is not a
                ' digit, so it also leaves the Else exit box alone.
                If garrData(30) = "DISABLED" Then
                    .optElseDisabled.Checked = True
                Else
                    If garrData(30).Substring(0, 6) = "PLUGIN" Then
                        .optPluginsElse.Checked = True
                        ' The Else branch uses index 8 in SetVarOptions, after the seven case
                        ' indexes 1 to 7.
                        SetVarOptions(8) = garrData(31)
                        .cmbPluginsElse.Text = garrData(32)
                    Else
                        .optWorkflowsElse.Checked = True
                        .cmbWorkflowsElse.Text = garrData(31)
                        .chkCommandsOnlyElse.Checked = CBool(garrData(32))
                    End If
                End If
                'set exit option
                If IsNumeric(garrData(30).Substring(garrData(30).Length - 1, 1)) = True Then
                    ' This exit test runs for every non-empty Else descriptor, including
                    ' "DISABLED", and follows the same last-digit rule as the cases.
                    Me.chkExitElse.Checked = CBool(garrData(30).Substring(garrData(30).Length - 1, 1))
                End If
            End If

            ' The context popup menu is built last and stored in myPopup, after all saved values
            ' have been loaded.
            myPopup = ContextPopupMenu()
        End With
    End Sub

End Class
