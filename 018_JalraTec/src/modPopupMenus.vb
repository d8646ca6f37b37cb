''' <summary>
''' Builds a context menu of placeholder tokens and types the chosen token into the focused control
''' by simulating keystrokes. ContextPopupMenu assembles fixed submenus for file, directory, date,
''' time, workflow, system and function tokens. It also adds submenus built from the globals
''' gVariables, gVariablesShared, gVarGroups, gDatabasePresets and gInfo.DBO, so the menu shows
''' their state when it is built and must be rebuilt to pick up later changes. Every leaf item is
''' wired to myContextMenu_Click, which sends the item's caption as keystrokes. GroupHasItems and
''' SharedGroupHasItems decide whether default-group variables get their own "Default" submenu or
''' sit directly under the variables menu.
''' </summary>
Module modPopupMenus

    ''' <summary>
    ''' Returns a new menu on each call, so each caller owns its own instance and handlers.
    ''' Top-level order is File, Directory, FileInfo, separator, the variable menus and their
    ''' separator, Date, Time, separator, Workflow, the optional database block, separator, System,
    ''' then Functions.
    ''' </summary>
    Friend Function ContextPopupMenu() As ContextMenuStrip
        ' Any run-time error while building jumps to Err_Handler, which shows the message and lets
        ' the function end without a Return, so the caller receives Nothing rather than a partial
        ' menu.
        On Error GoTo Err_Handler

        Dim myContextMenu		   As New ContextMenuStrip

        Dim miFile				  As New ToolStripMenuItem
        Dim miFile_Item			 As ToolStripMenuItem
        Dim miDir				   As New ToolStripMenuItem
        Dim miDir_Item			  As ToolStripMenuItem
        Dim miFileInfo			  As New ToolStripMenuItem
        Dim miFileInfo_Item		 As ToolStripMenuItem
        Dim miVars				  As New ToolStripMenuItem
        Dim miVars_Item			 As New ToolStripMenuItem
        Dim miDate				  As New ToolStripMenuItem
        Dim miDate_Item			 As New ToolStripMenuItem
        Dim miTime				  As New ToolStripMenuItem
        Dim miTime_Item			 As New ToolStripMenuItem
        Dim miDB				   As New ToolStripMenuItem
        Dim miDB_Item			  As New ToolStripMenuItem
        Dim miDBPre				As New ToolStripMenuItem
        Dim miDBPre_Item		   As New ToolStripMenuItem
        Dim miSys				  As New ToolStripMenuItem
        Dim miSys_Item			 As New ToolStripMenuItem
        Dim miFunc				 As New ToolStripMenuItem
        Dim miFunc_Item			As ToolStripMenuItem
        Dim miWF As New ToolStripMenuItem
        Dim miWF_Item As ToolStripMenuItem
        Dim miSep1				 As ToolStripSeparator
        Dim miSep2				 As ToolStripSeparator
        Dim gVarGroup			  As clsGroups
        Dim gVariable			  As clsVariable
        Dim mySubmenuList		  As String
        Dim mySubmenu			  As ToolStripMenuItem

        'file
        miSep1					  = New ToolStripSeparator

        ' mySubmenuList is a "*"-delimited record of group names that already have a submenu, and
        ' it starts as a lone delimiter. It is reset before each variable section, so the plain
        ' and shared menus track their groups separately.
        mySubmenuList			   = "*"
        ' Each leaf caption is the exact text that gets typed when the item is clicked. Submenu
        ' parents get no handler, so clicking a parent only opens its dropdown.
        miFile					  = New ToolStripMenuItem("File")
        miFile_Item				 = New ToolStripMenuItem("<ScanPathFilename>")
        miFile.DropDownItems.Add(miFile_Item)
        AddHandler miFile_Item.Click, AddressOf myContextMenu_Click
        miFile_Item				 = New ToolStripMenuItem("<Filename>")
        miFile.DropDownItems.Add(miFile_Item)
        AddHandler miFile_Item.Click, AddressOf myContextMenu_Click
        miFile_Item				 = New ToolStripMenuItem("<FilenameExt>")
        miFile.DropDownItems.Add(miFile_Item)
        AddHandler miFile_Item.Click, AddressOf myContextMenu_Click
        miFile_Item				 = New ToolStripMenuItem("<FilenameNoExt>")
        miFile.DropDownItems.Add(miFile_Item)
        AddHandler miFile_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miFile)

        'directory
        miDir					   = New ToolStripMenuItem("Directory")
        ' Directory tokens follow the same pattern as File: create the item, add it to the parent,
        ' then attach the shared click handler.
        miDir_Item				  = New ToolStripMenuItem("<ScanDir>")
        miDir.DropDownItems.Add(miDir_Item)
        AddHandler miDir_Item.Click, AddressOf myContextMenu_Click
        miDir_Item				  = New ToolStripMenuItem("<ScanPath>")
        miDir.DropDownItems.Add(miDir_Item)
        AddHandler miDir_Item.Click, AddressOf myContextMenu_Click
        miDir_Item				  = New ToolStripMenuItem("<SubDir>")
        miDir.DropDownItems.Add(miDir_Item)
        AddHandler miDir_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miDir)

        'file info
        miFileInfo				  = New ToolStripMenuItem("FileInfo")
        ' FileInfo tokens are fixed captions like the others. Nothing in this module checks them
        ' against any scan state.
        miFileInfo_Item			 = New ToolStripMenuItem("<FileSize>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<FileTimestamp>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<FileCreationDate>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<FileLastAccessed>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<FileLastWritten>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<FileOwner>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<CurrentFileNumber>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        miFileInfo_Item			 = New ToolStripMenuItem("<TotalFileNumber>")
        miFileInfo.DropDownItems.Add(miFileInfo_Item)
        AddHandler miFileInfo_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miFileInfo)

        'separator-bar
        miSep1					  = New ToolStripSeparator
        ' This separator is always added, even when no variable menus follow it.
        myContextMenu.Items.Add(miSep1)

        'variables
        If gVariables IsNot Nothing AndAlso gVariables.Count > 0 Then
            ' miVars is reused later for the shared menu. That is only safe because this instance
            ' is added to myContextMenu before it is replaced.
            miVars				   = New ToolStripMenuItem("Variables")
            'default group
            If GroupHasItems() Then
                mySubmenu			 = New ToolStripMenuItem("Default")
                For Each gVariable In gVariables
                    ' Only variables whose varGroup is exactly "Default" belong here. Named-group
                    ' variables are handled in the loop further down.
                    If gVariable.varGroup = "Default" Then
                        miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                        ' Read-only variables stay clickable and still insert their token. The
                        ' lock picture from frmLib only marks them visually.
                        If gVariable.varReadOnly Then ' read-only
                            miVars_Item.Image = frmLib.picLock.Image
                        End If
                        mySubmenu.DropDownItems.Add(miVars_Item)
                        AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                    End If
                Next
                ' The "Default" submenu is dropped when it would be empty. That happens when every
                ' variable belongs to a named group.
                If mySubmenu.DropDownItems.Count > 0 Then
                    miVars.DropDownItems.Add(mySubmenu)
                End If
            Else
                ' In this branch no named group has variables, so after this loop Variables holds
                ' only default-group tokens. The named-group pass below adds nothing.
                For Each gVariable In gVariables
                    If gVariable.varGroup = "Default" Then
                        miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                        If gVariable.varReadOnly Then ' read-only
                            miVars_Item.Image = frmLib.picLock.Image
                        End If
                        miVars.DropDownItems.Add(miVars_Item)
                        AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                    End If
                Next
            End If

            'custom (named) groups
            mySubmenuList		   = "*"
            ' With a single group there can be no named submenus, so this pass is skipped
            ' entirely.
            If gVarGroups.Count > 1 Then
                For Each gVarGroup In gVarGroups
                    If gVarGroup.varName <> "Default" Then
                        ' Skips a group name that already produced a submenu, so a name listed
                        ' twice in gVarGroups yields one submenu. Example: mySubmenuList "*"
                        ' becomes "*Paths*" after Paths is added, and a second Paths entry then
                        ' matches "*Paths*" and is ignored.
                        If Not mySubmenuList.Contains(String.Concat("*", gVarGroup.varName, "*")) Then
                            mySubmenu = New ToolStripMenuItem(gVarGroup.varName)
                            For Each gVariable In gVariables
                                If gVariable.varGroup = gVarGroup.varName Then
                                    miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                                    If gVariable.varReadOnly Then ' read-only
                                        miVars_Item.Image = frmLib.picLock.Image
                                    End If
                                    mySubmenu.DropDownItems.Add(miVars_Item)
                                    AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                                End If
                            Next
                            ' A group gets a submenu, and is recorded in mySubmenuList, only if at
                            ' least one variable matched it. Variables whose varGroup matches
                            ' neither "Default" nor any listed group appear nowhere in the menu.
                            If mySubmenu.DropDownItems.Count > 0 Then
                                miVars.DropDownItems.Add(mySubmenu)
                                mySubmenuList &= gVarGroup.varName & "*"
                            End If
                        End If
                    End If
                Next
            End If
            ' The menu is added even if every branch above left it without child items.
            myContextMenu.Items.Add(miVars)
        End If

        'shared variables
        If gVariablesShared IsNot Nothing AndAlso gVariablesShared.Count > 0 Then
            miVars				   = New ToolStripMenuItem("Shared Variables")
            'default group
            If SharedGroupHasItems() Then
                mySubmenu			 = New ToolStripMenuItem("Default")
                For Each gVariable In gVariablesShared
                    If gVariable.varGroup = "Default" Then
                        miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                        If gVariable.varReadOnly Then ' read-only
                            miVars_Item.Image = frmLib.picLock.Image
                        End If
                        mySubmenu.DropDownItems.Add(miVars_Item)
                        AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                    End If
                Next
                If mySubmenu.DropDownItems.Count > 0 Then
                    miVars.DropDownItems.Add(mySubmenu)
                End If
            Else
                For Each gVariable In gVariablesShared
                    If gVariable.varGroup = "Default" Then
                        miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                        If gVariable.varReadOnly Then ' read-only
                            miVars_Item.Image = frmLib.picLock.Image
                        End If
                        miVars.DropDownItems.Add(miVars_Item)
                        AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                    End If
                Next
            End If

            'custom (named) groups
            mySubmenuList		   = "*"
            If gVarGroups.Count > 1 Then
                For Each gVarGroup In gVarGroups
                    If gVarGroup.varName <> "Default" Then
                        ' Same duplicate-name guard as the plain variables. mySubmenuList was
                        ' reset just above, so groups already used by the plain menu can appear
                        ' again here.
                        If Not mySubmenuList.Contains(String.Concat("*", gVarGroup.varName, "*")) Then
                            mySubmenu = New ToolStripMenuItem(gVarGroup.varName)
                            For Each gVariable In gVariablesShared
                                If gVariable.varGroup = gVarGroup.varName Then
                                    miVars_Item = New ToolStripMenuItem(String.Concat("<", gVariable.varName, ">"))
                                    If gVariable.varReadOnly Then ' read-only
                                        miVars_Item.Image = frmLib.picLock.Image
                                    End If
                                    mySubmenu.DropDownItems.Add(miVars_Item)
                                    AddHandler miVars_Item.Click, AddressOf myContextMenu_Click
                                End If
                            Next
                            If mySubmenu.DropDownItems.Count > 0 Then
                                miVars.DropDownItems.Add(mySubmenu)
                                mySubmenuList &= gVarGroup.varName & "*"
                            End If
                        End If
                    End If
                Next
            End If
            myContextMenu.Items.Add(miVars)
        End If

        'separator-bar
        If Not gVariables Is Nothing Or Not gVariablesShared Is Nothing Then
            If (gVariables IsNot Nothing AndAlso gVariables.Count > 0) Or (gVariablesShared IsNot Nothing AndAlso gVariablesShared.Count > 0) Then
                miSep2				  = New ToolStripSeparator
                myContextMenu.Items.Add(miSep2)
            End If
        End If

        'date
        miDate					  = New ToolStripMenuItem("Date")
        ' Date and time captions are inserted as literal text. This module performs no date
        ' formatting.
        miDate_Item				 = New ToolStripMenuItem("<dd-mmm-yyyy>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<yyyy-mm-dd>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<ddmmyyyy>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<yyyymmdd>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<dd>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<mmm>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<date_mm>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<date_m>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<yyyy>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<yy>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<weeknum>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        miDate_Item				 = New ToolStripMenuItem("<DayOfWeek>")
        miDate.DropDownItems.Add(miDate_Item)
        AddHandler miDate_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miDate)

        'time
        miTime					  = New ToolStripMenuItem("Time")
        miTime_Item				 = New ToolStripMenuItem("<hh:mm:ss>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        miTime_Item				 = New ToolStripMenuItem("<hhmmss>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        miTime_Item				 = New ToolStripMenuItem("<hh>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        miTime_Item				 = New ToolStripMenuItem("<mm>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        miTime_Item				 = New ToolStripMenuItem("<ss>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        miTime_Item				 = New ToolStripMenuItem("<ms>")
        miTime.DropDownItems.Add(miTime_Item)
        AddHandler miTime_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miTime)

        'separator-bar
        miSep1					  = New ToolStripSeparator
        myContextMenu.Items.Add(miSep1)

        'workflow
        miWF					   = New ToolStripMenuItem("Workflow")
        miWF_Item				  = New ToolStripMenuItem("<WorkflowName>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				  = New ToolStripMenuItem("<WorkflowDescription>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				  = New ToolStripMenuItem("<WorkflowHotfolder>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<WorkflowLog>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<ParentWorkflow>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<RootWorkflow>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<ForNextValue>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<ForEachValue>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<ProcessedFilesWorkflow>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<WorkflowValue>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        miWF_Item				 = New ToolStripMenuItem("<WorkflowErrorCounter>")
        miWF.DropDownItems.Add(miWF_Item)
        AddHandler miWF_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miWF)

        'db
        If gInfo.DBO Then
            ' The separator, Database menu and Database Presets menu are built only when gInfo.DBO
            ' is true. Otherwise the menu goes straight to the system separator.
            miSep1				  = New ToolStripSeparator
            myContextMenu.Items.Add(miSep1)
            miDB					   = New ToolStripMenuItem("Database")
            ' The parts after "RS:" are typed literally as written, for the user to overwrite with
            ' real values.
            miDB_Item				  = New ToolStripMenuItem("<RS:READ:handle:column:recnum>")
            miDB.DropDownItems.Add(miDB_Item)
            AddHandler miDB_Item.Click, AddressOf myContextMenu_Click
            miDB_Item				  = New ToolStripMenuItem("<RS:RECORD:handle:separator>")
            miDB.DropDownItems.Add(miDB_Item)
            AddHandler miDB_Item.Click, AddressOf myContextMenu_Click
            miDB_Item				  = New ToolStripMenuItem("<RS:COUNT:handle>")
            miDB.DropDownItems.Add(miDB_Item)
            AddHandler miDB_Item.Click, AddressOf myContextMenu_Click
            miDB_Item				 = New ToolStripMenuItem("<DatabaseErrors>")
            miDB.DropDownItems.Add(miDB_Item)
            AddHandler miDB_Item.Click, AddressOf myContextMenu_Click
            myContextMenu.Items.Add(miDB)

            'dbPresets
            miDBPre				   = New ToolStripMenuItem("Database Presets")
            Dim myDbPreset As clsDBpreset
            ' Preset captions are the bare dbName values without angle brackets, so clicking one
            ' types just the name. An empty gDatabasePresets leaves the Database Presets menu with
            ' no children.
            For Each myDbPreset In gDatabasePresets
                miDBPre_Item		 = New ToolStripMenuItem(myDbPreset.dbName)
                miDBPre.DropDownItems.Add(miDBPre_Item)
                AddHandler miDBPre_Item.Click, AddressOf myContextMenu_Click
            Next
            myContextMenu.Items.Add(miDBPre)
        End If

        'system
        miSep1					  = New ToolStripSeparator
        myContextMenu.Items.Add(miSep1)
        ' System tokens are always present, whatever the variable and database settings are.
        miSys					   = New ToolStripMenuItem("System")
        miSys_Item				  = New ToolStripMenuItem("<ComputerName>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<DaemonInstance>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<CrLf>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<TAB>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<ErrorMessage>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<ErrorCommandID>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<ErrorCounter>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        miSys_Item				  = New ToolStripMenuItem("<ProcessedFilesCounter>")
        miSys.DropDownItems.Add(miSys_Item)
        AddHandler miSys_Item.Click, AddressOf myContextMenu_Click
        myContextMenu.Items.Add(miSys)

        'functions
        miFunc					  = New ToolStripMenuItem("Functions")

        'regex
        miFunc_Item = New ToolStripMenuItem("Regular Expression")
        miFunc.DropDownItems.Add(miFunc_Item)
        ' Function tokens list their parameter placeholders separated by the "¦" character and are
        ' nested two levels deep: Functions > category > token.
        Dim miFV_Item As ToolStripMenuItem = New ToolStripMenuItem("<RE_Test¦str¦expr¦opt>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<RE_Replace¦str¦expr¦replstr¦opt>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click

        'string
        miFunc_Item = New ToolStripMenuItem("String")
        miFunc.DropDownItems.Add(miFunc_Item)
        miFV_Item = New ToolStripMenuItem("<SF_Substring¦str¦start¦len>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Length¦str>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Left¦str¦len>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Right¦str¦len>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Trim¦str>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Uppercase¦str>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Lowercase¦str>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<SF_Format¦str¦format>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click

        'math
        miFunc_Item = New ToolStripMenuItem("Mathematical")
        miFunc.DropDownItems.Add(miFunc_Item)
        ' This caption contains "+", which myContextMenu_Click escapes so it is typed instead of
        ' being read as a Shift modifier.
        miFV_Item = New ToolStripMenuItem("<MF_Calculate¦val1+val2-val3...>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click

        'other
        miFunc_Item = New ToolStripMenuItem("Other")
        miFunc.DropDownItems.Add(miFunc_Item)
        ' The "Other" category ends the list. Function categories have no separators between them.
        miFV_Item = New ToolStripMenuItem("<OF_PID¦processname>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click
        miFV_Item = New ToolStripMenuItem("<OF_WFvalue¦workflowname¦commandsonly>")
        miFunc_Item.DropDownItems.Add(miFV_Item)
        AddHandler miFV_Item.Click, AddressOf myContextMenu_Click

        ' Functions is added last, so it always sits at the bottom of the menu.
        myContextMenu.Items.Add(miFunc)

        Return myContextMenu

' Reached only through the On Error jump, because the normal path returns just above.
Err_Handler:
        ' After the message box the function falls off its end, so the return value is Nothing and
        ' callers must handle that.
        MessageBox.Show(Err.Description, "ContextPopupMenu", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Shared handler for every leaf item in the menu. It relies on sender exposing a Text
    ''' property, which is resolved by late binding at run time because sender is typed as Object.
    ''' </summary>
    Public Sub myContextMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'use sendkeys to send selected keys to active control
        Dim myText As String = CStr(sender.Text)
        ' SendKeys treats + ^ % ~ ( ) { } [ ] as control characters. The regex wraps each one in
        ' braces so it is typed literally. Example: "<MF_Calculate¦val1+val2-val3...>" is sent as
        ' "<MF_Calculate¦val1{+}val2-val3...>", while "<hh:mm:ss>" and angle brackets pass through
        ' unchanged.
        SendKeys.Send(System.Text.RegularExpressions.Regex.Replace(myText, "[+^%~(){}\[\]]", "{$0}"))
    End Sub

    ''' <summary>
    ''' True when at least one group other than "Default" has a variable in gVariables. This drives
    ''' the submenu layout of the Variables menu.
    ''' </summary>
    Friend Function GroupHasItems() As Boolean
        ' A single group is taken to be only "Default", so there is nothing to split into named
        ' submenus and the search is skipped.
        If gVarGroups.Count = 1 Then
            Return False
        End If
        ' Stops at the first matching variable. The worst case scans every variable once for each
        ' named group.
        For Each gGroups In gVarGroups
            If gGroups.varName <> "Default" Then
                For Each gVariable In gVariables
                    If gVariable.varGroup = gGroups.varName Then
                        Return True
                    End If
                Next
            End If
        Next
        ' No named group has a variable, so default-group variables are listed flat under the
        ' parent menu.
        Return False
    End Function

    ''' <summary>
    ''' Same test as GroupHasItems but run against gVariablesShared. The group list is still the
    ''' shared gVarGroups.
    ''' </summary>
    Friend Function SharedGroupHasItems() As Boolean
        If gVarGroups.Count = 1 Then
            Return False
        End If
        For Each gGroups In gVarGroups
            If gGroups.varName <> "Default" Then
                ' gVariablesShared is only reached when ContextPopupMenu has already confirmed it
                ' exists and is not empty.
                For Each gVariable In gVariablesShared
                    If gVariable.varGroup = gGroups.varName Then
                        Return True
                    End If
                Next
            End If
        Next
        Return False
    End Function

End Module
