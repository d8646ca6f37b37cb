' Exposes a mail command pack as a COM class that a host program creates by its ProgId,
' configures, and asks to set up or run one of three commands. Most property setters only copy
' their value into a module-level g-prefixed variable, and most getters read such variables or
' this class's fields back, so the class chiefly carries settings and results between the host and
' the command routines. New fills the command list the host reads first, and Init loads the icon
' lists. PropertiesTrial shows a setup dialog whose results come back through SetupData and
' SetupCanceled. ExecuteTrial clears the per-run results and dispatches, after which ErrorList,
' RunError, ErrorMessage and ErrorCounter describe that run only.
Option Strict Off
Option Explicit On
Imports ComponentFactory.Krypton.Toolkit
<System.Runtime.InteropServices.ProgId("ixvolorcaldaRel.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> Public Class comClass
	Public Const ClassId As String = "db95665d-3bac-4ca1-9a82-1fc28ea1e448"
	Public Const InterfaceId As String = "6f631211-9edf-489d-8fce-0e630127e4b8"
	Public Const EventsId As String = "97f91d72-0111-414d-8a79-6d9d8f4160b6"
	
	'local variable(s) to hold property value(s)
	Private lAuthor As String 'plugin authors
	Private lInfo As String 'information about plugin
	Private lModCount As Short
	''' <summary>
	''' Filled in New and read through ModName; index 0 is left empty and entries run from 1 to
	''' lModCount.
	''' </summary>
	Private lModName() As String 'collection of mod names
	''' <summary>
	''' The four image lists stay empty until Init fills them.
	''' </summary>
	Private lIconsSmall As New ImageList
	Private lIconsLarge As New ImageList
	Private lCatIconsSmall As New ImageList
	Private lCatIconsLarge As New ImageList
	Private lModCat() As String 'collection of category images (for tooltips)
	
	
	''' <summary>
	''' Set by PropertiesTrial and exposed through SetupCanceled.
	''' </summary>
	Private lSetupCanceled As Boolean
	
	Public Sub OpenLogDatabase()
		' Opens the log database only when at least one of these three flags is True, so set
		' Log2Database, MonitorWarning or MonitorError before calling.
		If gLog2Database Or gMonitorWarning Or gMonitorError Then
			Call modCommon.OpenLogDatabase()
			End If
		
	End Sub
	
	''' <summary>
	''' Used as the caption of the error message box that PropertiesTrial shows.
	''' </summary>
	Public WriteOnly Property Title() As String
		Set(ByVal Value As String)
			gTitle = Value
		End Set
	End Property
	
	'Monitor Warning property: plugin setting
	Public WriteOnly Property MonitorWarning() As Boolean
		Set(ByVal Value As Boolean)
			gMonitorWarning = Value
		End Set
	End Property
	
	Public WriteOnly Property MonitorError() As Boolean
		Set(ByVal Value As Boolean)
			gMonitorError = Value
		End Set
	End Property
	
	'Log Errors property: plugin setting
	Public WriteOnly Property LogErrors() As Boolean
		Set(ByVal Value As Boolean)
			gLogErrors = Value
		End Set
	End Property
	
	'Logfile property - for error logging
	Public WriteOnly Property LogTable() As String
		Set(ByVal Value As String)
			gLogTable = Value
		End Set
	End Property
	
	'Log2Database property - for error logging
	Public WriteOnly Property Log2Database() As Boolean
		Set(ByVal Value As Boolean)
			
			gLog2Database = Value
		End Set
	End Property
	
	Public WriteOnly Property DBlogConfig() As String
		Set(ByVal Value As String)
			Dim strTmp() As String
			
			' Value must hold at least 14 fields separated by gDB, in the fixed order below; Text
			' compare matches the separator case-insensitively. Fewer fields, or text that CInt,
			' CBool or Enum.Parse cannot convert, raises an exception here. Enum.Parse needs a
			' DatabaseDriver member name with matching case, or a numeric string.
			strTmp = Split(Value, gDB, -1, CompareMethod.Text)
			
			With gDBlog
				.dbConnectionTimeout = CInt(strTmp(0))
				.dbDB = strTmp(1)
				.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), strTmp(2)), DatabaseDriver)
				.dbDSN = strTmp(3)
				.dbMDB = strTmp(4)
				.dbName = strTmp(5)
				.dbPersistSecurityInfo = CBool(strTmp(6))
				.dbPWD = strTmp(7)
				.dbQueryTimeout = CInt(strTmp(8))
				.dbServer = strTmp(9)
				.dbTrustedConnection = CBool(strTmp(10))
				.dbType = strTmp(11)
				.dbUID = strTmp(12)
				.dbUseLogonIdentity = CBool(strTmp(13))
			End With
			
		End Set
	End Property
	
	'Popup property (for logging to MSG window)
	Public WriteOnly Property Popup() As ContextMenuStrip
		Set(ByVal Value As ContextMenuStrip)
			gCMmain = Value
		End Set
	End Property
	'ACR property - run am account check or not
	Public WriteOnly Property ACR() As Boolean
		Set(ByVal Value As Boolean)
			gACR = Value
		End Set
	End Property
	
	''' <summary>
	''' Replaces gACRlist on every call; an empty string leaves it empty. Entries are separated by
	''' gVar2 and each holds a variable and a description split by gVar. For example, "A" &amp; gVar
	''' &amp; "x" &amp; gVar2 &amp; "B" &amp; gVar &amp; "y" gives two triggers, A/x and B/y. Empty
	''' entries, such as one after a trailing gVar2, are skipped. An entry without gVar has no
	''' second part, so trigger(1) raises an exception.
	''' </summary>
	Public Sub SetACRlist(ByVal strVarlist As String)
		Dim trigger() As String
		Dim objTrigger As clsTrigger
		Dim i As Integer
		Dim strArr() As String
		
		' VAR//DESC
		
		gACRlist = New Collection
		
		If strVarlist <> "" Then
			strArr = Split(strVarlist, gVar2, -1, CompareMethod.Text)
			
			For i = 0 To strArr.Length - 1
				Dim strItem As String = strArr(i)
				
				If strItem <> "" Then
					trigger = Split(strItem, gVar, -1, CompareMethod.Text)
					objTrigger = New clsTrigger
					
					objTrigger.varTrigger = trigger(0)
					objTrigger.varDescription = trigger(1)
					gACRlist.Add(objTrigger)
				End If
				
			Next 
			
		End If
		
	End Sub
	Public ReadOnly Property ErrorCounter() As Integer
		Get
			' ExecuteTrial resets this to 0 at the start of each run.
			ErrorCounter = gErrorCounter
		End Get
	End Property
	
	'Collect errors property
	Public WriteOnly Property CollectErrors() As Boolean
		Set(ByVal Value As Boolean)
			gCollectErrors = Value
		End Set
	End Property
	
	Public ReadOnly Property ErrorList() As String
		Get
			Dim objError As clsErrorList
			Dim strErrors As String = ""
			
			' ExecuteTrial gives gErrorList a new Collection on each run, so only the errors of
			' the last run are listed; with no errors the result is "".
			For Each objError In gErrorList
				' Each entry ends in "}|{" and its six fields are joined with "]|[", as the daemon
				' splits them.
				strErrors = strErrors & objError.Command & "]|[" & objError.ErrorID & "]|[" & objError.ErrorMessage & "]|[" & objError.Logfile & "]|[" & objError.Timestamp & "]|[" & objError.WorkflowName & "}|{"
			Next
			
			ErrorList = strErrors
		End Get
	End Property
	
	'LogString property - returns last log info (deprecated - don't use)
	Public Property LastLogString() As String
		Get
			' ExecuteTrial clears this to "" before each run.
			LastLogString = gLastLogString
		End Get
		Set(ByVal Value As String)
			gLastLogString = Value
		End Set
	End Property
	
	'LogTime property - returns time last action was staged (ms)
	Public Property LastLogtime() As Integer
		Get
			' ExecuteTrial resets this to 0 before each run.
			LastLogtime = gLogTime
		End Get
		Set(ByVal Value As Integer)
			gLogTime = Value
		End Set
	End Property
	
	Public ReadOnly Property IconsSmall() As ImageList
		Get
			IconsSmall = lIconsSmall
		End Get
	End Property
	
	Public ReadOnly Property IconsLarge() As ImageList
		Get
			IconsLarge = lIconsLarge
		End Get
	End Property
	
	Public ReadOnly Property CatIconsSmall() As ImageList
		Get
			CatIconsSmall = lCatIconsSmall
		End Get
	End Property
	
	Public ReadOnly Property CatIconsLarge() As ImageList
		Get
			CatIconsLarge = lCatIconsLarge
		End Get
	End Property
	
	Public ReadOnly Property Version() As String
		Get
			' Taken from the running assembly's metadata, so it changes only when the assembly
			' version does.
			Version = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
		End Get
	End Property
	
	Public ReadOnly Property ErrorMessage() As String
		Get
			ErrorMessage = gErrorMessage
		End Get
	End Property
	
	Public WriteOnly Property LogAll() As Boolean
		Set(ByVal Value As Boolean)
			gLogAll = Value
		End Set
	End Property
	
	Public ReadOnly Property SetupCanceled() As Boolean
		Get
			SetupCanceled = lSetupCanceled
		End Get
	End Property
	
	Public ReadOnly Property SetupData() As String
		Get
			Dim strTmp As String
			Dim i As String
			
			If 1 = 1 Then
				strTmp = ""
				
				' Joins every element of gData, including the trailing Nothing entries that ReDim
				' Preserve in PropertiesTrial added, with gCMD after each one.
				For	Each  i In  gData
					strTmp = strTmp & i & gCMD
				Next i
				
				' Drops the last three characters, which removes the final separator only as long
				' as gCMD is three characters long. For example, {"a","b"} becomes "a" & gCMD &
				' "b". A gData of empty elements still yields separators, so the trim still runs.
				If strTmp <> "" Then strTmp = strTmp.Substring(0, strTmp.Length - 3)
			End If
			
			SetupData = strTmp
		End Get
	End Property
	
	Public WriteOnly Property EnableLogging() As Boolean
		Set(ByVal Value As Boolean)
			gEnableLogging = Value
		End Set
	End Property
	
	Public WriteOnly Property LogDirectory() As String
		Set(ByVal Value As String)
			gLogDir = Value
		End Set
	End Property
	
	Public WriteOnly Property AutoLog() As Boolean
		Set(ByVal Value As Boolean)
			gAutoLog = Value
		End Set
	End Property
	
	Public WriteOnly Property WorkflowID() As String
		Set(ByVal Value As String)
			gWorkflowID = Value
		End Set
	End Property
	
	Public WriteOnly Property WorkflowName() As String
		Set(ByVal Value As String)
			gWorkflowName = Value
		End Set
	End Property
	
	Public WriteOnly Property Instance() As String
		Set(ByVal Value As String)
			gInstance = Value
		End Set
	End Property
	
	'Info property - information about plugin
	Public ReadOnly Property Info() As String
		Get
			' Returns lInfo, set in Sub New.
			Info = lInfo
		End Get
	End Property
	''' <summary>
	''' Returns lAuthor, set in Sub New.
	''' </summary>
	Public ReadOnly Property Author() As String 'plugin authors
		Get
			Author = lAuthor
		End Get
	End Property
	Public ReadOnly Property Name() As String
		Get
			Name = gPluginName
		End Get
	End Property
	Public ReadOnly Property ModCount() As Short
		Get
			ModCount = lModCount
		End Get
	End Property
	
	Public ReadOnly Property ModName(ByVal Index As Integer) As String
		Get
			' Valid indexes are 1 to ModCount; index 0 returns Nothing and larger indexes raise an
			' exception.
			ModName = lModName(Index)
		End Get
	End Property
	
	Public ReadOnly Property ModCat(ByVal Index As Integer) As String
		Get
			ModCat = lModCat(Index)
		End Get
	End Property
	
	Public ReadOnly Property Registered() As Boolean
		Get
			Registered = gRegistered
		End Get
	End Property
	
	Public ReadOnly Property RunError() As Boolean
		Get
			RunError = gError
		End Get
	End Property
	
	Public ReadOnly Property UserVarName() As String()
		Get
			' Returns the array reference itself. ExecuteTrial and SetupInit reset it to a single
			' empty slot.
			UserVarName = gUserVarName
		End Get
	End Property
	
	Public ReadOnly Property UserVarData() As String()
		
		Get
			UserVarData = gUserVarData
		End Get
	End Property
	Public Sub SetVariables(ByVal strVarList As String)
		Dim strItem As String
		Dim i As Integer
		Dim strArr() As String
		Dim varItem As New clsVariable
		
		gVariables = New Collection
		
		' An empty list leaves gVariables as the empty collection made above.
		If strVarList = "" Then Exit Sub
		
		strArr = Split(strVarList, gCMD, -1, CompareMethod.Text)
		
		For i = 0 To strArr.Length - 1
			
			strItem = strArr(i)
			If strItem <> "" Then
				
				' Each entry must hold a name and a group separated by gCMD2; an entry without
				' gCMD2 has no varTmp(1) and raises an exception.
				Dim varTmp() As String = Split(strItem, gCMD2, -1, CompareMethod.Text)
				' A new object for each entry is needed because the collection stores references;
				' reusing one object would make every entry show the last name and group.
				varItem = New clsVariable
				With varItem
					.varName = varTmp(0)
					.varGroup = varTmp(1)
				End With
				gVariables.Add(varItem)
			End If
		Next i
		
	End Sub
	''' <summary>
	''' Uses the same format and rules as SetVariables, but fills gVariablesShared.
	''' </summary>
	Public Sub SetVariablesShared(ByVal strVarList As String)
		Dim tmp() As String
		Dim i As Integer
		Dim strArr() As String
		Dim varItem As New clsVariable
		
		gVariablesShared = New Collection
		
		If strVarList = "" Then Exit Sub
		
		strArr = Split(strVarList, gCMD, -1, CompareMethod.Text)
		
		For i = 0 To strArr.Length - 1
			
			Dim strItem As String = strArr(i)
			If strItem <> "" Then
				
				tmp = Split(strItem, gCMD2, -1, CompareMethod.Text)
				
				varItem = New clsVariable
				With varItem
					.varName = tmp(0)
					.varGroup = tmp(1)
				End With
				gVariablesShared.Add(varItem)
			End If
		Next i
	End Sub
	Public Sub Abort()
		' Only sets the flag to True; nothing in this class sets it back, and ExecuteTrial does
		' not reset it.
		gAbort = True
	End Sub
	Public Sub Init()
		Dim img As Image
		'SMTPmail
		
		img = My.Resources.is_SMTPmail
		
		' Size and colour depth are set before any image is added, and each image added is scaled
		' to its list's ImageSize.
		lIconsSmall.ImageSize = New System.Drawing.Size(16, 16)
		
		lIconsLarge.ImageSize = New System.Drawing.Size(32, 32)
		
		lCatIconsSmall.ImageSize = New System.Drawing.Size(16, 16)
		
		lCatIconsLarge.ImageSize = New System.Drawing.Size(32, 32)
		lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
		lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
		lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
		lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit
		
		lIconsSmall.Images.Add("is_SMTPmail", My.Resources.is_SMTPmail)
		lIconsLarge.Images.Add("il_SMTPmail", My.Resources.il_SMTPmail)
		' The category lists get the same small SMTPmail image for all three commands; the
		' 32-pixel list scales it up. Small lists use "is_" keys and large lists use "il_" keys.
		lCatIconsSmall.Images.Add("is_SMTPmail", img)
		lCatIconsLarge.Images.Add("il_SMTPmail", img)
		
		lIconsSmall.Images.Add("is_OutlookReceiveMail", My.Resources.is_OutlookReceiveMail)
		lIconsLarge.Images.Add("il_OutlookReceiveMail", My.Resources.il_OutlookReceiveMail)
		lCatIconsSmall.Images.Add("is_OutlookReceiveMail", img)
		lCatIconsLarge.Images.Add("il_OutlookReceiveMail", img)
		
		lIconsSmall.Images.Add("is_OutlookSendMail", My.Resources.is_OutlookSendMail)
		lIconsLarge.Images.Add("il_OutlookSendMail", My.Resources.il_OutlookSendMail)
		lCatIconsSmall.Images.Add("is_OutlookSendMail", img)
		lCatIconsLarge.Images.Add("il_OutlookSendMail", img)
		
	End Sub
	
	''' <summary>
	''' Resets the variable collections to empty and the user-variable arrays to one empty slot
	''' each.
	''' </summary>
	Public Sub SetupInit()
		
		'dim strTmpVar (globals)
		gVariables = New Collection
		
		'dim strTmpVar (globals)
		gVariablesShared = New Collection
		
		ReDim gUserVarName(0)
		'dim strTmpVar (globals)
		ReDim gUserVarData(0)
	End Sub
	
	Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
		
		' CommandData is of following format:
		' parameters(1)//parameters(n)
		
		Dim frm As KryptonForm = New KryptonForm
		Try
			
			' Either way gData ends with MAXDATA + 1 elements. Empty CommandData gives all
			' Nothing. Otherwise the fields split on gCMD are padded with Nothing, or cut off at
			' MAXDATA. SetupData later reads gData back.
			If CommandData = "" Then
				'initialize variables which will hold data
				'get the number of arguments for each command
				' (count the maximum optional variables as well)
				ReDim gData(MAXDATA)
			Else
				'set values
				gData = Split(CommandData, gCMD)
				'initialize variables which will hold data
				'get the number of arguments for each command
				' (count the maximum optional variables as well)
				ReDim Preserve gData(MAXDATA)
			End If
			lSetupCanceled = False
			' The names match those set in New, compared in upper case. An unknown name shows no
			' dialog and leaves lSetupCanceled False.
			Select Case PluginName.ToUpper
				Case "SMTPMAIL"
					
					' The placeholder form is disposed before the command's own dialog replaces
					' it.
					frm.Dispose()
					frm = New frmCommandSMTPmail
					' Any result other than OK, including closing the window, counts as cancelled.
					If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
					Else
						lSetupCanceled = True
					End If
				Case "OUTLOOK RECEIVE MAIL"
					
					frm.Dispose()
					frm = New frmCommandOutlookReceiveMail
					If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
					Else
						lSetupCanceled = True
					End If
				Case "OUTLOOK SEND MAIL"
					
					frm.Dispose()
					frm = New frmCommandOutlookSendMail
					If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
					Else
						lSetupCanceled = True
					End If
			End Select
			
			frm.Dispose()
		Catch e As Exception
			' The form is disposed and the message is shown, but the exception is not passed on.
			' lSetupCanceled keeps the value it had when the error occurred.
			If frm IsNot Nothing Then frm.Dispose()
			'handle any errors (especially worth adding to Outlook-related commands as
			'those can generate lots of unforeseen errors)
			
			MessageBox.Show(e.Message, gTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
		
	End Sub
	
	Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data As String(), ByVal DataOrg As String())
		
		Try
			
			' Clears all per-run state before dispatching, so the result properties read
			' afterwards describe only this call. Data and DataOrg are passed unchanged to the
			' command routine.
			Call LogMessage("Executing command " & PluginName & "...", LogMessageEnum.eError, gAutoLog, False)
			
			'initialize globals
			ReDim gUserVarName(0)
			ReDim gUserVarData(0)
			
			gCommandName = PluginName 'get command name
			gError = False 'default to no error
			gErrorMessage = "" 'default to no error
			gLastLogString = ""
			gLogTime = 0
			gErrorCounter = 0
			
			gErrorList = New Collection
			
			Select Case PluginName.ToUpper
				Case "SMTPMAIL"
					
					Call RunSMTPmail(Data, DataOrg)
				Case "OUTLOOK RECEIVE MAIL"
					
					Call RunOutlookReceiveMail(Data, DataOrg)
				Case "OUTLOOK SEND MAIL"
					
					Call RunOutlookSendMail(Data, DataOrg)
				' An unknown command name is only logged; no routine runs.
				Case Else
					Call LogMessage("Error occurred. Command " & PluginName & " NOT found.", LogMessageEnum.eError, gAutoLog, False)
			End Select
		Catch ex As Exception
			
			'handle any errors (especially worth adding to Outlook-related commands as
			'those can generate lots of unforeseen errors)
			
			Call LogMessage("Error occurred during command execution. Error: " & ex.Message, LogMessageEnum.eError, True, False)
			
		End Try
	End Sub
	Public Sub New()
		' Sets what the hosts read when they list the plug-in (ModCount, ModName, ModCat, Info,
		' Author). The names are those PropertiesTrial and ExecuteTrial test in upper case.
		On Error Resume Next
		
		gInfo = New ProductInfo
		modBranoNix.PluginInit()
		
		' The arrays are 1-based; slot 0 stays Nothing.
		lModCount = 3
		' ReDim with 3 makes four elements, indexes 0 to 3.
		ReDim lModName(lModCount)
		ReDim lModCat(lModCount)
		
		gPluginName = "Mail"
		lAuthor = "Example Software"
		lInfo = "Mail Plugin Pack:native"
		
		lModName(1) = "SMTPmail"
		lModCat(1) = "Mail"
		lModName(2) = "Outlook Receive Mail"
		lModCat(2) = "Mail"
		lModName(3) = "Outlook Send Mail"
		lModCat(3) = "Mail"
	End Sub
End Class
