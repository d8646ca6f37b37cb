' Runs plugin and trigger setup dialogs, writes the configuration to disk, and refills the main
' form's tables from the global lists. SetupPlugin and SetupTrigger both follow the same path:
' initialize the control, push global state into it (variables, shared variables or database
' presets, plus a popup menu), open its properties dialog, then return its SetupData, or "" if it
' was canceled. ConfigurationSave saves diagrams, runs validations that can abort the save, then
' rewrites the instance file gInifile and the shared file under StartupDir\Config. Each writer is
' closed before Save2Ini writes the workflows belonging to that file. The Load subs clear a
' frmMain DataTable and rebuild it row by row from the matching global collection.
Option Explicit On

Imports System
Imports System.IO

Imports MindFusion.Common

Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.EffectsProvider

Imports MindFusion.Diagramming.WinForms

Imports ComponentFactory.Krypton
Imports ComponentFactory.Krypton.Toolkit
Imports LidorSystems.IntegralUI.Containers.TabControl
Imports LidorSystems.IntegralUI.Containers.Accordion

Partial Module modManagerCommon
	
	'main workflow
	
	'RoMode
	
	Function SetupPlugin(ByVal strCommand As String, ByVal pData As String) As String
		Dim ctlName As String
		Dim strRetValString As String
		
		' Any runtime error, such as a key missing from gPlugins, jumps to the label below, which
		' shows the error text and returns strRetValString.
		On Error GoTo ERR_TBButton_Click
		
		' A command counts as known only if frmMain.ilLarge holds an image under that key; an
		' unknown command returns "" before gPlugins is touched.
		If Not frmMain.ilLarge.Images.ContainsKey(strCommand) Then
			MessageBox.Show(strCommand & " is an unknown command!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return ""
		End If
		
		' gPlugins is looked up by command to get ControlName, and every later step works on the
		' entry keyed by that control name.
		ctlName = gPlugins(strCommand).ControlName
		
		' An unregistered plugin only triggers a warning; execution continues and its setup dialog
		' still opens.
		If Not gPlugins(ctlName).Registered Then
			MessageBox.Show("Plugin [" & strCommand & "] is not licensed!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		End If
		
		'do we need to initialize?
		gPlugins(ctlName).Control.SetupInit()
		
		'setup variable support
		Dim pVariables As String = ""
		Dim i As Integer
		
		' Indexing runs from 1 to Count. Each variable adds "name]~[group]|[", so variables A in
		' G1 and B in G2 build "A]~[G1]|[B]~[G2]|[".
		For i = 1 To gVariables.Count
			pVariables = pVariables & gVariables(i).varName & "]~[" & gVariables(i).varGroup & "]|["
		Next
		
		If pVariables.Length > 0 Then
			' Cutting the last three characters removes the trailing "]|[" separator, turning the
			' example into "A]~[G1]|[B]~[G2]". With no variables the string stays empty and
			' SetVariables is never called.
			pVariables = pVariables.Substring(0, pVariables.Length - 3)
			gPlugins(ctlName).Control.SetVariables(pVariables)
		End If
		
		'speed up
		pVariables = ""
		
		' The buffer was emptied just above, so this list holds only shared variables. It gets the
		' same format and trim and goes to SetVariablesShared.
		For i = 1 To gVariablesShared.Count
			pVariables = pVariables & gVariablesShared(i).varName & "]~[" & gVariablesShared(i).varGroup & "]|["
		Next
		
		If pVariables.Length > 0 Then
			pVariables = pVariables.Substring(0, pVariables.Length - 3)
			gPlugins(ctlName).Control.SetVariablesShared(pVariables)
		End If
		
		'provide popup menu
		gPlugins(ctlName).Control.Popup = ContextPopupMenu()
		
		'tell the plugin to go configure
		gPlugins(ctlName).Control.PropertiesTrial(strCommand, pData)
		
		'when complete, check to see if we are canceled
		If Not gPlugins(ctlName).Control.SetupCanceled Then
			'nope, return the finished results
			Return gPlugins(ctlName).Control.SetupData
		Else
			' A canceled dialog returns "", the same result as an unknown command, so callers
			' can't tell the two apart by the returned value.
			Return ""
		End If
		
' Reached only through On Error, because both branches above return first.
ERR_TBButton_Click: 
		MessageBox.Show(Err.Description, "SetupPlugin", MessageBoxButtons.OK, MessageBoxIcon.Stop)
		Return strRetValString
	End Function
	
	''' <summary>
	''' Pushes database presets instead of variables, uses ManagerContextPopupMenu for the popup,
	''' and calls Properties(pData) rather than PropertiesTrial. There is no known-command check
	''' here.
	''' </summary>
	Function SetupTrigger(ByVal strTrigger As String, ByVal pData As String) As String
		Dim strOutput As String
		
		On Error GoTo ERR_TBButton_Click
				
		gTriggers(strTrigger).Control.SetupInit()
		
		Dim strBuffer As String
		
		gTriggers(strTrigger).Control.Popup = ManagerContextPopupMenu()
		
		' SetPresetDatabases is called once per preset. Each record uses "]|[" separators in the
		' order name, description, driver, connection timeout, query timeout, server, DSN, UID,
		' PWD, DB, MDB, then two flags, and it keeps its trailing separator. The driver is sent
		' through ToString, not the text names ConfigurationSave writes.
		For Each loadItem As clsDBpreset In gDatabasePresets
			strBuffer = loadItem.dbName & "]|[" & loadItem.dbDescription & "]|[" & loadItem.dbDriver.ToString & "]|["
			strBuffer = strBuffer & loadItem.dbConnectionTimeout.ToString & "]|[" & loadItem.dbQueryTimeout.ToString & "]|["
			strBuffer = strBuffer & loadItem.dbServer & "]|[" & loadItem.dbDSN & "]|[" & loadItem.dbUID & "]|[" & loadItem.dbPWD & "]|["
			strBuffer = strBuffer & loadItem.dbDB & "]|[" & loadItem.dbMDB & "]|["
			
			' Flags are sent as digits, so logon identity on and persist-security off append
			' "1]|[0]|[".
			If loadItem.dbUseLogonIdentity Then
				strBuffer = strBuffer & "1]|["
			Else
				strBuffer = strBuffer & "0]|["
			End If
			
			If loadItem.dbPersistSecurityInfo Then
				strBuffer = strBuffer & "1]|["
			Else
				strBuffer = strBuffer & "0]|["
			End If
			
			gTriggers(strTrigger).Control.SetPresetDatabases(strBuffer)
		Next
		
		gTriggers(strTrigger).Control.Properties(pData)
		
		'when complete, check to see if we are canceled
		If Not gTriggers(strTrigger).Control.SetupCanceled Then
			'nope, return the finished results
			Return gTriggers(strTrigger).Control.SetupData
		Else
			Return ""
		End If
		
ERR_TBButton_Click: 
		MessageBox.Show(Err.Description, "SetupTrigger", MessageBoxButtons.OK, MessageBoxIcon.Stop)
		Return strOutput
	End Function
	
	''' <summary>
	''' Silent skips the auto-backup and the progress window. The read-only warning, the validation
	''' checks and the error message still appear.
	''' </summary>
	Friend Sub ConfigurationSave(ByVal Silent As Boolean)
		Dim varGroupItem As clsGroups
		Dim acrItem As clsACRlist
		Dim variableItem As clsVariable
		Dim workflowItem As clsWorkflow
		Dim presetItem As clsDBpreset
		Dim strDriver As String
		Dim objWriter As StreamWriter
		
		On Error GoTo ERR_Handler
		
		'always save diagrams
		SaveDiagram()
		
		' Diagrams were already saved above, so they are written even in read-only mode; only the
		' configuration files are skipped.
		If roMode = True Then
			System.Windows.Forms.MessageBox.Show("You are in read-only mode, save disabled!", "Save Configuration", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		
		'check variables
		If Not CheckSaveVarGroups() Then Exit Sub
		' Like the group check before it, each validation that returns False ends the save before
		' any backup is made or any file is opened.
		If Not CheckSaveACRtriggers() Then Exit Sub
		If Not CheckSaveUserDefinedVariables(UserDefType.optLocal) Then Exit Sub
		If Not CheckSaveUserDefinedVariables(UserDefType.optShared) Then Exit Sub
		
		'validate workflows
		If Not ValidateWorkflows() Then Exit Sub
		
		'check for backup
		If gAutoBackup And Not Silent Then
			' The backup runs before either file is overwritten, and only for non-silent saves.
			DoAutoBackup(False, "")
		End If
		
		'activity indicator
		If Not Silent Then
			frmMessage.lbMessage.Text = "Saving configuration....."
			frmMessage.Show()
			' Polls isShown every 50 ms and pumps messages with DoEvents so the window can finish
			' showing; the 250 ms sleep afterwards gives it time before the blocking file writes.
			Do Until frmMessage.isShown = True
				System.Threading.Thread.Sleep(50)
				System.Windows.Forms.Application.DoEvents()
			Loop
			System.Threading.Thread.Sleep(250)
		End If
		
		'make sure we save our last changes
		If Not gSelectedWorkflow Is Nothing Then SaveDiagram()
		
		'update revision if required
		If gDocument.isChanged Then
			' The revision rises only when gDocument reports changes, so version 1.2.7 is saved as
			' 1.2.8. A non-numeric revision box makes CInt fail and lands in ERR_Handler.
			frmMain.txtRevision.Text = (CInt(frmMain.txtRevision.Text) + 1).ToString
		End If
		'update status bar
		frmMain.tsMainScriptVersion.Text = "v" & frmMain.txtMajor.Text & "." & frmMain.txtMinor.Text & "." & frmMain.txtRevision.Text
		
		'save main ini file to disk
		objWriter = New StreamWriter(gInifile, False, System.Text.Encoding.Default)
		' Opening with append False truncates gInifile, so the whole instance file is rebuilt on
		' each save, starting with a ";" comment header.
		objWriter.WriteLine(";")
		objWriter.WriteLine("; " & gInfo.ProductName & " v" & Application.ProductVersion & " - Configuration v" & frmMain.txtMajor.Text & "." & frmMain.txtMinor.Text & "." & frmMain.txtRevision.Text)
		objWriter.WriteLine("; " & gInfo.MachineInfo)
		' The embedded vbCrLf plus WriteLine's own line end leave an empty line after the header.
		objWriter.WriteLine(";" & vbCrLf)
		objWriter.WriteLine("[CONFIGURATION]")
		objWriter.WriteLine("Major=" & frmMain.txtMajor.Text)
		objWriter.WriteLine("Minor=" & frmMain.txtMinor.Text)
		objWriter.WriteLine("Revision=" & frmMain.txtRevision.Text)
		objWriter.WriteLine("FileScanTitle=" & frmMain.txtDaemonDescription.Text)
		If frmMain.chkLog2Disk.Checked Then
			objWriter.WriteLine("EnableLogging=1")
		Else
			objWriter.WriteLine("EnableLogging=0")
		End If
		If frmMain.chkVerboseLogging.Checked Then
			objWriter.WriteLine("VerboseLogging=1")
		Else
			objWriter.WriteLine("VerboseLogging=0")
		End If
		If frmMain.chkAutologInternal.Checked Then
			objWriter.WriteLine("AutoLogInternalCommands=1")
		Else
			objWriter.WriteLine("AutoLogInternalCommands=0")
		End If
		If frmMain.chkProcesReadOnly.Checked Then
			objWriter.WriteLine("ProcessReadOnlyFiles=1")
		Else
			objWriter.WriteLine("ProcessReadOnlyFiles=0")
		End If
		If frmMain.chkShowNotStable.Checked Then
			objWriter.WriteLine("ShowUnstableMessages=1")
		Else
			objWriter.WriteLine("ShowUnstableMessages=0")
		End If
		If frmMain.chkACR.Checked Then
			objWriter.WriteLine("ACR=1")
		Else
			objWriter.WriteLine("ACR=0")
		End If
		
		' Each ACR entry is written as a repeated ACRtrigger key holding "trigger]~[description",
		' in list order.
		For Each acrItem In gACRlist
			objWriter.WriteLine("ACRtrigger=" & acrItem.varTrigger & "]~[" & acrItem.varDescription)
		Next
		
		If frmMain.chkDisableAllLog.Checked Then
			objWriter.WriteLine("DisableAllLog=1")
		Else
			objWriter.WriteLine("DisableAllLog=0")
		End If
		If frmMain.chkFilterCS.Checked Then
			objWriter.WriteLine("FilterCase=1")
		Else
			objWriter.WriteLine("FilterCase=0")
		End If
		' Database logging and the web daemon switch are kept per instance.
		objWriter.WriteLine("EnableWebDaemon=" & If(gConfiguration.EnableWebDaemon, "1", "0"))
		objWriter.WriteLine("Log2Database=" & If(gConfiguration.Log2Database, "1", "0"))
		objWriter.WriteLine("LogTable=" & gConfiguration.LogTable)
		objWriter.WriteLine("LogQueryTable=" & gConfiguration.LogQueryTable)
		objWriter.WriteLine("LogErrors=" & If(gConfiguration.LogErrors, "1", "0"))
		objWriter.WriteLine("LogQueries=" & If(gConfiguration.LogQueries, "1", "0"))
		
		If gVariables Is Nothing = False Then
			For Each variableItem In gVariables
				' Five "]~["-separated fields are written. CInt of a Boolean gives -1 for True in
				' VB, so a read-only variable writes "-1" and a writable one writes "0".
				objWriter.WriteLine("UserDefinedVariable=" & variableItem.varName & "]~[" & variableItem.varValue & "]~[" & variableItem.varGroup & "]~[" & (CInt(variableItem.varReadOnly)).ToString & "]~[" & variableItem.varDescription)
			Next
		End If
		
		'end the file (close the stream)
		objWriter.Close()
		
		' Non-shared workflows go into gInifile only after the writer has closed it, so Save2Ini
		' sees the freshly written file.
		If gWorkflows Is Nothing = False Then
			For Each workflowItem In gWorkflows
				If workflowItem.isShared = False Then
					Save2Ini(gInifile, workflowItem)
				End If
			Next
		End If
		
		'save shared configuration to startup directory
		objWriter = New StreamWriter(gInfo.StartupDir & "\Config\" & gInfo.SharedIni, False, System.Text.Encoding.Default)
		objWriter.WriteLine(";")
		objWriter.WriteLine("; " & gInfo.ProductName & " - Shared Configuration v" & frmMain.txtMajor.Text & "." & frmMain.txtMinor.Text & "." & frmMain.txtRevision.Text)
		objWriter.WriteLine(";")
		objWriter.WriteLine("[CONFIGURATION]")
		' The shared file is also opened with append False, so it is fully rewritten too.
		objWriter.WriteLine("LogDirectory=" & gConfiguration.LogDirectory)
		If frmMain.chkHideUnregistered.Checked Then
			objWriter.WriteLine("HideUnregisteredPlugins=1")
		Else
			objWriter.WriteLine("HideUnregisteredPlugins=0")
		End If
		If frmMain.chkAutoBackup.Checked Then
			objWriter.WriteLine("AutoBackup=1")
		Else
			objWriter.WriteLine("AutoBackup=0")
		End If
		objWriter.WriteLine("BackupDirectory=" & frmMain.txtBackupDirectory.Text)
		objWriter.WriteLine("BackupGenerations=" & frmMain.cmbAutoBackup.Text)
		If gConfiguration.Validation Then
			objWriter.WriteLine("Validation=1")
		Else
			objWriter.WriteLine("Validation=0")
		End If
		If frmMain.chkShowIdent.Checked Then
			objWriter.WriteLine("ShowCommandIdentifiers=1")
		Else
			objWriter.WriteLine("ShowCommandIdentifiers=0")
		End If
		objWriter.WriteLine("Pairing=" & If(gConfiguration.Pairing, "1", "0"))
		objWriter.WriteLine("PairedDaemons=" & gConfiguration.PairedDaemons)
		objWriter.WriteLine("PairedHashingTable=" & gConfiguration.PairedHashingTable)
		objWriter.WriteLine("PairedPartnerTable=" & gConfiguration.PairedPartnerTable)
		objWriter.WriteLine("PairedFailOption=" & gConfiguration.PairedFailOption.ToString)
		objWriter.WriteLine("PairedRestartDelay=" & gConfiguration.PairedRestartDelay.ToString)
		For Each varGroupItem In gVarGroups
			' The group named "Default" is never written; LoadVariableGroups locks the grid's
			' first row.
			If varGroupItem.varName <> "Default" Then
				objWriter.WriteLine("VariableGroup=" & varGroupItem.varName & "]~[" & varGroupItem.varDescription)
			End If
		Next
		
		If gVariablesShared Is Nothing = False Then
			For Each variableItem In gVariablesShared
				objWriter.WriteLine("UserDefinedVariable=" & variableItem.varName & "]~[" & variableItem.varValue & "]~[" & variableItem.varGroup & "]~[" & (CInt(variableItem.varReadOnly)).ToString & "]~[" & variableItem.varDescription)
			Next
		End If
		
		' The database presets serve every instance, so they are written once, to the shared file,
		' in the field order ConfigurationLoad reads.
		objWriter.WriteLine("[DATABASES]")
		For Each presetItem In gDatabasePresets
			' Driver enum values map to fixed text keys, and any unlisted driver writes an empty
			' driver field.
			Select Case presetItem.dbDriver
				Case DatabaseDriver.dbOdbc : strDriver = "ODBC"
				Case DatabaseDriver.dbSQLserver : strDriver = "SQLSERVER"
				Case DatabaseDriver.dbOracle : strDriver = "ORACLE"
				Case DatabaseDriver.dbmsOracle : strDriver = "MSORACLE"
				Case DatabaseDriver.dbAccess : strDriver = "MS-ACCESS"
				Case Else : strDriver = ""
			End Select
			' Fields are joined with "}|{" rather than the "]|[" used for SetupTrigger. The three
			' Boolean flags go through CInt, giving "-1" or "0", and the trusted-connection flag
			' appears here but not in the trigger records.
			objWriter.WriteLine("Database=" & String.Join("}|{", New String() {presetItem.dbName, strDriver, presetItem.dbMDB, presetItem.dbDSN, presetItem.dbUID, presetItem.dbPWD, presetItem.dbDB, presetItem.dbConnectionTimeout.ToString, presetItem.dbQueryTimeout.ToString, presetItem.dbDescription, presetItem.dbServer, CInt(presetItem.dbUseLogonIdentity).ToString, CInt(presetItem.dbPersistSecurityInfo).ToString, CInt(presetItem.dbTrustedConnection).ToString}))
		Next
		
		'end the file (close the stream)
		objWriter.Close()
		
		If gWorkflows Is Nothing = False Then
			For Each workflowItem In gWorkflows
				If workflowItem.isShared Then
					' Shared workflows are written to the shared file after its writer is closed,
					' mirroring the instance-file step above.
					Save2Ini(gInfo.StartupDir & "\Config\" & gInfo.SharedIni, workflowItem)
				End If
			Next
		End If
		
		If Not Silent Then frmMessage.Close()
		frmMain.lbWorkflows.Focus()
		' Resetting gDocument clears its change state, so the next save bumps the revision only if
		' something changed in between.
		gDocument.Reset()
		Exit Sub
		
ERR_Handler: 
		' The handler closes frmMessage even in a silent save, where it was never shown by this
		' call.
		frmMessage.Close()
		System.Windows.Forms.MessageBox.Show("Error saving configuration!" & vbCrLf & vbCrLf & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Stop)
	End Sub
	
	
	''' <summary>
	''' Rebuilds dtVariables from gVariables and dtSharedVariables from gVariablesShared, calling
	''' StartupBusyIndicator after each row.
	''' </summary>
	Friend Sub LoadUserVariables()
		Dim newRow As DataRow
		Dim newVar As New clsVariable
		
		On Error GoTo ERR_TBButton_Click
		
		' Clearing first keeps repeated calls from duplicating rows.
		frmMain.dtVariables.Clear()
		
		For Each newVar In gVariables
			'add to form
			newRow = frmMain.dtVariables.NewRow
			'==========================================================
			newRow("varName") = newVar.varName
			newRow("varValue") = newVar.varValue
			newRow("varGroup") = newVar.varGroup
			newRow("varReadOnly") = newVar.varReadOnly
			newRow("varDescription") = newVar.varDescription
			'==========================================================
			frmMain.dtVariables.Rows.Add(newRow)
			StartupBusyIndicator()
		Next
		
		'load shared variables
		frmMain.dtSharedVariables.Clear()
		
		For Each newVar In gVariablesShared
			'add to form
			newRow = frmMain.dtSharedVariables.NewRow
			'==========================================================
			newRow("varName") = newVar.varName
			newRow("varValue") = newVar.varValue
			newRow("varGroup") = newVar.varGroup
			newRow("varReadOnly") = newVar.varReadOnly
			newRow("varDescription") = newVar.varDescription
			'==========================================================
			frmMain.dtSharedVariables.Rows.Add(newRow)
			StartupBusyIndicator()
		Next
		
		'continue
		Exit Sub
		
ERR_TBButton_Click: 
		MessageBox.Show(Err.Description, "LoadUserVariables", MessageBoxButtons.OK, MessageBoxIcon.Stop)
	End Sub
	
	''' <summary>
	''' Rebuilds dtACR from gACRlist, storing each trigger under the column varACR.
	''' </summary>
	Friend Sub LoadACRtriggers()
		Dim newRow As DataRow
		Dim newACR As New clsACRlist
		
		On Error GoTo ERR_TBButton_Click
		
		frmMain.dtACR.Clear()
		
		For Each newACR In gACRlist
			'add to form
			newRow = frmMain.dtACR.NewRow
			'==========================================================
			newRow("varACR") = newACR.varTrigger
			newRow("varDescription") = newACR.varDescription
			'==========================================================
			frmMain.dtACR.Rows.Add(newRow)
			StartupBusyIndicator()
		Next
		
		'continue
		Exit Sub
		
ERR_TBButton_Click: 
		MessageBox.Show(Err.Description, "LoadACRtriggers", MessageBoxButtons.OK, MessageBoxIcon.Stop)
	End Sub
	
	''' <summary>
	''' Rebuilds dtVarGroups from gVarGroups, storing each group's varName under the column
	''' varGroup.
	''' </summary>
	Friend Sub LoadVariableGroups()
		Dim newRow As DataRow
		Dim newGroup As New clsGroups
		
		On Error GoTo ERR_TBButton_Click
		
		frmMain.dtVarGroups.Clear()
		
		For Each newGroup In gVarGroups
			'add to form
			newRow = frmMain.dtVarGroups.NewRow
			'==========================================================
			newRow("varGroup") = newGroup.varName
			newRow("varDescription") = newGroup.varDescription
			'==========================================================
			frmMain.dtVarGroups.Rows.Add(newRow)
			
			StartupBusyIndicator()
		Next
		
		' Only the grid's first row is made read-only, after all rows have been added.
		frmMain.gridVariableGroups.Rows(0).ReadOnly = True
		
		'continue
		Exit Sub
		
ERR_TBButton_Click: 
		MessageBox.Show(Err.Description, "LoadVariableGroups", MessageBoxButtons.OK, MessageBoxIcon.Stop)
	End Sub
End Module
