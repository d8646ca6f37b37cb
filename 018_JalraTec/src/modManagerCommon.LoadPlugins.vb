' Rebuilds the global plugin and category collections, plus the main form's small and large image
' lists, at startup. Built-in workflow commands are registered first, with icons taken from their
' command forms. Then each DLL in the Plugins folder whose name starts with the configured prefix
' is created through COM, and each of its modules is added as a separate command. Categories come
' from a fixed built-in list plus any new category an external module names, and categories
' without a command are then dropped. Images are keyed by command name and by "cat_" plus category
' name, and both collections are sorted last.
Partial Module modManagerCommon

#Region "procedures for simulating the configuration from file list"

    ''' <summary>
    ''' Any runtime error, such as a duplicate collection key or an unregistered COM class, jumps to
    ''' the handler, which only shows a message box, so the remaining steps are skipped and the
    ''' globals stay partly filled.
    ''' </summary>
    Private Sub LoadPlugins()
        On Error GoTo errorhandler

        Dim myPlugin As New clsPlugin
        Dim myCat As New clsCategory
        Dim Counter As Integer = 0

        ' Fresh collections replace the globals, so every call starts from empty rather than
        ' adding to an earlier load.
        gPlugins = New Collection
        gCategories = New Collection

        ' Clearing both image lists before re-adding keeps them in step with the rebuilt
        ' collections when this runs again.
        frmMain.ilSmall.Images.Clear()
        frmMain.ilLarge.Images.Clear()
        'add default image lists
        frmMain.ilLarge.Images.Add("library", frmLib.picPluginLibraryLarge.Image)
        frmMain.ilSmall.Images.Add("library", frmLib.picPluginLibrarySmall.Image)
        frmMain.ilLarge.Images.Add("start", frmLib.picWorkflowStartLarge.Image)
        frmMain.ilSmall.Images.Add("start", frmLib.picWorkflowStartSmall.Image)
        frmMain.ilLarge.Images.Add("missing", frmLib.picMissingLarge.Image)
        frmMain.ilSmall.Images.Add("missing", frmLib.picMissingSmall.Image)

        'add basic workflow plugins
        myPlugin = New clsPlugin
        ' Each built-in entry follows one pattern: its gPlugins key is the upper-cased command,
        ' also stored in MyKey, Category "Workflow" ties it to the built-in Workflow category,
        ' isInternal True keeps it out of the external category creation below, and its version is
        ' the host application's product version.
        myPlugin.Command = "CollectErrors"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandCollectErrors.picIconSmall.Image
        myPlugin.IconLarge = frmCommandCollectErrors.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        ' Collection.Add raises an error for a key already present, which jumps to the error
        ' handler, so a new built-in needs a command name not used by any other entry, including
        ' modules and DLL names added later from the Plugins folder.
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "DoWhile"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandDoWhile.picIconSmall.Image
        myPlugin.IconLarge = frmCommandDoWhile.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "ForkWorkflow"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandForkWorkflow.picIconSmall.Image
        myPlugin.IconLarge = frmCommandForkWorkflow.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "ForNext"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandForNext.picIconSmall.Image
        myPlugin.IconLarge = frmCommandForNext.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "IfThenElse"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandIfThenElse.picIconSmall.Image
        myPlugin.IconLarge = frmCommandIfThenElse.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "LoadConfig"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandLoadConfig.picIconSmall.Image
        myPlugin.IconLarge = frmCommandLoadConfig.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "LogControl"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandLogControl.picIconSmall.Image
        myPlugin.IconLarge = frmCommandLogControl.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "OnCondition"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandOnCondition.picIconSmall.Image
        myPlugin.IconLarge = frmCommandOnCondition.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "ErrorAction"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandErrorAction.picIconSmall.Image
        myPlugin.IconLarge = frmCommandErrorAction.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "Reschedule"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandReschedule.picIconSmall.Image
        myPlugin.IconLarge = frmCommandReschedule.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "RestartDaemon"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        ' RestartDaemon and StopDaemon take their icons from frmLib rather than from a command
        ' form of their own.
        myPlugin.IconSmall = frmLib.picIconSmallRestartDaemon.Image
        myPlugin.IconLarge = frmLib.picIconRestartDaemon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "SelectCase"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandSelectCase.picIconSmall.Image
        myPlugin.IconLarge = frmCommandSelectCase.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "StopDaemon"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmLib.picIconSmallStopDaemon.Image
        myPlugin.IconLarge = frmLib.picIconStopDaemon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "ForEach"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandForEach.picIconSmall.Image
        myPlugin.IconLarge = frmCommandForEach.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        myPlugin = New clsPlugin
        myPlugin.Command = "SetWorkflow"
        myPlugin.MyKey = myPlugin.Command.ToUpper
        myPlugin.Category = "Workflow"
        myPlugin.IconSmall = frmCommandSetWorkflow.picIconSmall.Image
        myPlugin.IconLarge = frmCommandSetWorkflow.picIcon.Image
        myPlugin.isInternal = True
        myPlugin.Version = Application.ProductVersion
        myPlugin.Info = "Core Plugin Pack:native"
        myPlugin.Author = "Example Software Ltd"
        myPlugin.Registered = True
        gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)

        ' The For loop removes at most one entry, then Continue Do restarts the scan from index 1
        ' because removal shifts later items down one place, and Exit Do is reached only after a
        ' full pass finds no unregistered entry. For example, with entries 1 to 4 where 2 and 4
        ' are unregistered, pass one removes 2, pass two removes the former 4 now at index 3, and
        ' pass three exits. Every built-in entry above is Registered, so nothing is removed at
        ' this point.
        Do While gConfiguration.HideUnregisteredPlugins = True
            'If you DO NOT want to display unregistered Plugins delete them from the list
            For Counter = 1 To gPlugins.Count
                If gPlugins(Counter).Registered = False Then
                    gPlugins.Remove(Counter)
                    Continue Do
                End If
            Next

            Exit Do
        Loop


        Dim PluginCollection() As String
        Dim PluginTemp As Object

        Dim Plugin As String

        'Add all plugins
        If IO.Directory.Exists(gInfo.StartupDir & "\Plugins") Then
            'if the directory exists first scan the directory for
            'dll´s...
            PluginCollection = IO.Directory.GetFiles(gInfo.StartupDir & "\Plugins", gInfo.PluginPrefix & "*.dll", IO.SearchOption.TopDirectoryOnly)

            'Now we have the collection add them individually
            For Each Plugin In PluginCollection
                ' The ProgID is the DLL file name without extension plus ".comClass", so a file
                ' Name.dll gives Name.comClass, and if that class is not registered for COM,
                ' CreateObject raises an error and the whole load ends in the handler. PluginTemp
                ' is late bound, so Init, ModCount, ModName and the other members are resolved at
                ' run time.
                PluginTemp = CreateObject(IO.Path.GetFileNameWithoutExtension(Plugin) & ".comClass")
                PluginTemp.Init() 'start the object

                'prepare plugin(s)
                myPlugin = New clsPlugin
                myPlugin.Registered = True

                'if the core object supports it get the plugin name
                'front-end version entirely depends on the developers
                If gConfiguration.HideUnregisteredPlugins = False Or (gConfiguration.HideUnregisteredPlugins And myPlugin.Registered) Then 'its a commercial
                    ' A second instance of the same COM class is kept in Control on a container
                    ' entry keyed by the upper-cased DLL name. Command and Category are not set
                    ' here, and the image pass skips entries with an empty Command while the
                    ' category pass skips empty categories.
                    myPlugin.Control = CreateObject(IO.Path.GetFileNameWithoutExtension(Plugin) & ".comClass")
                    myPlugin.isInternal = False
                    myPlugin.MyKey = IO.Path.GetFileNameWithoutExtension(Plugin).ToUpper
                    gPlugins.Add(myPlugin, IO.Path.GetFileNameWithoutExtension(Plugin).ToUpper)

                    ' ModCount, ModName and ModCat are used 1-based, and a plugin reporting
                    ' ModCount 0 contributes only the container entry.
                    For PluginCounter As Short = 1 To PluginTemp.ModCount
                        ' gInfo.Special is either "*", which accepts every module, or names each
                        ' wrapped in asterisks. For example, with "*Copy*Zip*" the module Zip
                        ' matches because "*Zip*" occurs in it, but Zi does not because "*Zi*"
                        ' does not, and String.Contains compares case-sensitively.
                        If gInfo.Special = "*" Or gInfo.Special.Contains("*" & PluginTemp.ModName(PluginCounter) & "*") Then
                            myPlugin = New clsPlugin
                            myPlugin.Registered = True
                            ' ControlName links each module entry back to its DLL, whose container
                            ' entry is keyed by the same name upper-cased.
                            myPlugin.ControlName = IO.Path.GetFileNameWithoutExtension(Plugin)
                            myPlugin.isInternal = False

                            'front-end versioning depends on the developers
                            'if there is none its an empty string. No row numbers!
                            myPlugin.Version = PluginTemp.Version
                            myPlugin.Info = PluginTemp.Info
                            myPlugin.Author = PluginTemp.Author
                            myPlugin.Category = PluginTemp.ModCat(PluginCounter)
                            myPlugin.Command = PluginTemp.ModName(PluginCounter)
                            ' All four icons are looked up by the module's command name in the
                            ' plugin's own image lists, so the plugin must key its icons by module
                            ' name.
                            myPlugin.IconSmall = PluginTemp.IconsSmall.Images.Item(myPlugin.Command)
                            myPlugin.IconLarge = PluginTemp.IconsLarge.Images.Item(myPlugin.Command)
                            myPlugin.CatIconSmall = PluginTemp.CatIconsSmall.Images.Item(myPlugin.Command)
                            myPlugin.CatIconLarge = PluginTemp.CatIconsLarge.Images.Item(myPlugin.Command)

                            myPlugin.MyKey = myPlugin.Command.ToUpper
                            ' Module commands share one key space with the built-ins and with DLL
                            ' container keys, so a clash raises a duplicate key error and ends the
                            ' load.
                            gPlugins.Add(myPlugin, myPlugin.Command.ToUpper)
                        End If

                        ' StartupBusyIndicator is called on every iteration of each long-running
                        ' loop in this routine, here once per module and once per DLL.
                        StartupBusyIndicator()
                    Next
                End If

                'shut down plugin
                PluginTemp = Nothing

                StartupBusyIndicator()
            Next
        End If

        'finally walk through the plugin collection once more to deliver images to the UI
        For Each myPlugin In gPlugins
            ' Only entries with a non-empty command get images, added under the command name in
            ' both lists so they line up with the default keys added earlier.
            If myPlugin.Command <> "" Then
                frmMain.ilSmall.Images.Add(myPlugin.Command, myPlugin.IconSmall)
                frmMain.ilLarge.Images.Add(myPlugin.Command, myPlugin.IconLarge)
            End If

            StartupBusyIndicator()
        Next

        'prepare default categories
        myCat = New clsCategory
        ' Built-in categories are always added, and those that end up with no command are removed
        ' again below. MyKey equals the name, but Add is called without a collection key, so
        ' categories are reached by index or by iteration.
        myCat.CategoryName = "Workflow"
        myCat.IconSmall = frmLib.picWorkflowSmall.Image
        myCat.IconLarge = frmLib.picWorkflowLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Database"
        myCat.IconSmall = frmLib.picDatabaseSmall.Image
        myCat.IconLarge = frmLib.picDatabaseLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "File"
        myCat.IconSmall = frmLib.picFileSmall.Image
        myCat.IconLarge = frmLib.picFileLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "FTP"
        myCat.IconSmall = frmLib.picFTPsmall.Image
        myCat.IconLarge = frmLib.picFTPlarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Mail"
        myCat.IconSmall = frmLib.picMailSmall.Image
        myCat.IconLarge = frmLib.picMailLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Network"
        myCat.IconSmall = frmLib.picNetworkSmall.Image
        myCat.IconLarge = frmLib.picNetworkLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "SecureFTP"
        myCat.IconSmall = frmLib.picsFTPsmall.Image
        myCat.IconLarge = frmLib.picsFTPlarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Tools"
        myCat.IconSmall = frmLib.picToolsSmall.Image
        myCat.IconLarge = frmLib.picToolsLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Windows"
        myCat.IconSmall = frmLib.picWindowsSmall.Image
        myCat.IconLarge = frmLib.picWindowsLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "Active Directory"
        myCat.IconSmall = frmLib.picADsmall.Image
        myCat.IconLarge = frmLib.picADlarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        myCat = New clsCategory
        myCat.CategoryName = "User Defined"
        myCat.IconSmall = frmLib.picUserDefSmall.Image
        myCat.IconLarge = frmLib.picUserDefLarge.Image
        myCat.MyKey = myCat.CategoryName
        gCategories.Add(myCat)

        'walk through the list of plugins
        'if a plugin uses a "new" category
        'that isn´t located internally create it
        'externally
        For Each myPlugin In gPlugins
            ' Only external entries with a non-empty category can introduce one, since VB treats a
            ' String compared with Nothing as empty. A category is created when catExists returns
            ' False for it, and it takes the category icons the plugin supplied under the module's
            ' command name.
            If myPlugin.isInternal = False And myPlugin.Category <> Nothing AndAlso catExists(myPlugin.Category) = False Then
                myCat = New clsCategory
                myCat.CategoryName = myPlugin.Category
                myCat.IconSmall = myPlugin.CatIconSmall
                myCat.IconLarge = myPlugin.CatIconLarge
                myCat.MyKey = myCat.CategoryName

                gCategories.Add(myCat)
            End If

            StartupBusyIndicator()
        Next

        'now delete resident cats that don´t contain any plugins
        For Counter = gCategories.Count To 1 Step -1
            Dim HasPlugin As Boolean = False

            For Each myPlugin In gPlugins
                ' A category is kept if at least one entry in gPlugins names it, and the inner
                ' scan stops at the first match.
                If myPlugin.Category = gCategories(Counter).CategoryName Then
                    HasPlugin = True
                    Exit For
                End If
            Next

            If HasPlugin = False Then gCategories.Remove(Counter)

            StartupBusyIndicator()
        Next

        'put all categories into image lists
        'if they´re not related to any command
        Dim Cats As String = "*"

        For Each myCat In gCategories
            ' Cats is a star-delimited list of names already given images, such as
            ' "*Workflow*File*", so each category name gets one pair of images even if it appears
            ' twice in gCategories. The "cat_" prefix keeps category keys apart from command keys
            ' of the same name.
            If Cats.Contains("*" & myCat.CategoryName & "*") = False Then
                frmMain.ilSmall.Images.Add("cat_" & myCat.CategoryName, myCat.IconSmall)
                frmMain.ilLarge.Images.Add("cat_" & myCat.CategoryName, myCat.IconLarge)
                Cats = Cats & myCat.CategoryName & "*"
            End If

            StartupBusyIndicator()
        Next

        'certain collections that are part of the configuration are now sorted 
        'properly
        SortCollection(gPlugins, "Command", True, "")
        SortCollection(gCategories, "CategoryName", True, "")

        Exit Sub

errorhandler:
        ' Err.Description carries the text of the failure that stopped the load, and no retry or
        ' cleanup follows.
        MessageBox.Show("ERROR in LoadPlugins: " & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
#End Region

End Module
