' Builds the setup for a select-case style command: a select value, seven case values that each
' run either a workflow or a plugin, a case-sensitivity flag, and an else branch that can be a
' workflow, a plugin or disabled. When OK is clicked, cmdOk_Click writes every setting into gData
' as fields that each end with "]|[", then sets DialogResult so the caller can read gData. The
' radio-button handlers switch which controls are enabled for each case. The Setup buttons pass
' per-case plugin options through SetupPlugin, and SetVarOptions holds those options, using slots
' 1 to 7 for the cases and slot 8 for else. Options are stored with "}|{" in place of "]|[" so
' each set fits inside one gData field.
Imports JalraTec.modManagerCommon

Partial Public Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Serializes the whole dialog into gData. For each of cases 1 to 7 it writes four fields: the
    ''' case text, the type token, then either the workflow name and commands-only flag, or the
    ''' stored options and plugin name. Example: select "x", case 1 "A", workflow "W", exit checked,
    ''' commands-only unchecked gives "x]|[A]|[WORKFLOW1]|[W]|[0]|[". The case-sensitive flag and
    ''' the else fields come after case 7, so any reader of gData must expect this exact field
    ''' order.
    ''' </summary>
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        ' Only the select value is required. Empty case texts are still written, so gData always
        ' has the same number of case fields.
        If txtSelect.Text = "" Then
            ErrorProvider1.SetError(txtSelect, "Value not configured!")
            Exit Sub
        Else
            ' Clears any error marker left from an earlier click that failed on an empty value.
            ErrorProvider1.SetError(txtSelect, "")
        End If
        ' Assigns rather than appends, so text from an earlier OK click or from elsewhere is
        ' replaced.
        gData = txtSelect.Text & "]|["
        gData &= txtCase1.Text & "]|["
        ' Any state other than the workflow option checked takes the plugin branch. Each case
        ' therefore always ends up as WORKFLOW or PLUGIN, and cases have no disabled state.
        If optWorkflows1.Checked = True Then
            gData &= "WORKFLOW"
            ' The exit flag is added straight onto the type token with no separator, so the field
            ' is read as "WORKFLOW" or "WORKFLOW1".
            If chkExit1.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows1.Text & "]|["
            ' The commands-only flag is written as "1" or "0", never as an empty string, so this
            ' field always has a value.
            If chkCommandsOnly1.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit1.Checked = True Then gData &= "1"
            ' In the plugin branch the options field comes before the plugin name, which is the
            ' reverse of the workflow branch where the name comes first. Because SetVarOptions is
            ' stored with "}|{", the options add exactly one field here. This is true even when a
            ' plugin's options contain several values.
            gData &= "]|[" & SetVarOptions(1) & "]|["
            gData &= cmbPlugins1.Text & "]|["

        End If
        ' Case 2 follows the same four-field layout as case 1 and reads its options from slot 2.
        gData &= txtCase2.Text & "]|["
        If optWorkflows2.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit2.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows2.Text & "]|["
            If chkCommandsOnly2.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit2.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(2) & "]|["
            gData &= cmbPlugins2.Text & "]|["
        End If
        ' Case 3 uses the same layout and reads its options from slot 3.
        gData &= txtCase3.Text & "]|["
        If optWorkflows3.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit3.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows3.Text & "]|["
            If chkCommandsOnly3.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit3.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(3) & "]|["
            gData &= cmbPlugins3.Text & "]|["
        End If
        ' Case 4 uses the same layout and reads its options from slot 4.
        gData &= txtCase4.Text & "]|["
        If optWorkflows4.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit4.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows4.Text & "]|["
            If chkCommandsOnly4.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit4.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(4) & "]|["
            gData &= cmbPlugins4.Text & "]|["
        End If
        ' Case 5 uses the same layout and reads its options from slot 5.
        gData &= txtCase5.Text & "]|["
        If optWorkflows5.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit5.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows5.Text & "]|["
            If chkCommandsOnly5.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit5.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(5) & "]|["
            gData &= cmbPlugins5.Text & "]|["
        End If
        ' Case 6 uses the same layout and reads its options from slot 6.
        gData &= txtCase6.Text & "]|["
        If optWorkflows6.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit6.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows6.Text & "]|["
            If chkCommandsOnly6.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit6.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(6) & "]|["
            gData &= cmbPlugins6.Text & "]|["
        End If
        ' Case 7 is the last case field group. The position of every later field depends on
        ' exactly seven groups coming before it.
        gData &= txtCase7.Text & "]|["
        If optWorkflows7.Checked = True Then
            gData &= "WORKFLOW"
            If chkExit7.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflows7.Text & "]|["
            If chkCommandsOnly7.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        Else
            gData &= "PLUGIN"
            If chkExit7.Checked = True Then gData &= "1"
            gData &= "]|[" & SetVarOptions(7) & "]|["
            gData &= cmbPlugins7.Text & "]|["
        End If
        ' A single flag for the whole command, written between the case groups and the else group.
        If chkCaseSensitive.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' The else branch has three outcomes, unlike the cases. Workflow and plugin each write
        ' three fields, while disabled writes only one. The total field count in gData therefore
        ' depends on the else choice.
        If optWorkflowsElse.Checked = True Then
            gData &= "WORKFLOW"
            If chkExitElse.Checked = True Then gData &= "1"
            gData &= "]|[" & cmbWorkflowsElse.Text & "]|["
            If chkCommandsOnlyElse.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
        ElseIf optPluginsElse.Checked = True Then
            gData &= "PLUGIN"
            If chkExitElse.Checked = True Then gData &= "1"
            ' Slot 8 holds the else branch's plugin options, kept apart from the seven case slots.
            gData &= "]|[" & SetVarOptions(8) & "]|["
            gData &= cmbPluginsElse.Text & "]|["
        Else
            gData &= "DISABLED]|["
        End If
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller, which then reads gData. The early Exit Sub above leaves the form open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Returns Cancel without touching gData, so the caller must not use gData after a cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' This handler and the one for optPlugins1 set the same states from both radios' Checked
    ''' values. CheckedChanged fires on both radios when the selection moves, and either handler
    ''' alone gives the same result. chkExit1 is not changed here, so it stays usable in both modes.
    ''' </summary>
    Private Sub optWorkflows1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows1.CheckedChanged
        picWorkflow1.Enabled = (optWorkflows1.Checked)
        cmbWorkflows1.Enabled = (optWorkflows1.Checked)
        chkCommandsOnly1.Enabled = (optWorkflows1.Checked)
        cmbPlugins1.Enabled = (optPlugins1.Checked)
        cmdSetup1.Enabled = (optPlugins1.Checked)
    End Sub

    Private Sub optPlugins1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins1.CheckedChanged
        picWorkflow1.Enabled = (optWorkflows1.Checked)
        cmbWorkflows1.Enabled = (optWorkflows1.Checked)
        chkCommandsOnly1.Enabled = (optWorkflows1.Checked)
        cmbPlugins1.Enabled = (optPlugins1.Checked)
        cmdSetup1.Enabled = (optPlugins1.Checked)
    End Sub

    ''' <summary>
    ''' A plugin must be chosen first. With an empty combo the click does nothing, and no empty name
    ''' is sent to SetupPlugin.
    ''' </summary>
    Private Sub cmdSetup1_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup1.Click
        If cmbPlugins1.Text <> "" Then
            ' Converts the stored "}|{" separators back to "]|[" before handing the current
            ' options to SetupPlugin. The plugin setup therefore receives and edits them in the
            ' normal field format.
            Dim sReturn As String = SetupPlugin(cmbPlugins1.Text, Replace(SetVarOptions(1), "}|{", "]|["))
            ' An empty return keeps the previous options, so closing the setup without a result
            ' does not erase them. Any non-empty result is stored back in the "}|{" form.
            If sReturn <> "" Then
                SetVarOptions(1) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A trailing asterisk on the navigation tab shows that this case has a value. The tab text is
    ''' kept in step on every edit, including edits that clear the box.
    ''' </summary>
    Private Sub txtCase1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase1.TextChanged
        If txtCase1.Text = "" Then
            navCase1.Text = "Case1"
        Else
            navCase1.Text = "Case1*"
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the workflow combo and clears its text selection before showing myPopup at
    ''' the click point on the picture box.
    ''' </summary>
    Private Sub picWorkflow1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflow1.MouseDown
        cmbWorkflows1.Focus()
        cmbWorkflows1.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Focuses the case text box, then shows myPopup at the click point.
    ''' </summary>
    Private Sub picCase1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase1.MouseDown
        txtCase1.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Case 2 enable and disable logic, the same as case 1. Its picture box is named picWorkflows2,
    ''' and this handler pair refers to it by that name.
    ''' </summary>
    Private Sub optWorkflows2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows2.CheckedChanged
        picWorkflows2.Enabled = (optWorkflows2.Checked)
        cmbWorkflows2.Enabled = (optWorkflows2.Checked)
        chkCommandsOnly2.Enabled = (optWorkflows2.Checked)
        cmbPlugins2.Enabled = (optPlugins2.Checked)
        cmdSetup2.Enabled = (optPlugins2.Checked)
    End Sub

    Private Sub optPlugins2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins2.CheckedChanged
        picWorkflows2.Enabled = (optWorkflows2.Checked)
        cmbWorkflows2.Enabled = (optWorkflows2.Checked)
        chkCommandsOnly2.Enabled = (optWorkflows2.Checked)
        cmbPlugins2.Enabled = (optPlugins2.Checked)
        cmdSetup2.Enabled = (optPlugins2.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip as case 1, using slot 2.
    ''' </summary>
    Private Sub cmdSetup2_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup2.Click
        If cmbPlugins2.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins2.Text, Replace(SetVarOptions(2), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(2) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same tab marker as case 1, for case 2.
    ''' </summary>
    Private Sub txtCase2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase2.TextChanged
        If txtCase2.Text = "" Then
            navCase2.Text = "Case2"
        Else
            navCase2.Text = "Case2*"
        End If
    End Sub

    Private Sub picWorkflow2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows2.MouseDown
        cmbWorkflows2.Focus()
        cmbWorkflows2.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picCase2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase2.MouseDown
        txtCase2.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Case 3 enable and disable logic, kept in step by both radio handlers.
    ''' </summary>
    Private Sub optWorkflows3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows3.CheckedChanged
        picWorkflows3.Enabled = (optWorkflows3.Checked)
        cmbWorkflows3.Enabled = (optWorkflows3.Checked)
        chkCommandsOnly3.Enabled = (optWorkflows3.Checked)
        cmbPlugins3.Enabled = (optPlugins3.Checked)
        cmdSetup3.Enabled = (optPlugins3.Checked)
    End Sub

    Private Sub optPlugins3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins3.CheckedChanged
        picWorkflows3.Enabled = (optWorkflows3.Checked)
        cmbWorkflows3.Enabled = (optWorkflows3.Checked)
        chkCommandsOnly3.Enabled = (optWorkflows3.Checked)
        cmbPlugins3.Enabled = (optPlugins3.Checked)
        cmdSetup3.Enabled = (optPlugins3.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip, using slot 3.
    ''' </summary>
    Private Sub cmdSetup3_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup3.Click
        If cmbPlugins3.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins3.Text, Replace(SetVarOptions(3), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(3) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub txtCase3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase3.TextChanged
        If txtCase3.Text = "" Then
            navCase3.Text = "Case3"
        Else
            navCase3.Text = "Case3*"
        End If
    End Sub

    Private Sub picWorkflow3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows3.MouseDown
        cmbWorkflows3.Focus()
        cmbWorkflows3.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picCase3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase3.MouseDown
        txtCase3.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Case 4 enable and disable logic, kept in step by both radio handlers.
    ''' </summary>
    Private Sub optWorkflows4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows4.CheckedChanged
        picWorkflows4.Enabled = (optWorkflows4.Checked)
        cmbWorkflows4.Enabled = (optWorkflows4.Checked)
        chkCommandsOnly4.Enabled = (optWorkflows4.Checked)
        cmbPlugins4.Enabled = (optPlugins4.Checked)
        cmdSetup4.Enabled = (optPlugins4.Checked)
    End Sub

    Private Sub optPlugins4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins4.CheckedChanged
        picWorkflows4.Enabled = (optWorkflows4.Checked)
        cmbWorkflows4.Enabled = (optWorkflows4.Checked)
        chkCommandsOnly4.Enabled = (optWorkflows4.Checked)
        cmbPlugins4.Enabled = (optPlugins4.Checked)
        cmdSetup4.Enabled = (optPlugins4.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip, using slot 4.
    ''' </summary>
    Private Sub cmdSetup4_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup4.Click
        If cmbPlugins4.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins4.Text, Replace(SetVarOptions(4), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(4) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub txtCase4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase4.TextChanged
        If txtCase4.Text = "" Then
            navCase4.Text = "Case4"
        Else
            navCase4.Text = "Case4*"
        End If
    End Sub

    Private Sub picWorkflow4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows4.MouseDown
        cmbWorkflows4.Focus()
        cmbWorkflows4.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub



    Private Sub picCase4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase4.MouseDown
        txtCase4.Focus()
        myPopup.Show(sender, e.Location)
    End Sub



    ''' <summary>
    ''' Case 5 enable and disable logic, kept in step by both radio handlers.
    ''' </summary>
    Private Sub optWorkflows5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows5.CheckedChanged
        picWorkflows5.Enabled = (optWorkflows5.Checked)
        cmbWorkflows5.Enabled = (optWorkflows5.Checked)
        chkCommandsOnly5.Enabled = (optWorkflows5.Checked)
        cmbPlugins5.Enabled = (optPlugins5.Checked)
        cmdSetup5.Enabled = (optPlugins5.Checked)
    End Sub

    Private Sub optPlugins5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins5.CheckedChanged
        picWorkflows5.Enabled = (optWorkflows5.Checked)
        cmbWorkflows5.Enabled = (optWorkflows5.Checked)
        chkCommandsOnly5.Enabled = (optWorkflows5.Checked)
        cmbPlugins5.Enabled = (optPlugins5.Checked)
        cmdSetup5.Enabled = (optPlugins5.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip, using slot 5.
    ''' </summary>
    Private Sub cmdSetup5_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup5.Click
        If cmbPlugins5.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins5.Text, Replace(SetVarOptions(5), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(5) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub txtCase5_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase5.TextChanged
        If txtCase5.Text = "" Then
            navCase5.Text = "Case5"
        Else
            navCase5.Text = "Case5*"
        End If
    End Sub

    Private Sub picWorkflow5_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows5.MouseDown
        cmbWorkflows5.Focus()
        cmbWorkflows5.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picCase5_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase5.MouseDown
        txtCase5.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Case 6 enable and disable logic, kept in step by both radio handlers.
    ''' </summary>
    Private Sub optWorkflows6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows6.CheckedChanged
        picWorkflows6.Enabled = (optWorkflows6.Checked)
        cmbWorkflows6.Enabled = (optWorkflows6.Checked)
        chkCommandsOnly6.Enabled = (optWorkflows6.Checked)
        cmbPlugins6.Enabled = (optPlugins6.Checked)
        cmdSetup6.Enabled = (optPlugins6.Checked)
    End Sub

    Private Sub optPlugins6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins6.CheckedChanged
        picWorkflows6.Enabled = (optWorkflows6.Checked)
        cmbWorkflows6.Enabled = (optWorkflows6.Checked)
        chkCommandsOnly6.Enabled = (optWorkflows6.Checked)
        cmbPlugins6.Enabled = (optPlugins6.Checked)
        cmdSetup6.Enabled = (optPlugins6.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip, using slot 6.
    ''' </summary>
    Private Sub cmdSetup6_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup6.Click
        If cmbPlugins6.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins6.Text, Replace(SetVarOptions(6), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(6) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub txtCase6_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase6.TextChanged
        If txtCase6.Text = "" Then
            navCase6.Text = "Case6"
        Else
            navCase6.Text = "Case6*"
        End If
    End Sub

    Private Sub picWorkflow6_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows6.MouseDown
        cmbWorkflows6.Focus()
        cmbWorkflows6.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picCase6_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase6.MouseDown
        txtCase6.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Case 7 enable and disable logic, kept in step by both radio handlers.
    ''' </summary>
    Private Sub optWorkflows7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflows7.CheckedChanged
        picWorkflows7.Enabled = (optWorkflows7.Checked)
        cmbWorkflows7.Enabled = (optWorkflows7.Checked)
        chkCommandsOnly7.Enabled = (optWorkflows7.Checked)
        cmbPlugins7.Enabled = (optPlugins7.Checked)
        cmdSetup7.Enabled = (optPlugins7.Checked)
    End Sub

    Private Sub optPlugins7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPlugins7.CheckedChanged
        picWorkflows7.Enabled = (optWorkflows7.Checked)
        cmbWorkflows7.Enabled = (optWorkflows7.Checked)
        chkCommandsOnly7.Enabled = (optWorkflows7.Checked)
        cmbPlugins7.Enabled = (optPlugins7.Checked)
        cmdSetup7.Enabled = (optPlugins7.Checked)
    End Sub

    ''' <summary>
    ''' Runs the same options round trip, using slot 7.
    ''' </summary>
    Private Sub cmdSetup7_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetup7.Click
        If cmbPlugins7.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPlugins7.Text, Replace(SetVarOptions(7), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(7) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub txtCase7_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCase7.TextChanged
        If txtCase7.Text = "" Then
            navCase7.Text = "Case7"
        Else
            navCase7.Text = "Case7*"
        End If
    End Sub

    Private Sub picWorkflow7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflows7.MouseDown
        cmbWorkflows7.Focus()
        cmbWorkflows7.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picCase7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picCase7.MouseDown
        txtCase7.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' For else, choosing workflow or plugin marks the tab with an asterisk. It also enables
    ''' chkExitElse again, because choosing disabled switches it off.
    ''' </summary>
    Private Sub optWorkflowsElse_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optWorkflowsElse.CheckedChanged
        navElse.Text = "Else*"
        picWorkflowsElse.Enabled = (optWorkflowsElse.Checked)
        cmbWorkflowsElse.Enabled = (optWorkflowsElse.Checked)
        chkCommandsOnlyElse.Enabled = (optWorkflowsElse.Checked)
        cmbPluginsElse.Enabled = (optPluginsElse.Checked)
        cmdSetupElse.Enabled = (optPluginsElse.Checked)
        chkExitElse.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as the workflow handler for else. Both run when the selection moves between the two
    ''' radios, so the final state matches whichever one is checked.
    ''' </summary>
    Private Sub optPluginsElse_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPluginsElse.CheckedChanged
        navElse.Text = "Else*"
        picWorkflowsElse.Enabled = (optWorkflowsElse.Checked)
        cmbWorkflowsElse.Enabled = (optWorkflowsElse.Checked)
        chkCommandsOnlyElse.Enabled = (optWorkflowsElse.Checked)
        cmbPluginsElse.Enabled = (optPluginsElse.Checked)
        cmdSetupElse.Enabled = (optPluginsElse.Checked)
        chkExitElse.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the same options round trip as the cases, using slot 8 for the else branch.
    ''' </summary>
    Private Sub cmdSetupElse_Click(sender As System.Object, e As System.EventArgs) Handles cmdSetupElse.Click
        If cmbPluginsElse.Text <> "" Then
            Dim sReturn As String = SetupPlugin(cmbPluginsElse.Text, Replace(SetVarOptions(8), "}|{", "]|["))
            If sReturn <> "" Then
                SetVarOptions(8) = Replace(sReturn, "]|[", "}|{")
            End If
        End If
    End Sub

    Private Sub picWorkflowElse_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picWorkflowsElse.MouseDown
        cmbWorkflowsElse.Focus()
        cmbWorkflowsElse.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Choosing disabled turns off every else control, including the exit check, and removes the
    ''' tab asterisk. This matches cmdOk_Click writing only the single DISABLED field in that state.
    ''' </summary>
    Private Sub optElseNothing_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optElseDisabled.CheckedChanged
        navElse.Text = "Else"
        picWorkflowsElse.Enabled = False
        cmbWorkflowsElse.Enabled = False
        chkCommandsOnlyElse.Enabled = False
        cmbPluginsElse.Enabled = False
        cmdSetupElse.Enabled = False
        chkExitElse.Enabled = False
    End Sub

    ''' <summary>
    ''' Focuses the select text box, then shows myPopup at the click point.
    ''' </summary>
    Private Sub picSelect_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSelect.MouseDown
        txtSelect.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    '----Reset Plugin SetVarOptions when plugin is being changed to prevent overwriting options
    Private Sub cmbPlugins1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins1.SelectedIndexChanged
        ' Clears slot 1 so that the next Setup click starts from empty options instead of passing
        ' another plugin's options to the new one. OK then writes an empty options field until
        ' Setup is run again.
        SetVarOptions(1) = ""
    End Sub

    Private Sub cmbPlugins2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins2.SelectedIndexChanged
        ' Same reset for case 2's plugin choice.
        SetVarOptions(2) = ""
    End Sub

    Private Sub cmbPlugins3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins3.SelectedIndexChanged
        ' Same reset for case 3's plugin choice.
        SetVarOptions(3) = ""
    End Sub

    Private Sub cmbPlugins4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins4.SelectedIndexChanged
        ' Same reset for case 4's plugin choice.
        SetVarOptions(4) = ""
    End Sub

    Private Sub cmbPlugins5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins5.SelectedIndexChanged
        ' Same reset for case 5's plugin choice.
        SetVarOptions(5) = ""
    End Sub

    Private Sub cmbPlugins6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins6.SelectedIndexChanged
        ' Same reset for case 6's plugin choice.
        SetVarOptions(6) = ""
    End Sub

    Private Sub cmbPlugins7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins7.SelectedIndexChanged
        ' Same reset for case 7's plugin choice. Slot 8, used by the else branch, has no handler
        ' of this kind here.
        SetVarOptions(7) = ""
    End Sub
End Class
