' Builds the main form's workflow list box from gWorkflows and writes the list's order back into
' that collection. LoadWorkflows first sets each workflow's TriggerType from its Interval text. It
' then adds non-shared workflows and after them shared ones, numbering them as it goes.
' CreateItemContent reads that TriggerType to build each item's markup, so classification has to
' happen before items are built. Each item's Key is the Index given in the latest load.
' ReorderWorkflows turns those keys back into workflows in the displayed order, then calls
' LoadWorkflows again so IDs and Indexes follow the new order.
Imports LidorSystems.IntegralUI.Lists

Partial Module modManagerCommon
    #Region "Graphics related"

    ''' <summary>
    ''' When SelectName is given, the item whose workflow Name equals it becomes the selection; if
    ''' several workflows share that name, the last one added wins, which is a shared one if any
    ''' shared workflow matches.
    ''' </summary>
    Friend Sub LoadWorkflows(Optional ByVal SelectName As String = "")
        On Error GoTo LoadWorkflowsError

        Dim cWorkflow As clsWorkflow
        Dim mylistitem As New ListBoxItem
        Dim mySelected As New ListBoxItem
        Dim i As Integer
        Dim StepCount As Integer
        ' i numbers the visible IDs and StepCount numbers Index. Neither is reset between the
        ' non-shared and shared passes, so shared workflows always number after every non-shared
        ' one.
        i = 1
        StepCount = 1
        ' Order of the tests matters: "*FIXED*" and anything containing ":FIXED" are caught before
        ' the ":"/"-" tests, otherwise a value like "x:FIXED" would be classed as eTime. Traced:
        ' "hh:mm:ss" gives eTime, "DD-MM-YYYY" gives eDate, "DD-MM-YYYY:HH:MM:SS" has both
        ' characters and gives eDateTime, and text with neither character stays eNormal.
        For Each cWorkflow In gWorkflows
            ' Reset first so a workflow whose Interval no longer matches any pattern does not keep
            ' the type from an earlier load.
            cWorkflow.TriggerType = enumTriggerType.eNormal
            If cWorkflow.Interval = "*ON-STARTUP*" Then 'on startup
                cWorkflow.TriggerType = enumTriggerType.eStartup
                GoTo NextWorkflow
            Else
                If cWorkflow.Interval = "*ON-SHUTDOWN*" Then 'on shutdown
                    cWorkflow.TriggerType = enumTriggerType.eShutdown
                    GoTo NextWorkflow
                Else
                    If cWorkflow.Interval = "*FIXED*" OrElse cWorkflow.Interval.Contains(":FIXED") Then 'fixed
                        cWorkflow.TriggerType = enumTriggerType.eFixed
                        GoTo NextWorkflow
                    Else
                        If cWorkflow.Interval.Contains(":") Or cWorkflow.Interval.Contains("-") Then 'new interval might be "hh:mm:ss" , "DD-MM-YYYY" or "DD-MM-YYYY:HH:MM:SS"
                            If cWorkflow.Interval.Contains(":") And cWorkflow.Interval.Contains("-") Then
                                cWorkflow.TriggerType = enumTriggerType.eDateTime
                            Else
                                If cWorkflow.Interval.Contains("-") Then
                                    cWorkflow.TriggerType = enumTriggerType.eDate
                                Else
                                    If cWorkflow.Interval.Contains(":") Then
                                        cWorkflow.TriggerType = enumTriggerType.eTime
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
NextWorkflow:
            StartupBusyIndicator() 'check busy indicator
        Next cWorkflow

        ' Repainting is held off while the list is cleared and refilled, and resumed once every
        ' item is in.
        frmMain.lbWorkflows.SuspendUpdate()
        frmMain.lbWorkflows.Items.Clear()

        If gWorkflows.Count() > 0 Then
            For Each cWorkflow In gWorkflows

                If cWorkflow.isShared = False Then

                    ' UpperIndex is worked out again on every load, so it follows commands or
                    ' comments added since the last one.
                    cWorkflow.UpperIndex = GetUpperIndex(cWorkflow)
                    ' Separators get no ID, so the numbers shown in the list skip them. Index
                    ' still counts them, so Index is the 1-based position of the item in the list
                    ' box, and the Key below depends on that.
                    If Not (cWorkflow.Enabled = enumEnabled.eSeparator) Then
                        cWorkflow.ID = i
                        i = i + 1
                    End If
                    cWorkflow.Index = StepCount
                    StepCount = StepCount + 1

                    mylistitem = New ListBoxItem
                    mylistitem.StyleFromParent = False
                    CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.ControlColorStyle).BorderColor = Color.DarkBlue 'to avoid white on lightgreen select color
                    'Enable/Disable shared at the end of the setting color section
                    Select Case cWorkflow.Enabled
                        Case enumEnabled.eEnabled
                            CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorEnabled
                            CType(mylistitem.HoverStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorEnabled
                            CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorEnabledHL
                            CType(mylistitem.FocusedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorEnabledHL
                        Case enumEnabled.eDisabled
                            CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorDisabled
                            CType(mylistitem.HoverStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorDisabled
                            CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorDisabledHL
                            CType(mylistitem.FocusedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorDisabledHL
                        Case enumEnabled.eStandby
                            CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorStandby
                            CType(mylistitem.HoverStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorStandby
                            CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorStandbyHL
                            CType(mylistitem.FocusedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorStandbyHL
                        ' Separators get no background colour here; their markup comes from the
                        ' separator branch of CreateItemContent.
                        Case enumEnabled.eSeparator 'unused
                    End Select

                    CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).FillStyle = LidorSystems.IntegralUI.Style.FillStyle.ColorFill
                    ' When the file-queues menu item is checked, the content includes a queue
                    ' count for hotfolder workflows.
                    mylistitem.Content = CreateItemContent(cWorkflow, frmMain.tsMainFileQueues.Checked) 'this function returns text formatted to html ...
                    mylistitem.ToolTip = cWorkflow.Description
                    mylistitem.Key = cWorkflow.Index.ToString()
                    frmMain.lbWorkflows.Items.Add(CType(mylistitem, ListBoxItem))
                    If Not SelectName = "" Then
                        If cWorkflow.Name = SelectName Then
                            mySelected = mylistitem
                        End If
                    End If
                End If
                StartupBusyIndicator() 'check busy indicator
            Next
            ' Second pass for shared workflows. They share one colour pair whatever their enabled
            ' state, and their state is shown as text inside the item instead.
            For Each cWorkflow In gWorkflows
                If cWorkflow.isShared = True Then

                    cWorkflow.UpperIndex = GetUpperIndex(cWorkflow)
                    If Not (cWorkflow.Enabled = enumEnabled.eSeparator) Then
                        cWorkflow.ID = i
                        i = i + 1
                    End If
                    cWorkflow.Index = StepCount
                    StepCount = StepCount + 1


                    mylistitem = New ListBoxItem
                    mylistitem.StyleFromParent = False
                    CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.ControlColorStyle).BorderColor = Color.DarkBlue 'to avoid white on lightgreen select color
                    'Enable/Disable shared at the end of the setting color section
                    Select Case (cWorkflow.Enabled)
                        Case enumEnabled.eEnabled, enumEnabled.eDisabled, enumEnabled.eStandby
                            CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorShared
                            CType(mylistitem.HoverStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorShared
                            CType(mylistitem.SelectedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorSharedHL
                            CType(mylistitem.FocusedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = colorSharedHL
                        Case enumEnabled.eSeparator 'unused
                    End Select

                    CType(mylistitem.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).FillStyle = LidorSystems.IntegralUI.Style.FillStyle.ColorFill
                    mylistitem.Content = CreateItemContent(cWorkflow, frmMain.tsMainFileQueues.Checked) 'this function returns text formatted to html ...
                    mylistitem.ToolTip = cWorkflow.Description
                    mylistitem.Key = cWorkflow.Index.ToString()
                    frmMain.lbWorkflows.Items.Add(CType(mylistitem, ListBoxItem))
                    If Not SelectName = "" Then
                        If cWorkflow.Name = SelectName Then
                            mySelected = mylistitem
                        End If
                    End If
                End If
                StartupBusyIndicator() 'check busy indicator
            Next

            ' Inside this branch Count is always above zero, so this only tests whether a name was
            ' given. If no workflow matched it, mySelected is still the blank item made at its
            ' declaration, which was never added to the list.
            If Not (SelectName = "" And gWorkflows.Count() > 0) Then
                frmMain.lbWorkflows.SelectedItem = mySelected 'refresh selection
            End If
            ' Scrolls the list so the selected item, if there is one, is in view.
            If frmMain.lbWorkflows.SelectedItem IsNot Nothing Then frmMain.lbWorkflows.EnsureVisible(frmMain.lbWorkflows.SelectedItem.Index)

        Else
            ' With an empty collection the list stays cleared and LoadDiagram is called with
            ' Nothing.
            LoadDiagram(Nothing, True) 'no workflows?? should not ever happen
        End If
        frmMain.lbWorkflows.ResumeUpdate()
        Exit Sub

LoadWorkflowsError:
        MessageBox.Show(Err.Description, "LoadWorkflows", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Builds a two-row table of markup for one list item: ID, name, type or state, description and
    ''' queue count. Separators get a different layout with only the name and description.
    ''' </summary>
    Friend Function CreateItemContent(ByVal lWorkflow As clsWorkflow, Optional ByVal bGetQueueInfo As Boolean = False) As String
        On Error GoTo CreateItemContentError

        Dim mContent As String = String.Empty
        Dim cRed As String = "0"
        Dim cSize As Integer = 2
        Dim cSep As String, cInterval As String
        Dim state As String = ""
        Dim stateColor As String = ""
        Dim titleColor As String
        Dim descColor As String
        Dim intervalColor As String
        cSep = ""
        titleColor = "DarkBlue"
        cInterval = ""
        intervalColor = "Blue"
        Dim typeW As String = ""
        descColor = "#101010"


        ' state and stateColor give the word and colour used for the item's state; any Enabled
        ' value outside these four cases leaves both empty.
        Select Case (lWorkflow.Enabled)
            Case (enumEnabled.eDisabled)
                state = "disabled"
                stateColor = "Firebrick"
            Case (enumEnabled.eEnabled)
                state = "enabled"
                stateColor = "Green"
            Case (enumEnabled.eStandby)
                state = "standby"
                stateColor = "#808000"
            Case (enumEnabled.eSeparator) 'separator
                state = "separator"
                stateColor = "Purple"
        End Select

        ' Only enabled and disabled workflows get a type label. Standby and separator workflows,
        ' and eNormal triggers, leave typeW empty. For date and time triggers the raw Interval
        ' text is shown as it is.
        If ((lWorkflow.Enabled = enumEnabled.eEnabled) Or (lWorkflow.Enabled = enumEnabled.eDisabled)) Then
            Select Case (lWorkflow.TriggerType)
                Case (enumTriggerType.eStartup)
                    typeW = "Startup"
                Case (enumTriggerType.eShutdown)
                    typeW = "Shutdown"
                Case (enumTriggerType.eFixed)
                    typeW = "Fixed"
                Case (enumTriggerType.eDateTime), (enumTriggerType.eDate), (enumTriggerType.eTime)
                    typeW = lWorkflow.Interval
            End Select
        End If

        ' cSep colours the large ID number: dark blue for shared workflows, otherwise the state
        ' colour, so the number alone shows the state of a non-shared item.
        If lWorkflow.isShared = True Then
            cSep = titleColor
        Else
            cSep = stateColor
        End If

        'queue info
        If bGetQueueInfo = True AndAlso ((lWorkflow.Enabled = enumEnabled.eEnabled And lWorkflow.Trigger = enumTrigger.eHotfolder) Or (lWorkflow.Enabled = enumEnabled.eStandby And lWorkflow.Trigger = enumTrigger.eHotfolder)) Then
            ' The queue count is only worked out for hotfolder workflows that are enabled or on
            ' standby, and only when the caller asks for it. The count comes from GetNumFiles with
            ' the workflow's scan folder settings.
            cInterval = "Queue=" & GetNumFiles(lWorkflow.ScanDirectory, lWorkflow.IncludeSubdir, lWorkflow.DirectoryTrigger)
            If lWorkflow.DirectoryTrigger = True Then
                ' Purple marks a count taken for a workflow with DirectoryTrigger set.
                intervalColor = "Purple"
            End If
        End If

        ' Name and Description are encoded before they are joined in, so markup characters in them
        ' show as plain text.
        mContent = "<div><table width=""100%"" style=""align:middleleft"">"
        'comment
        If state = "separator" Then
            ' Separator rows show the name in brackets, centred in the state colour, with the
            ' description under it. They have no ID, type or queue cells.
            mContent += "<tr>" + _
                       "<td width=""100%"" style=""align:middlecenter"">" + _
                       "<font face=""Arial"" size=""9"" color=" + """" + stateColor + """>" + _
                       "<b>--[" + EncodeItemText(lWorkflow.Name) + "]--</b>" + "</font></td>"

            mContent += "</tr>"
            mContent += "<tr>" + _
            "<td style=""align:middleright"">" + _
            "<font face=""Arial"" size=""8"" color=" + """" + descColor + """>" + _
            EncodeItemText(lWorkflow.Description) + "</font>" + _
            "</td>"
            mContent += "</tr>"

        Else
            'squares
            If lWorkflow.isShared = True Then
                ' Shared items have their type in the lower-right cell, since the upper-right cell
                ' holds the state word. A queue count, when there is one, takes that cell instead
                ' of the type.
                If cInterval = "" Then
                    cInterval = typeW
                    intervalColor = descColor

                End If
                'squares order
                mContent += "<tr>"
                mContent += "<td rowspan=""2"" width=""25"">" + _
                "<font size=""10"" face=""Arial"" color=" + """" + cSep + """>" + _
                "<b>" + lWorkflow.ID.ToString + "</b>" + _
                "</font>" + _
                "</td>"

                mContent += "<td width=""100%""><font face=""Arial"" size=""10""><b>" + _
                         EncodeItemText(lWorkflow.Name) + _
                         "</b></font></td>"
                mContent += "<td style=""align:topright"">" + _
                            "<font face=""Arial"" size=""8"" color=" + """" + stateColor + """>" + _
                            "<b>" + state + "</b>" + _
                            "</font>" + _
                            "</td>"
                mContent += "</tr>"

                mContent += "<tr>"

                mContent += "<td><font face=""Arial"" size=""8"" color=" + """" + descColor + """>" + _
                            EncodeItemText(lWorkflow.Description) + _
                            "</font></td>"
                mContent += "<td style=""align=bottomright"">" + _
                            "<font face=""Arial"" size=""8"" color=" + """" + intervalColor + """>" + _
                            "<b>" + cInterval + "</b>" + _
                            "</font>" + _
                            "</td>"
                mContent += "</tr>"

            Else
                mContent += "<tr>"
                mContent += "<td rowspan=""2"" width=""25"">" + _
                "<font size=""10"" face=""Arial"" color=" + """" + cSep + """>" + _
                "<b>" + lWorkflow.ID.ToString + "</b>" + _
                "</font>" + _
                "</td>"

                ' Non-shared items show the type upper right and only the queue count lower right,
                ' so that cell is empty when no count was asked for.
                mContent += "<td width=""100%""><font face=""Arial"" size=""10""><b>" + _
                         EncodeItemText(lWorkflow.Name) + _
                         "</b></font></td>"
                mContent += "<td style=""align:topright"">" + _
                            "<font face=""Arial"" size=""8"" color=" + """" + descColor + """>" + _
                            "<b>" + typeW + "</b>" + _
                            "</font>" + _
                            "</td>"
                mContent += "</tr>"

                mContent += "<tr>"

                mContent += "<td><font face=""Arial"" size=""8"" color=" + """" + descColor + """>" + _
                            EncodeItemText(lWorkflow.Description) + _
                            "</font></td>"
                mContent += "<td style=""align=bottomright"">" + _
                            "<font face=""Arial"" size=""8"" color=" + """" + intervalColor + """>" + _
                            "<b>" + cInterval + "</b>" + _
                            "</font>" + _
                            "</td>"
                mContent += "</tr>"
            End If
        End If

        ' Closes the table opened before the branches, so every layout ends in well-formed markup.
        mContent = mContent + "</table></div>"
        Return mContent

CreateItemContentError:
        ' After the message the function ends without a Return, so the caller gets Nothing as the
        ' content.
        MessageBox.Show(Err.Description, "CreateItemContent", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function


    ''' <summary>
    ''' Rearrange workflows collection according to listbox order 
    ''' after a drag&amp;drop event on the Listbox
    ''' </summary>
    Friend Sub ReorderWorkflows()
        ' Rebuilds gWorkflows in the list box's current order and then reloads the list.
        On Error GoTo ReorderWorkflowsError
        Dim myCollection As New Collection
        Dim cWorkflow As clsWorkflow

        For Each mItem As ListBoxItem In frmMain.lbWorkflows.Items
            ' Each Key holds the Index string set by the last LoadWorkflows, which is the item's
            ' position at that load, not its position after the drag.
            cWorkflow = SelectWorkflow(CType(mItem.Key, Integer)) 'get index from the Key property
            myCollection.Add(cWorkflow)
        Next


        ' The new collection replaces gWorkflows as a whole, so it holds only workflows that had
        ' an item in the list.
        gWorkflows = myCollection 'replace master collection 
        ' Reloading renumbers ID and Index to the new order, so the Keys match positions again for
        ' the next reorder. gSelectedWorkflow must be set, or reading its Name raises an error and
        ' the message below is shown.
        LoadWorkflows(gSelectedWorkflow.Name) 'reload listbox and keep selector on gSelectedWorkflow after reordering..
        myCollection = Nothing
        ' Marks the document as changed so the new order is treated as an edit.
        gDocument.Changed()
        Exit Sub
ReorderWorkflowsError:
        MessageBox.Show(Err.Description, "ReorderWorkflows", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Returns one more than the highest command iTag or comment lIndex. For example, command tags
    ''' 3 and 7 and a comment index of 5 give 8; a workflow with no commands or comments gives 1.
    ''' </summary>
    Private Function GetUpperIndex(ByVal lWorkflow As clsWorkflow) As Integer
        On Error Resume Next

        GetUpperIndex = 1

        Dim iIndex As Integer = 0
        ' Commands are read 1-based, up to CommandsCounter.
        For i As Integer = 1 To lWorkflow.CommandsCounter
            If lWorkflow.Commands(i).iTag > iIndex Then iIndex = lWorkflow.Commands(i).iTag
        Next

        For Each aComment As CommentType In lWorkflow.Comments
            If aComment.lIndex > iIndex Then iIndex = aComment.lIndex
        Next
        iIndex += 1

        GetUpperIndex = iIndex

    End Function

    ''' <summary>
    ''' Escapes the characters that would be read as markup so names and descriptions show as plain
    ''' text. Nothing gives an empty string.
    ''' </summary>
    Friend Function EncodeItemText(ByVal sText As String) As String
        If sText Is Nothing Then Return String.Empty
        ' "&" is replaced first; done later, it would also escape the "&" of the entities just
        ' added. For example, "A<B & C" becomes "A&lt;B &amp; C".
        Return sText.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
    End Function
#End Region

End Module
