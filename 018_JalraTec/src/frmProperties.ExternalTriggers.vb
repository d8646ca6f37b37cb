' Handles the external-trigger settings on the properties form, where the selected navigator
' page's text names the trigger plug-in. Clicking setup passes SetupTrigger the stored settings
' only when they begin with that plug-in's name, and keeps a non-empty result in
' lTriggerProperties. UpdateTriggersProps splits that string on "]|[" and shows a copy in the
' property grid with any entry containing "_$PW$_" replaced by "{password}". It also fills the
' author, info and version labels from gTriggers. When a grid value changes, the string is rebuilt
' from the grid, but the name entry and masked entries are taken from the old string, so the real
' password is kept.
Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdSetupTrigger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetupTrigger.Click
        ' get the trigger's GUI...the main trigger call stores settings in a 
        ' delimited string called lTriggerProperties whose first entry is the
        ' name of the trigger plug-in the settings belong to
        Dim lReturnValue As String = ""
        '# Initialise existing settings if not done so
        If lTriggerProperties = "" Then
            lReturnValue = SetupTrigger(navMain.SelectedPage.Text, "")
        Else
            ' Stored settings that do not start with this page's name belong to another plug-in,
            ' so the plug-in gets an empty string instead.
            If lTriggerProperties.StartsWith(navMain.SelectedPage.Text, StringComparison.Ordinal) Then
                lReturnValue = SetupTrigger(navMain.SelectedPage.Text, lTriggerProperties)
            Else
                lReturnValue = SetupTrigger(navMain.SelectedPage.Text, "")
            End If
        End If
        ' An empty result leaves both the stored string and the grid unchanged.
        If lReturnValue <> "" Then
            lTriggerProperties = lReturnValue
            UpdateTriggersProps()
        End If
    End Sub

    Private Sub UpdateTriggersProps()
        Dim iLoop As Integer
        Dim lSettings() As String
        lSettings = Split(lTriggerProperties, "]|[", -1, CompareMethod.Text)
        ' ensure the properties are for this current plug-in
        If lSettings(0) = navMain.SelectedPage.Text Then
            '#Hide password in the string array
            For iLoop = 0 To lSettings.Length - 1
                ' Only the grid's copy is masked; lTriggerProperties keeps the real value, which
                ' PropertyValueChanged copies back.
                If lSettings(iLoop).Contains("_$PW$_") Then lSettings(iLoop) = "{password}"
            Next
            TriggerProps.Settings = lSettings
            PropertyGridTrigger.SelectedObject = TriggerProps
            PropertyGridTrigger.Refresh()
            PropertyGridTrigger.SelectedGridItem.Expanded = True
        Else
            PropertyGridTrigger.SelectedObject = Nothing
            PropertyGridTrigger.Refresh()
        End If
        ' Tag is compared with the string "True"; any other value shows the unregistered label.
        If navMain.SelectedPage.Tag = "True" Then
            lblUnregged.Visible = False
        Else
            lblUnregged.Visible = True
        End If
        ' update the other properties of the trigger
        lblTriggerAuthor.Text = gTriggers(navMain.SelectedPage.Text).Author
        ' For example, an Info of "Mail:native" is shown as "Mail (native)", while "Mail" is shown
        ' as "Mail (3rd party)".
        If gTriggers(navMain.SelectedPage.Text).Info.ToString.Contains(":native") Then
            lblTriggerInfo.Text = Replace(gTriggers(navMain.SelectedPage.Text).Info, ":native", " (native)")
        Else
            lblTriggerInfo.Text = gTriggers(navMain.SelectedPage.Text).Info & " (3rd party)"
        End If
        lblTriggerVersion.Text = gTriggers(navMain.SelectedPage.Text).Version
    End Sub

    Private Sub PropertyGridTrigger_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles PropertyGridTrigger.PropertyValueChanged
        Dim lSettings As String()
        Dim iLoop As Integer
        lSettings = Split(lTriggerProperties, "]|[", -1, CompareMethod.Text)
        iLoop = 0
        ' Each entry, including the last, gets a trailing "]|[", so the rebuilt string splits with
        ' one extra empty entry at the end.
        lTriggerProperties = ""
        ' Old entries are read by the grid's index, so the grid must not hold more entries than
        ' the old split.
        For iLoop = 0 To TriggerProps.Settings.Length - 1
            If iLoop = 0 Or TriggerProps.Settings(iLoop) = "{password}" Then
                lTriggerProperties &= lSettings(iLoop) & "]|["
            Else
                lTriggerProperties &= TriggerProps.Settings(iLoop) & "]|["
            End If
        Next
    End Sub

End Class
