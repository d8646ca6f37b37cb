' Holds the application-wide state that workflows share: collections of variables, variable
' groups, crash-recovery triggers and workflows, a single configuration object, and the enums and
' structures that workflow records use. ConfigurationLoad fills this state from an INI-style text
' file. It reads [block] headers and KEY=value lines, gives the CONFIGURATION and DATABASES blocks
' their own handling, and treats every other block as a workflow named after its header. A shared
' load first empties the workflow, variable, ACR and group collections, so anything loaded before
' it is lost. GetConversionTables lists the user tables of the INTERNAL database preset,
' GetQueries splits SQL text into statements, and TriggerExists looks a trigger up by key.
Imports MindFusion.Diagramming.WinForms

Module modCommonAll
    Public Const PWIDENT As String = "_$PW$_"

    'global log file control
    Friend gLastLogString As String
    Friend gLogTime As Integer

    '#### collections and variables
    Friend gConversionTables As Collection
    Friend gInfo As ProductInfo
    Friend regName As String
    ''' <summary>
    ''' ConfigurationLoad fills this from a non-shared file, keyed by varName. A VB Collection
    ''' raises an error on a duplicate key, so a repeated variable name sends the load to its error
    ''' handler.
    ''' </summary>
    Friend gVariables As Collection = New Collection
    ''' <summary>
    ''' Filled only by a shared load and keyed by varName. Because it is a separate collection from
    ''' gVariables, the same name can appear in both.
    ''' </summary>
    Friend gVariablesShared As Collection = New Collection
    Friend gPresetList As Collection = New Collection
    Friend gACRlist As Collection = New Collection
    ''' <summary>
    ''' Starts empty. A shared load rebuilds it with a "Default" group first, then adds each
    ''' VARIABLEGROUP entry without a key, so duplicate group names are accepted.
    ''' </summary>
    Friend gVarGroups As Collection = New Collection
    ''' <summary>
    ''' TriggerExists looks entries up here by key.
    ''' </summary>
    Friend gTriggers As Collection = New Collection
    Friend MAXDATA As Short = 50
    Friend regCompany, regMachineInfo, regExpiration, regType As String
    Friend dInstance As String

    'workflows
    Friend isDaemon As Boolean = False
    Friend gInifile As String
    ''' <summary>
    ''' Workflows are added under the key "I" followed by their Index, which is the collection count
    ''' plus one at the time the workflow's DESCRIPTION line is read.
    ''' </summary>
    Friend gWorkflows As Collection = New Collection
    ''' <summary>
    ''' One instance that every load writes into. A non-shared load sets the version, logging and
    ''' ACR fields; a shared load sets validation, backup and pairing fields and resets the three
    ''' version fields to "0".
    ''' </summary>
    Friend gConfiguration As clsConfiguration = New clsConfiguration

    Friend Enum LogMessageEnum
        eNormal
        eWarning
        eError
        eSystemNormal
        eSystemWarning
        eSystemError
        eDebug
    End Enum

    Friend Enum enumTriggerType
        eNormal 'nothing (manual run)
        eStartup 'at application startup (automatic run)
        eFixed 'runs every fixed minute folder must contain files
        eTime 'runs at given time, folder can be empty
        eDate 'runs on given date, folder can be empty
        eDateTime 'runs on date & time
        eShutdown 'runs once when plugin is shutting down
    End Enum

    ''' <summary>
    ''' One workflow step, built from a COMMAND line. Data holds every field after the tooltip,
    ''' joined with "]|[".
    ''' </summary>
    Friend Structure WorkflowCommandType
        Dim iTag As Integer
        Dim Command As String
        Dim Tooltip As String
        Dim Data As String
    End Structure

    ''' <summary>
    ''' Built from a COMMENT line. The position and size fields are Single, but the loader parses
    ''' them with CShort, so fractional text is rounded to a whole number and values outside the
    ''' Short range raise an error. lColor is a Short, so a color outside that range also fails when
    ''' assigned.
    ''' </summary>
    Friend Structure CommentType
        Dim CommentText As String
        Dim lLeft As Single
        Dim lTop As Single
        Dim lHeight As Single
        Dim lWidth As Single
        Dim lColor As Short
        Dim lVertical As Single
        Dim lHorizontal As Single
        Dim lIndex As Integer
    End Structure

    ''' <summary>
    ''' The ENABLED key maps "0" through "3" to these members by their numeric values.
    ''' </summary>
    Friend Enum enumEnabled
        eDisabled = 0
        eEnabled = 1
        eStandby = 2
        eSeparator = 3
    End Enum

    ''' <summary>
    ''' PAIREDFAILOPTION is matched against the member names as text, e.g. "optionRestart".
    ''' </summary>
    Friend Enum enumPairedFailOption
        optionDisable
        optionStop
        optionRestart
    End Enum

    ''' <summary>
    ''' ARCHIVEBITOPTION "0" selects ArchiveBitOn and "1" selects ArchiveBitOff; any other value
    ''' leaves the setting unchanged.
    ''' </summary>
    Friend Enum enumArchiveBitOption
        ArchiveBitOn
        ArchiveBitOff
    End Enum

    ''' <summary>
    ''' FILEORDER text maps as OLDEST, NEWEST, SMALLEST, BIGGEST, NAMEA (A to Z) and NAMED (Z to A).
    ''' </summary>
    Friend Enum enumFileOrder
        OldestFirst
        NewestFirst
        SmallestFirst
        BiggestFirst
        FilenameAZ
        FilenameZA
    End Enum

    Friend Enum enumRejectedOption
        Skip
        Remove
        Move
    End Enum

    ''' <summary>
    ''' TRIGGER text maps TIME to eScheduled, FILE to eHotfolder and EXTERNAL to eExternal.
    ''' </summary>
    Friend Enum enumTrigger
        eScheduled
        eHotfolder
        eExternal
    End Enum

    Friend Sub ConfigurationLoad(strConfigFile As String, bShared As Boolean)
        ' Any runtime error, such as a split with too few parts, text that CBool, CShort or CInt
        ' cannot convert, or a duplicate collection key, jumps to L1. The rest of the file is then
        ' skipped, but entries added before the failure stay in the collections.
        On Error GoTo L1

        Dim TextLine As String
        Dim objReader As IO.StreamReader = Nothing
        Dim ID As String
        Dim values As String
        Dim currentblock As String
        Dim commentIndex As Integer
        ' Keys in a workflow block that appear before its DESCRIPTION line are written into this
        ' initial object. It reaches gWorkflows only if an ENABLED key follows.
        Dim workflow As clsWorkflow = New clsWorkflow
        Dim workSplit() As String

        currentblock = Nothing
        ID = Nothing
        values = Nothing

        Dim currentgroup As clsGroups
        ' Only used on a shared load, where it becomes the "Default" group.
        currentgroup = New clsGroups

        If bShared Then
            'reset collection in case any workflow was shared AFTER other workflows were autoloaded
            gWorkflows = New Collection
            gVariables = New Collection
            gVariablesShared = New Collection
            gACRlist = New Collection
            gVarGroups = New Collection

            'add default groups
            currentgroup.varName = "Default"
            currentgroup.varDescription = "Default Variable Group"
            gVarGroups.Add(currentgroup)

            ' The shared branch of CONFIGURATION never reads MAJOR, MINOR or REVISION, so after a
            ' shared load these stay at "0".
            gConfiguration.MajorVersion = "0"
            gConfiguration.MinorVersion = "0"
            gConfiguration.RevisionVersion = "0"
        End If

        ' A missing file returns without a message. On a shared load the collections were already
        ' reset above, so they are left holding only the Default group.
        If Not IO.File.Exists(strConfigFile) Then Exit Sub
        ' The file is read with the system default encoding, not detected from the file's content.
        objReader = New IO.StreamReader(strConfigFile, System.Text.Encoding.Default)
        ' Peek returns -1 at end of stream, which ends the loop.
        Do While objReader.Peek() <> -1
            TextLine = objReader.ReadLine()
            'first check for block ID's
            If System.Text.RegularExpressions.Regex.IsMatch(TextLine, "^\[") Then
                ' The brackets are removed only when the whole line matches "[name]". For example,
                ' "[CONFIGURATION]" becomes "CONFIGURATION", but "[Flow] x" matches nothing and
                ' stays as the full text, so it becomes a workflow block with that name.
                currentblock = System.Text.RegularExpressions.Regex.Replace(TextLine, "^\[(.+)\]$", "$1")
                'after block detection; ignore comment lines and lines starting with a space
            ElseIf currentblock <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(TextLine, "^'|^;|^ ") Then
                'get identifier
                ID = System.Text.RegularExpressions.Regex.Replace(TextLine, "^([^=]+)=(.*)", "$1").ToUpper()
                'get values
                values = System.Text.RegularExpressions.Regex.Replace(TextLine, "^([^=]+)=(.*)", "$2")

                Select Case currentblock
                    Case "CONFIGURATION"
                        ' The same block holds different keys depending on the kind of file.
                        ' USERDEFINEDVARIABLE goes to gVariables in a non-shared load and to
                        ' gVariablesShared in a shared one.
                        If Not bShared Then
                            Select Case ID
                                Case "MAJOR"
                                    ' An empty version part is stored as "0".
                                    If values = "" Then values = "0"
                                    gConfiguration.MajorVersion = values
                                Case "MINOR"
                                    If values = "" Then values = "0"
                                    gConfiguration.MinorVersion = values
                                Case "REVISION"
                                    If values = "" Then values = "0"
                                    gConfiguration.RevisionVersion = values
                                Case "FILESCANTITLE"
                                    gConfiguration.Title = values
                                Case "ENABLELOGGING"
                                    gConfiguration.EnableLogging = values
                                Case "AUTOLOGINTERNALCOMMANDS"
                                    gConfiguration.AutoLogInternal = values
                                Case "VERBOSELOGGING"
                                    gConfiguration.VerboseLogging = values
                                Case "PROCESSREADONLYFILES"
                                    gConfiguration.ProcesReadOnly = values
                                Case "SHOWUNSTABLEMESSAGES"
                                    gConfiguration.ShowUnstableMessages = values
                                Case "ACR"
                                    ' CBool accepts "True", "False" or numeric text, where zero is
                                    ' False. Anything else raises an error and ends the load.
                                    gConfiguration.AutomaticCrashRecovery = CBool(values)
                                Case "ACRTRIGGER"
                                    Dim strACR As clsACRlist
                                    Dim workSplit1() As String
                                    strACR = New clsACRlist
                                    ' Expects "trigger]~[description". Without the separator,
                                    ' workSplit1(1) is out of range and the load stops.
                                    workSplit1 = Split(values, "]~[", -1, CompareMethod.Text)
                                    strACR.varTrigger = workSplit1(0)
                                    strACR.varDescription = workSplit1(1)
                                    gACRlist.Add(strACR)
                                Case "ENABLEWEBDAEMON"
                                    gConfiguration.EnableWebDaemon = values
                                Case "LOG2DATABASE"
                                    gConfiguration.Log2Database = values
                                Case "LOGTABLE"
                                    gConfiguration.LogTable = values
                                Case "LOGQUERYTABLE"
                                    gConfiguration.LogQueryTable = values
                                Case "LOGERRORS"
                                    gConfiguration.LogErrors = values
                                Case "LOGQUERIES"
                                    gConfiguration.LogQueries = values
                                Case "DISABLEALLLOG"
                                    gConfiguration.DisableAllLog = values
                                Case "FILTERCASE"
                                    gConfiguration.FiltersCaseSensitive = values
                                Case "USERDEFINEDVARIABLE"
                                    Dim uvar() As String
                                    Dim _newClsV As clsVariable
                                    ' Expects five parts:
                                    ' name]~[value]~[group]~[readonly]~[description. Fewer parts,
                                    ' a readonly value that CBool rejects, or a name already in
                                    ' the collection raises an error.
                                    uvar = Split(values, "]~[", -1, CompareMethod.Text)
                                    _newClsV = New clsVariable
                                    _newClsV.varName = uvar(0)
                                    _newClsV.varValue = uvar(1)
                                    _newClsV.varGroup = uvar(2)
                                    _newClsV.varReadOnly = CBool(uvar(3))
                                    _newClsV.varDescription = uvar(4)
                                    gVariables.Add(_newClsV, _newClsV.varName)
                            End Select

                        Else

                            Select Case ID
                                Case "VALIDATION"
                                    gConfiguration.Validation = values
                                Case "HIDEUNREGISTEREDPLUGINS"
                                    gConfiguration.HideUnregisteredPlugins = values
                                Case "LOGDIRECTORY"
                                    gConfiguration.LogDirectory = values

                                Case "AUTOBACKUP"
                                    gConfiguration.AutoBackup = values
                                Case "BACKUPDIRECTORY"
                                    gConfiguration.BackupDirectory = values
                                Case "BACKUPGENERATIONS"
                                    If values = "" Then values = "10"
                                    ' An empty value defaults to 10. The text goes through CInt,
                                    ' then CShort, so "12" gives 12, while a value beyond the
                                    ' Short range raises an error.
                                    gConfiguration.BackupGenerations = CShort(CInt(values))

                                Case "SHOWCOMMANDIDENTIFIERS"
                                    gConfiguration.ShowCommandIdentifier = values

                                Case "PAIRING"
                                    gConfiguration.Pairing = values
                                Case "PAIREDDAEMONS"
                                    gConfiguration.PairedDaemons = values
                                Case "PAIREDHASHINGTABLE"
                                    gConfiguration.PairedHashingTable = values
                                Case "PAIREDPARTNERTABLE"
                                    gConfiguration.PairedPartnerTable = values

                                Case "PAIREDFAILOPTION"
                                    ' A value that matches no member name leaves PairedFailOption
                                    ' as it was.
                                    Select Case values
                                        Case enumPairedFailOption.optionDisable.ToString
                                            gConfiguration.PairedFailOption = enumPairedFailOption.optionDisable
                                        Case enumPairedFailOption.optionStop.ToString
                                            gConfiguration.PairedFailOption = enumPairedFailOption.optionStop
                                        Case enumPairedFailOption.optionRestart.ToString
                                            gConfiguration.PairedFailOption = enumPairedFailOption.optionRestart
                                    End Select
                                Case "PAIREDRESTARTDELAY"
                                    gConfiguration.PairedRestartDelay = values

                                Case "VARIABLEGROUP"
                                    Dim folderArray() As String
                                    Dim _newClsG As clsGroups
                                    ' Expects "name]~[description"; a missing description part
                                    ' raises an error.
                                    folderArray = Split(values, "]~[", -1, CompareMethod.Text)
                                    _newClsG = New clsGroups
                                    _newClsG.varName = folderArray(0)
                                    _newClsG.varDescription = folderArray(1)
                                    gVarGroups.Add(_newClsG)

                                Case "USERDEFINEDVARIABLE"
                                    Dim uvar() As String
                                    Dim _newClsV As clsVariable
                                    uvar = Split(values, "]~[", -1, CompareMethod.Text)
                                    _newClsV = New clsVariable
                                    _newClsV.varName = uvar(0)
                                    _newClsV.varValue = uvar(1)
                                    _newClsV.varGroup = uvar(2)
                                    _newClsV.varReadOnly = CBool(uvar(3))
                                    _newClsV.varDescription = uvar(4)
                                    gVariablesShared.Add(_newClsV, _newClsV.varName)
                            End Select
                        End If

                    ' DATABASES is read on both shared and non-shared loads.
                    Case "DATABASES"
                        Select Case ID
                            Case "DATABASE"
                                Dim strDB() As String
                                Dim _newClsDB As clsDBpreset
                                ' Fields are separated by "}|{". At least seven fields (indices 0
                                ' to 6) are needed, or the line is skipped without a message.
                                ' Fields 7 to 13 are optional but must come in order, so a
                                ' description needs the two timeout fields before it.
                                strDB = Split(values, "}|{", -1, CompareMethod.Text)
                                If strDB.Length > 6 Then
                                    _newClsDB = New clsDBpreset
                                    _newClsDB.dbName = strDB(0)
                                    ' Driver text that matches none of these cases leaves dbDriver
                                    ' at its default.
                                    Select Case strDB(1)
                                        Case "ODBC"
                                            _newClsDB.dbDriver = DatabaseDriver.dbOdbc
                                        Case "SQLSERVER"
                                            _newClsDB.dbDriver = DatabaseDriver.dbSQLserver
                                        Case "ORACLE"
                                            _newClsDB.dbDriver = DatabaseDriver.dbOracle
                                        Case "MSORACLE"
                                            _newClsDB.dbDriver = DatabaseDriver.dbmsOracle
                                        Case "MS-ACCESS"
                                            _newClsDB.dbDriver = DatabaseDriver.dbAccess
                                    End Select
                                    _newClsDB.dbMDB = strDB(2)
                                    _newClsDB.dbDSN = strDB(3)
                                    _newClsDB.dbUID = strDB(4)
                                    _newClsDB.dbPWD = strDB(5)
                                    _newClsDB.dbDB = strDB(6)
                                    If strDB.Length > 7 Then _newClsDB.dbConnectionTimeout = strDB(7)
                                    If strDB.Length > 8 Then _newClsDB.dbQueryTimeout = strDB(8)
                                    If strDB.Length > 9 Then _newClsDB.dbDescription = strDB(9)
                                    If strDB.Length > 10 Then _newClsDB.dbServer = strDB(10)
                                    If strDB.Length > 11 Then _newClsDB.dbUseLogonIdentity = strDB(11)
                                    If strDB.Length > 12 Then _newClsDB.dbPersistSecurityInfo = strDB(12)
                                    If strDB.Length > 13 Then _newClsDB.dbTrustedConnection = strDB(13)
                                    ' Keyed by dbName. gDatabasePresets is not among the
                                    ' collections a shared load resets, so the same preset name in
                                    ' two loaded files raises a duplicate-key error.
                                    gDatabasePresets.Add(_newClsDB, _newClsDB.dbName)
                                End If
                        End Select

                    Case "TEMP_DATABASES"
                        If bShared Then 'no "temporary" databases only at start - need to be shared

                        End If

                    ' Any other block name is taken as a workflow, and the header text becomes its
                    ' Name.
                    Case Else
                        'this block contains workflow stuff
                        Select Case ID
                            Case "DESCRIPTION"
                                'new workflow
                                workflow = New clsWorkflow
                                workflow.Name = currentblock
                                workflow.Description = values
                                workflow.isShared = bShared
                                ' Index is the count before this workflow is added. For example,
                                ' with two workflows already loaded, this one gets Index 3 and is
                                ' later added under the key "I3".
                                workflow.Index = gWorkflows.Count + 1
                                ' The comments array starts with one empty element 0, as SaveDiagram
                                ' and Save2Ini keep it. The first COMMENT fills element 1, so after n
                                ' comments the array has n + 1 elements.
                                Dim rComments(0) As CommentType
                                workflow.Comments = rComments
                                ' Each COMMENT line fills the slot at commentIndex - 1, then moves
                                ' the counter forward.
                                commentIndex = 2
                            Case "TRIGGER"
                                ' Unrecognised trigger text leaves Trigger at its current value.
                                Select Case values
                                    Case "TIME"
                                        workflow.Trigger = enumTrigger.eScheduled
                                    Case "FILE"
                                        workflow.Trigger = enumTrigger.eHotfolder
                                    Case "EXTERNAL"
                                        workflow.Trigger = enumTrigger.eExternal
                                End Select
                            Case "RUNDAYS"
                                workflow.RunDays = values
                            Case "RUNTIME"
                                workflow.RunTime = values
                            Case "SCRIPTINFO"
                                workflow.ScriptInfo = values
                            Case "SCANDIRECTORY"
                                workflow.ScanDirectory = values
                                workflow.ScanDirectoryOrg = values
                            Case "INCLUDESUBDIR"
                                workflow.IncludeSubdir = values

                            Case "DIRECTORYTRIGGER"
                                workflow.DirectoryTrigger = values

                            Case "USEARCHIVEBIT"
                                workflow.UseArchiveBit = values
                            Case "ARCHIVEBITOPTION"
                                Select Case values
                                    Case "0"
                                        workflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn
                                    Case "1"
                                        workflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOff
                                End Select

                            Case "INCLUDEHIDDEN"
                                workflow.IncludeHiddenFiles = values

                            Case "FILEORDER"
                                Select Case values
                                    Case "OLDEST"
                                        workflow.FileSortOrder = enumFileOrder.OldestFirst
                                    Case "NEWEST"
                                        workflow.FileSortOrder = enumFileOrder.NewestFirst
                                    Case "SMALLEST"
                                        workflow.FileSortOrder = enumFileOrder.SmallestFirst
                                    Case "BIGGEST"
                                        workflow.FileSortOrder = enumFileOrder.BiggestFirst
                                    Case "NAMEA"
                                        workflow.FileSortOrder = enumFileOrder.FilenameAZ
                                    Case "NAMED"
                                        workflow.FileSortOrder = enumFileOrder.FilenameZA
                                End Select

                            Case "INPUTFILTER"
                                workflow.InputFilter = values
                                workflow.InputFilterOrg = values
                            Case "REJECTFILTER"
                                workflow.RejectFilter = values
                                workflow.RejectFilterOrg = values

                            ' Save2Ini writes all three rejected-file keys, the chosen one with
                            ' "1" and the others with "0"; a key with "0" is passed over.
                            Case "SKIPREJECTED"
                                If values <> "0" Then workflow.RejectedOption = enumRejectedOption.Skip
                            Case "REMOVEREJECTED"
                                If values <> "0" Then workflow.RejectedOption = enumRejectedOption.Remove
                            Case "MOVEREJECTED"
                                If values <> "0" Then workflow.RejectedOption = enumRejectedOption.Move

                            Case "MOVEREJECTEDDIRECTORY"
                                workflow.RejectedDirectory = values

                            Case "INTERVAL"
                                workflow.Interval = values
                                workflow.IntervalOrg = values
                            Case "FIXED"
                                workflow.Fixed = values

                            Case "STABLETIMER"
                                workflow.StableTimer = values
                            Case "STOPONERROR"
                                workflow.StopOnError = values
                            Case "AUTOLOG"
                                workflow.AutoLog = values
                            Case "PROCESSLOCKED"
                                workflow.ProcessLockedFiles = values
                            Case "SINGLEFILEHANDLING"
                                workflow.SingleFileHandling = values

                            Case "COMMAND"
                                'split it, to recognize it and save it as correct object
                                workSplit = Split(values, "]~[", -1, CompareMethod.Text)
                                'tag should be an integer (array pointer)
                                workflow.CommandsCounter += 1
                                ' The counter is incremented before the ReDim, so element 0 of
                                ' Commands stays unused and the first command lands in element 1.
                                ReDim Preserve workflow.Commands(workflow.CommandsCounter)
                                workflow.Commands(workflow.CommandsCounter).Command = workSplit(0)
                                ' A tag that is not numeric makes CInt raise an error, which ends
                                ' the load.
                                workflow.Commands(workflow.CommandsCounter).iTag = CInt(workSplit(1))
                                workflow.Commands(workflow.CommandsCounter).Tooltip = Replace(workSplit(2), ")~(", vbCrLf)
                                Dim x As Short
                                For x = 3 To workSplit.Length - 1
                                    workflow.Commands(workflow.CommandsCounter).Data &= workSplit(x) & "]|["
                                    '##########################
                                    '### Speed up the startup queue
                                    '##########################
                                    StartupBusyIndicator()
                                Next
                                If workflow.Commands(workflow.CommandsCounter).Data <> "" Then
                                    ' Removes the trailing three-character "]|[" left by the loop.
                                    ' When there are no data fields, Data stays empty and is not
                                    ' touched.
                                    workflow.Commands(workflow.CommandsCounter).Data = workflow.Commands(workflow.CommandsCounter).Data.Substring(0, workflow.Commands(workflow.CommandsCounter).Data.Length - 3)
                                End If

                            Case "COMMENT"
                                ' Expects nine parts: left, top, width, height, text, color,
                                ' horizontal, vertical and index. Each "}|{" in the text becomes a
                                ' line break.
                                workSplit = Split(values, "]~[", -1, CompareMethod.Text)
                                ' ReDim Preserve grows the array while keeping earlier slots. For
                                ' the third comment, commentIndex is 4, so the upper bound becomes
                                ' 3, slot 3 is filled, and slots 0 to 2 keep their values.
                                ReDim Preserve workflow.Comments(commentIndex - 1)
                                workflow.Comments(commentIndex - 1).lLeft = CShort(workSplit(0))
                                workflow.Comments(commentIndex - 1).lTop = CShort(workSplit(1))
                                workflow.Comments(commentIndex - 1).lWidth = CShort(workSplit(2))
                                workflow.Comments(commentIndex - 1).lHeight = CShort(workSplit(3))
                                workflow.Comments(commentIndex - 1).CommentText = Replace(workSplit(4), "}|{", ControlChars.NewLine)
                                workflow.Comments(commentIndex - 1).lColor = CInt(workSplit(5))
                                workflow.Comments(commentIndex - 1).lHorizontal = CShort(workSplit(6))
                                workflow.Comments(commentIndex - 1).lVertical = CShort(workSplit(7))
                                workflow.Comments(commentIndex - 1).lIndex = CInt(workSplit(8))
                                commentIndex += 1
                            Case "DIAGRAM"
                                workflow.WorkflowDiagram = values
                            Case "CONNECTIONS"
                                workflow.WorkflowConnections = values
                            Case "COMMENTCONNECTIONS"
                                workflow.CommentConnections = values
                            Case "TRIGGERPROPERTIES"
                                workflow.TriggerProperties = values

                            Case "ENABLED"
                                Select Case values
                                    Case "0"
                                        workflow.Enabled = enumEnabled.eDisabled
                                    Case "1"
                                        workflow.Enabled = enumEnabled.eEnabled
                                    Case "2"
                                        workflow.Enabled = enumEnabled.eStandby
                                    Case "3"
                                        workflow.Enabled = enumEnabled.eSeparator
                                End Select
                                ' This key is what adds the workflow to gWorkflows, so a block
                                ' without ENABLED is never added. A second ENABLED in the same
                                ' block tries to add the same key again, which raises an error and
                                ' ends the load.
                                gWorkflows.Add(workflow, "I" & workflow.Index.ToString)
                        End Select

                End Select
            End If
            ' Called once for every line read, whether or not the line is used.
            StartupBusyIndicator()
        Loop
        objReader.Close()
        ' Exits here so the normal path does not fall into the error handler below.
        Exit Sub

L1:
        ' The reader is still Nothing if the error came before the file was opened.
        If objReader IsNot Nothing Then objReader.Close()
        ' The error is only shown and not raised again, so the caller sees a normal return after a
        ' failed load.
        MessageBox.Show(Err.Description, "ConfigurationLoad", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Existence is judged by whether the keyed lookup and the late-bound read of Registered
    ''' succeed; the value read is discarded. A missing key makes Collection.Item throw, which is
    ''' caught and returned as False.
    ''' </summary>
    Friend Function TriggerExists(strTriggerName As String) As Boolean

        Try
            Dim bRegistered As Boolean = gTriggers.Item(strTriggerName).Registered
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Always returns "[None]" first. Table names follow only when the INTERNAL preset is valid and
    ''' its database opens; otherwise the list holds just "[None]".
    ''' </summary>
    Friend Function GetConversionTables() As Collection
        Dim result As New Collection

        result.Add("[None]")

        If isValidDBpreset("INTERNAL") Then
            Dim DBPreset As clsDBpreset
            DBPreset = GetPresetDatabase("INTERNAL")
            Dim database As clsDatabase
            If DBPreset IsNot Nothing Then
                database = New clsDatabase
                ' Copies the preset's driver, name, description and timeouts into a fresh
                ' clsDatabase, which PresetOpenDatabase then opens.
                database.dbDriver = DBPreset.dbDriver
                database.strHandle = DBPreset.dbName
                database.strDescription = DBPreset.dbDescription
                database.intConnectionTimeout = DBPreset.dbConnectionTimeout
                database.intQueryTimeout = DBPreset.dbQueryTimeout

                If PresetOpenDatabase(DBPreset, database) Then
                    'database open now
                    Dim tablesAvailable As DataTable
                    ' The schema table gives one row per database object, with TABLE_TYPE and
                    ' TABLE_NAME columns.
                    tablesAvailable = database.dbCON.SchemaTables
                    Dim i As Integer
                    For i = 0 To tablesAvailable.Rows.Count - 1

                        ' Only rows whose type is exactly "TABLE" are listed, so other object
                        ' types such as views are left out.
                        If tablesAvailable.Rows(i).Item("TABLE_TYPE").ToString = "TABLE" Then
                            ' The prefix test is case-sensitive, so "INTERNAL_map" is hidden while
                            ' "internal_map" is listed.
                            If Not System.Text.RegularExpressions.Regex.IsMatch(tablesAvailable.Rows(i).Item("TABLE_NAME").ToString, "^INTERNAL_") Then
                                result.Add(tablesAvailable.Rows(i).Item("TABLE_NAME").ToString)
                            End If
                        End If

                    Next i
                    ' The connection is closed only after a successful open, once the table loop
                    ' has finished.
                    database.dbCON.Close()
                End If
                database = Nothing
                DBPreset = Nothing
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Turns SQL script text into a collection of single statements. bInteractive selects both the
    ''' line separator (CRLF or "}|{") and how problems are reported: a message box or the log.
    ''' </summary>
    Friend Function GetQueries(strQuery As String, bInteractive As Boolean) As Collection
        On Error GoTo SeriousTrouble
        'needs to split words
        Dim query As String = ""
        Dim result As New Collection
        Dim workArray() As String
        'First joins the lines, skipping blank lines and remarks
        If strQuery = "" Then Return Nothing

        If bInteractive Then
            workArray = Split(strQuery, vbCrLf, -1, CompareMethod.Text)
        Else
            workArray = Split(strQuery, "}|{", -1, CompareMethod.Text)
        End If
        Dim aLine As String
        For Each aLine In workArray
            If aLine.Trim(" "c) <> "" Then 'ignore blanklines
                ' The "--" test runs before trimming, so "  -- note" is not skipped here. The
                ' regex below still removes it, leaving only the added space.
                If Left(aLine, 2) <> "--" Then 'ignore "remarks"
                    aLine = aLine.Trim(" "c) 'ignore leading and traling spaces
                    ' The lazy first group makes the regex drop the text from the first "--"
                    ' on the line. For example, "a -- b -- c" keeps "a ". Each kept line is
                    ' followed by a space so that the joined lines stay separate words.
                    query = query & System.Text.RegularExpressions.Regex.Replace(aLine, "(.*?)(--.*)", "$1") & " "
                End If
            End If
        Next

        'Second removes any \t replacing them with space
        query = Replace(query, vbTab, " ")

        'Third removes any block comments
        query = System.Text.RegularExpressions.Regex.Replace(query, "/\*[\S\s]+?(?=\*/)\*/", "")

        'lastly split them and add them to collection
        If query.Contains(";") Then
            ' Each non-blank segment becomes one statement. "a; b;" gives "a" and "b". Text after
            ' the last semicolon is kept as well, so "a; b" also gives two statements.
            workArray = query.Split(";"c)
            For Each aLine In workArray
                If aLine.Trim(" "c) <> "" Then
                    result.Add(aLine.Trim(" "c))
                End If
            Next
        Else
            ' Without any semicolon, the result is always an empty collection. Only the message
            ' differs between blank text and unterminated text.
            Select Case query.Trim(" "c)
                Case ""
                    If bInteractive Then
                        MessageBox.Show("No queries found!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        LogMessage(">>> WARNING: no queries found!", LogMessageEnum.eError, True)
                    End If
                Case Else
                    If bInteractive Then
                        MessageBox.Show("Query is not closed by a semicolon!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        LogMessage(">>> ERROR: Query is not closed by a semicolon!", LogMessageEnum.eError, True)
                    End If
            End Select
        End If

        Return result
' Reached only through an error. Exit Function then returns Nothing, because result is never
' returned on this path.
SeriousTrouble:
        If bInteractive Then
            MessageBox.Show(Err.Description, "GetQueries", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            LogMessage(">>> ERROR in GetQueries: " & Err.Description, LogMessageEnum.eError, True)
        End If
        Exit Function
    End Function
End Module
