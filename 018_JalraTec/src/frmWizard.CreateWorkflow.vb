' Drives a wizard that builds a scheduled or hotfolder-triggered workflow from form inputs.
' Navigation handlers raise bContinue around each programmatic page change so that
' navMain_SelectedPageChanged does not hide the pages ahead. When a page change happens with
' bContinue False, every page after the selected one is hidden. The copy, move and purge pages
' pack their inputs into "]|["-separated Data strings on clsCommand objects in lCommands, either
' appending a new command or editing activeCommand in place, and the Setup* methods split the same
' strings back into the controls. The finish handler encodes the schedule as digit strings, copies
' lCommands into the workflow's Commands array, adds the workflow to gWorkflows, lays out and
' saves its diagram, and closes the form.
Imports ActiproSoftware.SyntaxEditor
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout
Imports LidorSystems.IntegralUI
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports LidorSystems.IntegralUI.Lists
Imports System.IO

Partial Public Class frmWizard
    Inherits KryptonForm

#Region "Create Workflow"

#Region "Finish Button"
    ''' <summary>
    ''' Validates the name, builds a new clsWorkflow from every wizard page and registers it; a
    ''' failed check returns before gWorkflows.Add, so nothing is added and the form stays open.
    ''' </summary>
    Private Sub KryptonButton11_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton11.Click

        ' An empty name flags txtName through ErrorProvider1 and stops; a filled one clears any
        ' earlier flag.
        If txtName.Text = "" Then
            ErrorProvider1.SetError(txtName, "Name not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtName, "")
        End If

        Dim lCommand As clsCommand
        Dim lWorkflow As New clsWorkflow
        Dim i As Int32

        ' WorkflowCheckName decides whether the name may be used; on False this handler only
        ' returns focus to the name box and sets no error itself.
        If Not WorkflowCheckName(txtName.Text) Then
            txtName.Focus()
            Exit Sub
        End If

        ' Scheduled is the default trigger; the hotfolder block further down overwrites it when
        ' optHotfolderYes is checked.
        lWorkflow.Trigger = enumTrigger.eScheduled
        lWorkflow.Enabled = enumEnabled.eEnabled


        'Interval
        If optInterval.Checked = True Then
            ' The ElseIf chain takes the first checked option in this order; if none is checked,
            ' Interval is not assigned here.
            lWorkflow.Interval = txtInterval.Text

        ElseIf optIntervalDaily.Checked = True Then
            lWorkflow.Interval = txtIntervalAt.Text

        ElseIf optIntervalStartup.Checked = True Then
            ' Startup and shutdown runs store fixed marker strings in Interval instead of a time.
            lWorkflow.Interval = "*ON-STARTUP*"

        ElseIf optIntervalShutdown.Checked = True Then
            lWorkflow.Interval = "*ON-SHUTDOWN*"
        End If

        'RunDays
        If chkMonday.Checked = True Then
            ' RunDays becomes a seven-character mask, Monday first, one digit per day: Monday and
            ' Friday checked gives 1000100.
            lWorkflow.RunDays = "1"
        Else
            lWorkflow.RunDays = "0"
        End If
        If chkTuesday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If
        If chkWednesday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If
        If chkThursday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If
        If chkFriday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If
        If chkSaturday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If
        If chkSunday.Checked = True Then
            lWorkflow.RunDays += "1"
        Else
            lWorkflow.RunDays += "0"
        End If

        'Add the start hour checkboxes
        If chk00.Checked = True Then
            ' RunTime becomes a 24-character mask where zero-based position n stands for
            ' chk0n/chkn; checking only chk08 and chk17 gives all zeros except ones at positions 8
            ' and 17.
            lWorkflow.RunTime = "1"
        Else
            lWorkflow.RunTime = "0"
        End If
        If chk01.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk02.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk03.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk04.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk05.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk06.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk07.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk08.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk09.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk10.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk11.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk12.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk13.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk14.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk15.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk16.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk17.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk18.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk19.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk20.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk21.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk22.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If
        If chk23.Checked = True Then
            lWorkflow.RunTime += "1"
        Else
            lWorkflow.RunTime += "0"
        End If


        'Hotfolder
        If optHotfolderYes.Checked = True Then
            ' Hotfolder mode replaces the scheduled trigger and records the folder, the subfolder
            ' flag and a file filter; the interval and masks set above are kept as well.
            lWorkflow.Trigger = enumTrigger.eHotfolder
            lWorkflow.ScanDirectory = txtHotfolder.Text
            lWorkflow.IncludeSubdir = chkIncludeSubdir.Checked

            ' The built-in filters use regular-expression syntax, the (?i:...) groups ignoring
            ' case, while a user filter is stored exactly as typed.
            If optFilterAll.Checked = True Then     'All
                lWorkflow.InputFilter = "."
            ElseIf optFilterText.Checked = True Then    'Text
                lWorkflow.InputFilter = "(?i:\.txt)"
            ElseIf optFilterImage.Checked = True Then 'Images
                lWorkflow.InputFilter = "(?i:\.jpg|\.jpeg|\.bmp|\.gif)"
            ElseIf optFilterUser.Checked = True Then   'User
                lWorkflow.InputFilter = txtFilter.Text
            End If

            ' The hotfolder step lets only numeric text through, so CInt does not throw here.
            lWorkflow.StableTimer = CInt(txtStabletime.Text)
        End If
        ' In this method CommandsCounter equals the highest filled index of Commands; slot 0 from
        ' the ReDim below is not filled, so real commands start at index 1.
        lWorkflow.CommandsCounter = 0

        'Commands
        ReDim lWorkflow.Commands(0)

        'Create Actions with a Command
        'Order is important here, otherwise the commands will not execute in the right order
        'ErrorAction
        If chkAddErrorAction.Checked = True Then
            ' Each append grows the array by one with ReDim Preserve and tags the command with its
            ' own index in iTag.
            lWorkflow.CommandsCounter += 1
            ReDim Preserve lWorkflow.Commands(lWorkflow.CommandsCounter)
            lWorkflow.Commands(lWorkflow.CommandsCounter).Command = "ErrorAction"
            lWorkflow.Commands(lWorkflow.CommandsCounter).Tooltip = ""
            lWorkflow.Commands(lWorkflow.CommandsCounter).iTag = lWorkflow.CommandsCounter
            ' This Data holds six separator-delimited fields, the first and last ABORT and the
            ' four between empty.
            lWorkflow.Commands(lWorkflow.CommandsCounter).Data = "ABORT]|[]|[]|[]|[]|[ABORT"
        End If

        'all other commands
        For Each lCommand In lCommands
            ' Commands are copied in lCommands order after the optional error action, so with the
            ' error action on, the first list command lands at index 2.
            lWorkflow.CommandsCounter += 1
            ReDim Preserve lWorkflow.Commands(lWorkflow.CommandsCounter)
            lWorkflow.Commands(lWorkflow.CommandsCounter).Command = lCommand.Command
            lWorkflow.Commands(lWorkflow.CommandsCounter).Tooltip = ""
            lWorkflow.Commands(lWorkflow.CommandsCounter).iTag = lWorkflow.CommandsCounter
            lWorkflow.Commands(lWorkflow.CommandsCounter).Data = lCommand.Data
        Next lCommand


        ' Chains the commands: entry i of WorkflowConnections links i-1 to i, and each diagram
        ' entry repeats i three times, so two commands append 0#1:1#2: and 1#1#1:2#2#2:; with no
        ' commands the loop does not run and both strings are left as they are.
        For i = 1 To lWorkflow.CommandsCounter
            lWorkflow.WorkflowConnections += (i - 1).ToString & "#" & i.ToString & ":"
            lWorkflow.WorkflowDiagram += i.ToString & "#" & i.ToString & "#" & i.ToString & ":"
        Next

        lWorkflow.Name = txtName.Text
        lWorkflow.Description = txtDescription.Text


        ' The workflow is registered and selected first; LoadDiagram then receives it,
        ' ArrangeDiagram lays it out top to bottom, and SaveDiagram runs only after the
        ' arrangement.
        gWorkflows.Add(lWorkflow)
        gSelectedWorkflow = lWorkflow

        LoadDiagram(lWorkflow, False)
        ArrangeDiagram(TreeLayoutDirections.TopToBottom, Nothing)
        SaveDiagram()

        ' LoadWorkflows is passed the new name and gDocument is marked changed before the wizard
        ' closes.
        LoadWorkflows(lWorkflow.Name)
        gDocument.Changed()

        Me.Close()

    End Sub
#End Region

#End Region

#Region "Welcome Page"

    ''' <summary>
    ''' Shows and selects the When page, then hides the welcome page and shows the wizard panel;
    ''' bContinue is not raised here, so if it is False the change handler hides the pages after
    ''' navWhen.
    ''' </summary>
    Private Sub KryptonButton16_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton16.Click

        navWhen.Visible = True
        navMain.SelectedPage = navWhen
        navWelcome.Visible = False
        panelWizard.Visible = True

    End Sub

    ''' <summary>
    ''' Closes the wizard from the welcome page without creating anything.
    ''' </summary>
    Private Sub KryptonButton17_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton17.Click

        Me.Close()

    End Sub

#End Region

#Region "When Page"

#Region "Hotfolder"

    ''' <summary>
    ''' Opens the shared FolderBrowserDialog1 at the current hotfolder unless the box is empty or
    ''' holds a placeholder containing &lt;; cancelling leaves the text unchanged.
    ''' </summary>
    Private Sub cmdBrowseHotfolder_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseHotfolder.Click

        Dim lBrowse As FolderBrowserDialog = FolderBrowserDialog1

        If txtHotfolder.Text <> "" And txtHotfolder.Text.Contains("<") = False Then lBrowse.SelectedPath = txtHotfolder.Text

        If lBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtHotfolder.Text = lBrowse.SelectedPath
        End If

        ' Clears only the local alias; FolderBrowserDialog1 itself keeps its SelectedPath for the
        ' next time it opens.
        lBrowse = Nothing

    End Sub

    ''' <summary>
    ''' Moves focus to the hotfolder box, then opens myPopup at the click point relative to the
    ''' clicked picture; the other pic*_MouseDown handlers follow the same pattern for their own
    ''' boxes.
    ''' </summary>
    Private Sub picHotfolder_MouseDown(sender As Object, e As MouseEventArgs) Handles picHotfolder.MouseDown

        txtHotfolder.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

#End Region

#Region "Buttons"

    Private Sub KryptonButton5_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton5.Click

        bContinue = True
        bContinue = False

    End Sub

    Private Sub KryptonButton7_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton7.Click

        bContinue = True
        bContinue = False

    End Sub

#End Region

#End Region

#Region "Copy Page"

#Region "Radiobutton"

    ''' <summary>
    ''' CheckedChanged runs on both check and uncheck, and this handler disables the source inputs
    ''' either way; only when KryptonRadioButton1 becomes checked does it fill in the
    ''' &lt;ScanPathFileName&gt; placeholder.
    ''' </summary>
    Private Sub KryptonRadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles KryptonRadioButton1.CheckedChanged

        picSourcefile.Enabled = False
        txtSourcefile.Enabled = False
        cmdBrowseSourcefile.Enabled = False
        If KryptonRadioButton1.Checked = True Then txtSourcefile.Text = "<ScanPathFileName>"
    End Sub

    ''' <summary>
    ''' Re-enables the source inputs but keeps any placeholder text, which the browse button then
    ''' skips when prefilling its dialog.
    ''' </summary>
    Private Sub KryptonRadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles KryptonRadioButton2.CheckedChanged

        picSourcefile.Enabled = True
        txtSourcefile.Enabled = True
        cmdBrowseSourcefile.Enabled = True

    End Sub

#End Region

#Region "Done Button"
    ''' <summary>
    ''' Closes the wizard; this handler turns nothing from the copy page into a command.
    ''' </summary>
    Private Sub KryptonButton12_Click(sender As Object, e As EventArgs) Handles KryptonButton12.Click

        Me.Close()

    End Sub
#End Region

#Region "Cancel Button"
    Private Sub KryptonButton14_Click(sender As Object, e As EventArgs) Handles KryptonButton14.Click

        Me.Close()

    End Sub
#End Region

#Region "Next Button"
    ''' <summary>
    ''' Checks the source, then the destination, stopping at the first empty one, then jumps
    ''' straight to Finalize with bContinue raised so the pages in between stay visible.
    ''' </summary>
    Private Sub KryptonButton13_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton13.Click

        'Validate
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If

        If txtDestination.Text = "" Then
            ErrorProvider1.SetError(txtDestination, "Destinationfile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDestination, "")
        End If

        bContinue = True
        navFinalize.Visible = True
        navMain.SelectedPage = navFinalize
        bContinue = False

    End Sub
#End Region

#Region "Actions Button"
    Private Sub KryptonButton18_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton18.Click

        Dim iPageIndex As Int32
        Dim iCount As Int32

        'Validate
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If

        If txtDestination.Text = "" Then
            ErrorProvider1.SetError(txtDestination, "Destinationfile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDestination, "")
        End If

        bContinue = True
        navMain.SelectedPage = navActions

        'Hide the Pages ahead of the selected Page
        iPageIndex = navMain.SelectedIndex + 1
        ' navActions was selected with bContinue True, so the change handler skipped its own
        ' hiding and this loop does it instead; SelectedIndex is read after the selection, so
        ' navActions itself stays visible.
        For iCount = iPageIndex To navMain.Pages.Count - 1
            navMain.Pages(iCount).Visible = False
        Next

        bContinue = False

    End Sub
#End Region

#Region "Properties Button"
    ''' <summary>
    ''' Packs the copy settings into the same four-field layout AddCopyFile uses, e.g.
    ''' source]|[dest]|[1]|[0 for overwrite on and auto-create off, and hands it to SetupPlugin.
    ''' </summary>
    Private Sub cmdCopyFileProps_Click(sender As System.Object, e As System.EventArgs) Handles cmdCopyFileProps.Click

        Dim sData As String = txtSourcefile.Text & "]|[" & txtDestination.Text & "]|["

        If chkOverwrite.Checked = True Then
            sData += "1]|["
        Else
            sData += "0]|["
        End If
        If chkAutoCreate.Checked = True Then
            sData += "1"
        Else
            sData += "0"
        End If

        sData = SetupPlugin("CopyFile", sData)

        ' An empty reply leaves the controls untouched; otherwise the fields are written back in
        ' the same order, with CBool turning 1 into True and 0 into False.
        If sData <> "" Then
            ' A limit of -1 keeps every field; a reply with fewer than four fields makes the
            ' indexing below throw.
            Dim aData() As String = Split(sData, "]|[", -1, CompareMethod.Text)
            txtSourcefile.Text = aData(0)
            txtDestination.Text = aData(1)
            chkOverwrite.Checked = CBool(aData(2))
            chkAutoCreate.Checked = CBool(aData(3))
        End If

    End Sub
#End Region

#End Region

#Region "Move Page"

#Region "Radiobutton"
    ''' <summary>
    ''' Mirrors the copy page's radio pair for the move source, with the same placeholder behavior.
    ''' </summary>
    Private Sub KryptonRadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles KryptonRadioButton4.CheckedChanged

        picMoveSource.Enabled = False
        txtMoveSource.Enabled = False
        cmdBrowseMoveSource.Enabled = False
        If KryptonRadioButton4.Checked = True Then txtMoveSource.Text = "<ScanPathFileName>"

    End Sub

    Private Sub KryptonRadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles KryptonRadioButton3.CheckedChanged

        picMoveSource.Enabled = True
        txtMoveSource.Enabled = True
        cmdBrowseMoveSource.Enabled = True

    End Sub
#End Region

#Region "Done Button"
    ''' <summary>
    ''' Validates like the copy page's Next button, then jumps to Finalize with the pages in between
    ''' left visible.
    ''' </summary>
    Private Sub KryptonButton15_Click(sender As Object, e As EventArgs) Handles KryptonButton15.Click

        'Validate
        If txtMoveSource.Text = "" Then
            ErrorProvider1.SetError(txtMoveSource, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtMoveSource, "")
        End If

        If txtMoveDest.Text = "" Then
            ErrorProvider1.SetError(txtMoveDest, "Destinationfile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtMoveDest, "")
        End If

        bContinue = True
        navFinalize.Visible = True
        navMain.SelectedPage = navFinalize
        bContinue = False

    End Sub
#End Region

#Region "Actions Button"
    ''' <summary>
    ''' Move-page counterpart of the copy page's Actions button: validate, select navActions, then
    ''' hide every page after it.
    ''' </summary>
    Private Sub KryptonButton19_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton19.Click

        Dim iPageIndex As Int32
        Dim iCount As Int32

        'Validate
        If txtMoveSource.Text = "" Then
            ErrorProvider1.SetError(txtMoveSource, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtMoveSource, "")
        End If

        If txtMoveDest.Text = "" Then
            ErrorProvider1.SetError(txtMoveDest, "Destinationfile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtMoveDest, "")
        End If

        bContinue = True
        navMain.SelectedPage = navActions

        'Hide the Pages ahead of the selected Page
        iPageIndex = navMain.SelectedIndex + 1
        For iCount = iPageIndex To navMain.Pages.Count - 1
            navMain.Pages(iCount).Visible = False
        Next

        bContinue = False

    End Sub
#End Region

#Region "Properties Button"
    ''' <summary>
    ''' Like the copy properties, but with a fifth flag from chkMoveNewer, so SetupPlugin receives
    ''' five fields and the write-back below reads five.
    ''' </summary>
    Private Sub cmdMoveFileProps_Click(sender As System.Object, e As System.EventArgs) Handles cmdMoveFileProps.Click

        Dim sData As String = txtMoveSource.Text & "]|[" & txtMoveDest.Text & "]|["

        If chkMoveOverwrite.Checked = True Then
            sData += "1]|["
        Else
            sData += "0]|["
        End If
        If chkMoveAutoCreate.Checked = True Then
            sData += "1]|["
        Else
            sData += "0]|["
        End If
        If chkMoveNewer.Checked = True Then
            sData += "1"
        Else
            sData += "0"
        End If

        sData = SetupPlugin("MoveFile", sData)

        If sData <> "" Then
            Dim aData() As String = Split(sData, "]|[", -1, CompareMethod.Text)
            txtMoveSource.Text = aData(0)
            txtMoveDest.Text = aData(1)
            chkMoveOverwrite.Checked = CBool(aData(2))
            chkMoveAutoCreate.Checked = CBool(aData(3))
            chkMoveNewer.Checked = CBool(aData(4))
        End If

    End Sub
#End Region

#End Region

#Region "What Page"

#Region "Copy File"

    Private Sub picMoveSource_MouseDown(sender As Object, e As MouseEventArgs) Handles picMoveSource.MouseDown

        txtMoveSource.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picMoveDest_MouseDown(sender As Object, e As MouseEventArgs) Handles picMoveDest.MouseDown

        txtMoveDest.Focus()
        myPopup.Show(CType(sender, Control), e.Location)

    End Sub

    ''' <summary>
    ''' OpenFileDialog1 is shared with cmdBrowseMoveSource_Click, so its FileName and the all-files
    ''' Filter carry over between the two buttons.
    ''' </summary>
    Private Sub cmdBrowseSourcefile_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseSourcefile.Click

        Dim lBrowse As OpenFileDialog = OpenFileDialog1

        'Show OPEN dialog
        If txtSourcefile.Text <> "" AndAlso txtSourcefile.Text.Contains("<") = False Then lBrowse.FileName = txtSourcefile.Text

        lBrowse.Filter = "All files (*.*)|*.*"

        If lBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSourcefile.Text = lBrowse.FileName
        End If

        lBrowse = Nothing

    End Sub

    Private Sub cmdBrowseMoveSource_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseMoveSource.Click

        Dim lBrowse As OpenFileDialog = OpenFileDialog1

        'Show OPEN dialog
        If txtMoveSource.Text <> "" AndAlso txtMoveSource.Text.Contains("<") = False Then lBrowse.FileName = txtMoveSource.Text

        lBrowse.Filter = "All files (*.*)|*.*"

        If lBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtMoveSource.Text = lBrowse.FileName
        End If

        lBrowse = Nothing

    End Sub

    ''' <summary>
    ''' Splits an existing destination into folder and file name so the save dialog opens in that
    ''' folder with the name filled in; SaveFileDialog1 is shared with the move destination button.
    ''' </summary>
    Private Sub cmdBrowseDestination_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseDestination.Click

        Dim lBrowse As SaveFileDialog = SaveFileDialog1

        'Show SaveAs dialog
        If txtDestination.Text <> "" And txtDestination.Text.Contains("<") = False Then
            lBrowse.InitialDirectory = IO.Path.GetDirectoryName(txtDestination.Text)
            lBrowse.FileName = IO.Path.GetFileName(txtDestination.Text)
        End If

        If lBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDestination.Text = lBrowse.FileName
        End If

        lBrowse = Nothing

    End Sub

    Private Sub cmdBrowseMoveDest_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseMoveDest.Click

        Dim lBrowse As SaveFileDialog = SaveFileDialog1

        'Show SaveAs dialog
        If txtMoveDest.Text <> "" And txtMoveDest.Text.Contains("<") = False Then
            lBrowse.InitialDirectory = IO.Path.GetDirectoryName(txtMoveDest.Text)
            lBrowse.FileName = IO.Path.GetFileName(txtMoveDest.Text)
        End If

        If lBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtMoveDest.Text = lBrowse.FileName
        End If

        lBrowse = Nothing

    End Sub

#End Region

#End Region

#Region "Commands"

    ''' <summary>
    ''' Shows a command in listCommands, labelled by CreateContent from its name and index and
    ''' tagged with the name, and makes the list and its label visible.
    ''' </summary>
    Private Sub AddListItem(lCommand As clsCommand)

        Dim lItem As New ListBoxItem

        lItem.Content = CreateContent(lCommand.Command, lCommand.Index.ToString)
        lItem.TagString = lCommand.Command

        listCommands.Items.Add(lItem)
        listCommands.Visible = True
        lblCommands.Visible = True

    End Sub

    ''' <summary>
    ''' Builds or updates a CopyFile command from the copy page; a new one is numbered one past the
    ''' current count, e.g. 3 when two already exist.
    ''' </summary>
    Private Sub AddCopyFile()

        Dim lCommand As New clsCommand

        ' IsNot Nothing requires clsCommand to be a reference type, so lCommand here is the same
        ' object already stored in lCommands; rewriting its Data edits that command, and no new
        ' list item is added.
        If activeCommand IsNot Nothing Then
            lCommand = activeCommand
        Else
            lCommand.Command = "CopyFile"
            lCommand.Index = lCommands.Count + 1
        End If

        ' The Data layout matches the properties string and SetupCopyFile's reader: source,
        ' destination, overwrite flag, auto-create flag.
        lCommand.Data = txtSourcefile.Text & "]|[" & txtDestination.Text & "]|["
        If chkOverwrite.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        If chkAutoCreate.Checked = True Then
            lCommand.Data += "1"
        Else
            lCommand.Data += "0"
        End If

        If activeCommand Is Nothing Then
            lCommands.Add(lCommand)
            AddListItem(lCommand)
        End If

    End Sub

    ''' <summary>
    ''' Move counterpart of AddCopyFile, with a fifth Data field for chkMoveNewer and the same
    ''' edit-in-place rule for activeCommand.
    ''' </summary>
    Private Sub AddMoveFile()

        Dim lCommand As New clsCommand

        If activeCommand IsNot Nothing Then
            lCommand = activeCommand
        Else
            lCommand.Command = "MoveFile"
            lCommand.Index = lCommands.Count + 1
        End If

        lCommand.Data = txtMoveSource.Text & "]|[" & txtMoveDest.Text & "]|["
        If chkMoveOverwrite.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        If chkMoveAutoCreate.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        If chkMoveNewer.Checked = True Then
            lCommand.Data += "1"
        Else
            lCommand.Data += "0"
        End If

        If activeCommand Is Nothing Then
            lCommands.Add(lCommand)
            AddListItem(lCommand)
        End If

    End Sub

    Private Sub AddPurgeFile()

        Dim lCommand As New clsCommand

        If activeCommand IsNot Nothing Then
            lCommand = activeCommand
        Else
            lCommand.Command = "PurgeFile"
            lCommand.Index = lCommands.Count + 1
        End If

        ' Purge Data holds the days, the folder, FILE or DIR, then the subfolder, hidden and empty
        ' flags; the trailing separators add three empty fields, nine in all, and SetupPurgeFile
        ' reads only the first six.
        lCommand.Data = txtPurgeDays.Text & "]|["
        lCommand.Data += txtSourcePurge.Text & "]|["
        ' DIR is written whenever optPurgeFile is unchecked, and SetupPurgeFile maps DIR back to
        ' optPurgeTree.
        If optPurgeFile.Checked = True Then
            lCommand.Data += "FILE]|["
        Else
            lCommand.Data += "DIR]|["
        End If
        If chkPurgeIncludeSubdir.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        If chkPurgeIncludeHidden.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        If chkPurgeEmpty.Checked = True Then
            lCommand.Data += "1]|["
        Else
            lCommand.Data += "0]|["
        End If
        lCommand.Data += "]|[]|["

        If activeCommand Is Nothing Then
            lCommands.Add(lCommand)
            AddListItem(lCommand)
        End If

    End Sub

    ''' <summary>
    ''' Loads activeCommand's Data into the copy page and opens it; activeCommand must be set, and
    ''' its Data must have at least four fields.
    ''' </summary>
    Private Sub SetupCopyFile()

        Dim aData() As String = Split(activeCommand.Data, "]|[", -1, CompareMethod.Text)

        txtSourcefile.Text = aData(0)
        txtDestination.Text = aData(1)
        chkOverwrite.Checked = CBool(aData(2))
        chkAutoCreate.Checked = CBool(aData(3))

        ' bContinue is raised while selecting navCopy so the change handler does not hide the
        ' pages ahead of it.
        bContinue = True
        navCopy.Visible = True
        navMain.SelectedPage = navCopy
        bContinue = False

    End Sub

    ''' <summary>
    ''' Same as SetupCopyFile for the move page, which needs five fields in Data.
    ''' </summary>
    Private Sub SetupMoveFile()

        Dim aData() As String = Split(activeCommand.Data, "]|[", -1, CompareMethod.Text)

        txtMoveSource.Text = aData(0)
        txtMoveDest.Text = aData(1)
        chkMoveOverwrite.Checked = CBool(aData(2))
        chkMoveAutoCreate.Checked = CBool(aData(3))
        chkMoveNewer.Checked = CBool(aData(4))

        bContinue = True
        navMove.Visible = True
        navMain.SelectedPage = navMove
        bContinue = False

    End Sub

    Private Sub SetupPurgeFile()

        Dim aData() As String = Split(activeCommand.Data, "]|[", -1, CompareMethod.Text)

        txtPurgeDays.Text = aData(0)
        txtSourcePurge.Text = aData(1)
        ' Any third field other than DIR, including FILE, selects optPurgeFile.
        If aData(2) = "DIR" Then
            optPurgeTree.Checked = True
        Else
            optPurgeFile.Checked = True
        End If
        chkPurgeIncludeSubdir.Checked = CBool(aData(3))
        chkPurgeIncludeHidden.Checked = CBool(aData(4))
        chkPurgeEmpty.Checked = CBool(aData(5))

        bContinue = True
        navPurge.Visible = True
        navMain.SelectedPage = navPurge
        bContinue = False

    End Sub

#End Region

#Region "Actions Page"

    ''' <summary>
    ''' Jumps from the actions page to Finalize without hiding the pages in between.
    ''' </summary>
    Private Sub cmdActionFinalize_Click(sender As System.Object, e As System.EventArgs) Handles cmdActionFinalize.Click

        bContinue = True
        navFinalize.Visible = True
        navMain.SelectedPage = navFinalize
        bContinue = False

    End Sub

#End Region

#Region "Finalize"

#Region "Navigation"

    ''' <summary>
    ''' Keeps the wizard linear: when bContinue is False, every page after the selected one is
    ''' hidden, so with five pages, selecting index 1 hides indices 2 to 4.
    ''' </summary>
    Private Sub navMain_SelectedPageChanged(sender As Object, e As System.EventArgs) Handles navMain.SelectedPageChanged

        Dim iPageIndex As Int32
        Dim iCount As Int32

        'Hide the Pages ahead of the selected Page
        If bContinue = False Then
            iPageIndex = navMain.SelectedIndex + 1
            For iCount = iPageIndex To navMain.Pages.Count - 1
                navMain.Pages(iCount).Visible = False
            Next
        End If

        ' The Finalize page is recognised by its Text, and its summary is refreshed from
        ' lCommands.Count on every visit, e.g. The workflow contains 2 command(s).
        If navMain.SelectedPage.Text = "Finalize" Then
            If lCommands.Count > 0 Then
                lblCommandsInfo.Text = "The workflow contains " & lCommands.Count.ToString & " command(s)."
            Else
                lblCommandsInfo.Text = "The workflow contains no commands yet."
            End If
        End If


    End Sub

#End Region

#End Region

End Class
