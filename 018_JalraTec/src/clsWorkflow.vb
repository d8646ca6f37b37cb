''' <summary>
''' Carries one workflow's definition and its run state together: directory and filters, trigger and
''' schedule settings, command list and diagram text, plus the counters and file queue used while it
''' runs. Several settings come in pairs, such as Interval and IntervalOrg or ScanDirectory and
''' ScanDirectoryOrg, kept in separate fields so that changing one leaves the other as it was. Each
''' property only reads or writes its own field, except the two auto-implemented ones at the end.
''' Nothing is validated and no event is raised. The array and collection properties hand out the
''' stored objects themselves rather than copies.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class clsWorkflow


	''' <summary>
	''' Has no initialiser, so Comments returns Nothing until a caller assigns an array.
	''' </summary>
	Private lComments() As CommentType
    Private lAutoLog As Boolean = False
    Private lIsPaired As Boolean = False
    ''' <summary>
    ''' Has no initialiser, so it starts False, like lRunnable.
    ''' </summary>
    Private lCanRun As Boolean
    Private lWorkflowDiagram As String = ""
    Private lWorkflowConnections As String = ""
    Private lCommentConnections As String = ""

    ''' <summary>
    ''' A Short, stored independently of the real upper bound of the command array.
    ''' </summary>
    Private lUpperIndex As Short = 0
    Private lScriptInfo As String = ""
    ''' <summary>
    ''' False by default; the class attaches no behaviour to it.
    ''' </summary>
    Private lIsShared As Boolean = False

    Private lName As String = ""

    Private lDescription As String = ""
    Private lScanDirectory As String = ""
    ''' <summary>
    ''' The Org fields start with the same default as their partners, except the input filter pair.
    ''' </summary>
    Private lScanDirectoryOrg As String = ""
    Private lIncludeSubdir As Boolean = False
    Private lUseArchiveBit As Boolean = False
    Private lArchiveBitOption As enumArchiveBitOption = enumArchiveBitOption.ArchiveBitOn
    Private lIncludeHiddenFiles As Boolean = False

    ''' <summary>
    ''' Starts as "." while InputFilterOrg starts empty, so the two differ on a new instance.
    ''' </summary>
    Private lInputFilter As String = "."
    Private lInputFilterOrg As String = ""
    ''' <summary>
    ''' Starts empty, while lRejectedOption defaults to Skip.
    ''' </summary>
    Private lRejectFilter As String = ""
    Private lRejectFilterOrg As String = ""
    Private lRejectedOption As enumRejectedOption = enumRejectedOption.Skip
    Private lRejectedDirectory As String = ""
    ''' <summary>
    ''' Stored as text rather than a number; both it and IntervalOrg start as "20", and no unit is
    ''' given here.
    ''' </summary>
    Private lInterval As String = "20"
    Private lIntervalOrg As String = "20"
    Private lTriggerProperties As String = ""
    ''' <summary>
    ''' Starts as eScheduled, with TriggerType eNormal.
    ''' </summary>
    Private lTrigger As enumTrigger = enumTrigger.eScheduled
    Private lTriggerType As enumTriggerType = enumTriggerType.eNormal
	Private lTriggerTypeOrg As enumTriggerType = enumTriggerType.eNormal
    Private lLastRun As String = ""
    ''' <summary>
    ''' A Long that also defaults to 20; this class does not relate it to Interval.
    ''' </summary>
    Private lStableTimer As Long = 20
    Private lEnabled As enumEnabled = enumEnabled.eEnabled
    Private lEnabledOrg As enumEnabled = enumEnabled.eEnabled
    Private lRunnable As Boolean
    ''' <summary>
    ''' Sized in the constructor. lCommandsCounter is a separate count and is not kept in step with
    ''' the array length.
    ''' </summary>
    Private lCommands() As WorkflowCommandType
    Private lCommandsCounter As Short = 0
	
	''' <summary>
	''' Has no initialiser, so it holds the default Date value until set.
	''' </summary>
	Private lEventTimer As Date
	Private lSingleFileHandling As Boolean = False
	Private lOnError As Boolean = False
	''' <summary>
	''' A Short starting at 0, independent of lOnError.
	''' </summary>
	Private lOnErrorCommandIndex As Short = 0
    Private lAbortCommands As Boolean = False
    Private lParentScanner As Integer = 0
    Private lFileListCount As Integer = 0
    Private lCurrentFile As Integer = 0
    ''' <summary>
    ''' Seven "1" characters by default; the setter accepts a string of any length.
    ''' </summary>
    Private lRunDays As String = "1111111"
    ''' <summary>
    ''' Twenty-four "1" characters by default, with no length check on assignment.
    ''' </summary>
    Private lRunTime As String = "111111111111111111111111"
    Private lProcessed As Integer = 0
    Private lReschedule As String = ""
    Private lRescheduleID As Short = 0
    ''' <summary>
    ''' Starts as OldestFirst.
    ''' </summary>
    Private lFileSortOrder As enumFileOrder = enumFileOrder.OldestFirst

    ''' <summary>
    ''' Created together with the instance; a Visual Basic Collection is indexed from 1.
    ''' </summary>
    Private lFileQueue As New Collection
    Private lCommandIndex As Short = 0
    Private lFunctionValue As String = ""
    Private lProcessLockedFiles As Boolean = False
    Private lDirectoryTrigger As Boolean = False

    ''' <summary>
    ''' An Integer rather than a flag; this class never compares it with lErrorCounter.
    ''' </summary>
    Private lStopOnError As Integer = 0
    Private lErrorCounter As Integer = 0

    ''' <summary>
    ''' Index and ID are independent integers, both 0 until set.
    ''' </summary>
    Private lIndex As Integer = 0
    Private lID As Integer = 0

    ''' <summary>
    ''' Twelve "1" characters by default, stored exactly as given.
    ''' </summary>
    Private lFixed As String = "111111111111"

    Public Sub New()
        MyBase.New()
        ' Creates a one-element array at index 0, so Commands is not Nothing right after
        ' construction.
        ReDim lCommands(0)
    End Sub

    '005 start
    Public Property TriggerProperties() As String
        Get
            TriggerProperties = lTriggerProperties
        End Get
        Set(ByVal Value As String)
            lTriggerProperties = Value
        End Set
    End Property
    '005 slut


    '006 start
    Public Property Fixed() As String
        Get
            Fixed = lFixed
        End Get
        Set(ByVal Value As String)
            lFixed = Value
        End Set
    End Property
    '006 slut

    Public Property CommentConnections() As String
        Get
            CommentConnections = lCommentConnections
        End Get
        Set(ByVal Value As String)
            lCommentConnections = Value
        End Set
    End Property


    Public Property ID() As Integer
        Get
            ID = lID
        End Get
        Set(ByVal Value As Integer)
            ' Not checked for uniqueness against other workflows.
            lID = Value
        End Set
    End Property


    Public Property Index() As Integer
        Get
            Index = lIndex
        End Get
        Set(ByVal Value As Integer)
            lIndex = Value
        End Set
    End Property


    Public Property ErrorCounter() As Integer
        Get
            ErrorCounter = lErrorCounter
        End Get
        Set(ByVal Value As Integer)
            ' Stored as given; nothing here increments or resets it.
            lErrorCounter = Value
        End Set
    End Property

    Public Property StopOnError() As Integer
        Get
            StopOnError = lStopOnError
        End Get
        Set(ByVal Value As Integer)
            lStopOnError = Value
        End Set
    End Property


    Public Property DirectoryTrigger() As Boolean
        Get
            DirectoryTrigger = lDirectoryTrigger
        End Get
        Set(ByVal Value As Boolean)
            lDirectoryTrigger = Value
        End Set
    End Property

    Public Property ProcessLockedFiles() As Boolean
        Get
            ProcessLockedFiles = lProcessLockedFiles
        End Get
        Set(ByVal Value As Boolean)
            lProcessLockedFiles = Value
        End Set
    End Property

    Public Property FunctionValue() As String
        Get
            FunctionValue = lFunctionValue
        End Get
        Set(ByVal Value As String)
            ' Holds any text and starts empty.
            lFunctionValue = Value
        End Set
    End Property

    Public Property CommandIndex() As Short
        Get
            CommandIndex = lCommandIndex
        End Get
        Set(ByVal Value As Short)
            ' A Short, not bounded by the command array here.
            lCommandIndex = Value
        End Set
    End Property

    Public Property FileQueue() As Collection
        Get
            ' Returns the live collection, so adding or removing items through it changes this
            ' workflow's queue.
            FileQueue = lFileQueue
        End Get
        Set(ByVal Value As Collection)
            ' Replaces the queue reference; existing items are not carried over.
            lFileQueue = Value
        End Set
    End Property

    Public Property FileSortOrder() As enumFileOrder
        Get
            FileSortOrder = lFileSortOrder
        End Get
        Set(ByVal Value As enumFileOrder)
            lFileSortOrder = Value
        End Set
    End Property


    Public Property RescheduleID() As Short
        Get
            RescheduleID = lRescheduleID
        End Get
        Set(ByVal Value As Short)
            ' A Short, stored separately from the Reschedule text.
            lRescheduleID = Value
        End Set
    End Property

    Public Property Reschedule() As String
        Get
            Reschedule = lReschedule
        End Get
        Set(ByVal Value As String)
            lReschedule = Value
        End Set
    End Property


    Public Property Processed() As Integer
        Get
            Processed = lProcessed
        End Get
        Set(ByVal Value As Integer)
            ' An Integer starting at 0 that this class never increments.
            lProcessed = Value
        End Set
    End Property

    Public Property RunTime() As String
        Get
            RunTime = lRunTime
        End Get
        Set(ByVal Value As String)
            ' Stored as given, without checking the length or the characters.
            lRunTime = Value
        End Set
    End Property
    Public Property RunDays() As String
        Get
            RunDays = lRunDays
        End Get
        Set(ByVal Value As String)
            lRunDays = Value
        End Set
    End Property

    Public Property CurrentFile() As Integer
        Get
            CurrentFile = lCurrentFile
        End Get
        Set(ByVal Value As Integer)
            ' CurrentFile and FileListCount are stored separately; this class does not keep
            ' CurrentFile within FileListCount.
            lCurrentFile = Value
        End Set
    End Property

    Public Property FileListCount() As Integer
        Get
            FileListCount = lFileListCount
        End Get
        Set(ByVal Value As Integer)
            lFileListCount = Value
        End Set
    End Property

    Public Property ParentScanner() As Integer
        Get
            ParentScanner = lParentScanner
        End Get
        Set(ByVal Value As Integer)
            ' Starts at 0 and is stored as a plain number.
            lParentScanner = Value
        End Set
    End Property

    Public Property AbortCommands() As Boolean
        Get
            AbortCommands = lAbortCommands
        End Get
        Set(ByVal Value As Boolean)
            ' A flag only; setting it does not stop anything inside this class.
            lAbortCommands = Value
        End Set
    End Property

    Public Property OnErrorCommandIndex() As Short
        Get
            OnErrorCommandIndex = lOnErrorCommandIndex
        End Get
        Set(ByVal Value As Short)
            ' Stored independently of OnError, so setting an index does not turn OnError on.
            lOnErrorCommandIndex = Value
        End Set
    End Property


    Public Property OnError() As Boolean
        Get
            OnError = lOnError
        End Get
        Set(ByVal Value As Boolean)
            lOnError = Value
        End Set
    End Property

    Public Property SingleFileHandling() As Boolean
        Get
            SingleFileHandling = lSingleFileHandling
        End Get
        Set(ByVal Value As Boolean)
            lSingleFileHandling = Value
        End Set
    End Property

    Public Property EventTimer() As Date
        Get
            EventTimer = lEventTimer
        End Get
        Set(ByVal Value As Date)
            ' Accepts any Date value.
            lEventTimer = Value
        End Set
    End Property
	Public Property CommandsCounter() As Short
		Get
            CommandsCounter = lCommandsCounter
		End Get
		Set(ByVal Value As Short)
            ' Not derived from Commands; the class does not check it against the array length.
            lCommandsCounter = Value
		End Set
	End Property

	Public Property Commands() As WorkflowCommandType()
		Get
            ' Returns the stored array rather than a copy, so writes to its elements change this
            ' workflow.
            Commands = lCommands
		End Get
		Set(ByVal Value As WorkflowCommandType())
            ' Takes the caller's array as it is; CommandsCounter is not updated to match its
            ' length.
            lCommands = Value
		End Set
	End Property

    Public Property Runnable() As Boolean
        Get
            Runnable = lRunnable
        End Get
        Set(ByVal Value As Boolean)
            ' Runnable and canRun are separate flags, and both start False.
            lRunnable = Value
        End Set
    End Property

    Public Property Enabled() As enumEnabled
        Get
            Enabled = lEnabled
        End Get
        Set(ByVal Value As enumEnabled)
            ' Setting Enabled leaves EnabledOrg unchanged.
            lEnabled = Value
        End Set
    End Property
	Public Property EnabledOrg() As enumEnabled
		Get
            EnabledOrg = lEnabledOrg
		End Get
		Set(ByVal Value As enumEnabled)
            lEnabledOrg = Value
		End Set
	End Property

	Public Property StableTimer() As Long
		Get
            StableTimer = lStableTimer
		End Get
		Set(ByVal Value As Long)
            ' A Long, so it holds values well beyond the Short range used by the index properties.
            lStableTimer = Value
		End Set
	End Property

    Public Property LastRun() As String
        Get
            LastRun = lLastRun
        End Get
        Set(ByVal Value As String)
            ' Stored as text; no date format is enforced.
            lLastRun = Value
        End Set
    End Property
	Public Property TriggerTypeOrg() As enumTriggerType
		Get
            TriggerTypeOrg = lTriggerTypeOrg
		End Get
		Set(ByVal Value As enumTriggerType)
            ' Setting TriggerTypeOrg leaves TriggerType unchanged.
            lTriggerTypeOrg = Value
		End Set
	End Property

    Public Property TriggerType() As enumTriggerType
        Get
            TriggerType = lTriggerType
        End Get
        Set(ByVal Value As enumTriggerType)
            lTriggerType = Value
        End Set
    End Property

    Public Property Trigger() As enumTrigger
        Get
            Trigger = lTrigger
        End Get
        Set(ByVal Value As enumTrigger)
            lTrigger = Value
        End Set
    End Property

	Public Property IntervalOrg() As String
		Get
            IntervalOrg = lIntervalOrg
		End Get
		Set(ByVal Value As String)
            ' Setting IntervalOrg does not touch Interval.
            lIntervalOrg = Value
		End Set
	End Property

    Public Property Interval() As String
        Get
            Interval = lInterval
        End Get
        Set(ByVal Value As String)
            lInterval = Value
        End Set
    End Property

    Public Property RejectedDirectory() As String
        Get
            RejectedDirectory = lRejectedDirectory
        End Get
        Set(ByVal Value As String)
            lRejectedDirectory = Value
        End Set
    End Property

    Public Property RejectedOption() As enumRejectedOption
        Get
            RejectedOption = lRejectedOption
        End Get
        Set(ByVal Value As enumRejectedOption)
            lRejectedOption = Value
        End Set
    End Property

	Public Property RejectFilterOrg() As String
		Get
            RejectFilterOrg = lRejectFilterOrg
		End Get
		Set(ByVal Value As String)
            ' Setting RejectFilterOrg does not touch RejectFilter.
            lRejectFilterOrg = Value
		End Set
	End Property

    Public Property RejectFilter() As String
        Get
            RejectFilter = lRejectFilter
        End Get
        Set(ByVal Value As String)
            lRejectFilter = Value
        End Set
    End Property

	Public Property InputFilterOrg() As String
		Get
            InputFilterOrg = lInputFilterOrg
		End Get
		Set(ByVal Value As String)
            ' Setting InputFilterOrg does not touch InputFilter.
            lInputFilterOrg = Value
		End Set
	End Property

    Public Property InputFilter() As String
        Get
            InputFilter = lInputFilter
        End Get
        Set(ByVal Value As String)
            lInputFilter = Value
        End Set
    End Property

    Public Property IncludeHiddenFiles() As Boolean
        Get
            IncludeHiddenFiles = lIncludeHiddenFiles
        End Get
        Set(ByVal Value As Boolean)
            lIncludeHiddenFiles = Value
        End Set
    End Property

    Public Property ArchiveBitOption() As enumArchiveBitOption
        Get
            ArchiveBitOption = lArchiveBitOption
        End Get
        Set(ByVal Value As enumArchiveBitOption)
            ' Stored even while UseArchiveBit is False.
            lArchiveBitOption = Value
        End Set
    End Property


    Public Property UseArchiveBit() As Boolean
        Get
            UseArchiveBit = lUseArchiveBit
        End Get
        Set(ByVal Value As Boolean)
            lUseArchiveBit = Value
        End Set
    End Property


    Public Property IncludeSubdir() As Boolean
        Get
            IncludeSubdir = lIncludeSubdir
        End Get
        Set(ByVal Value As Boolean)
            lIncludeSubdir = Value
        End Set
    End Property

	Public Property ScanDirectoryOrg() As String
		Get
            ScanDirectoryOrg = lScanDirectoryOrg
		End Get
		Set(ByVal Value As String)
            ' Setting ScanDirectoryOrg does not change ScanDirectory.
            lScanDirectoryOrg = Value
		End Set
	End Property

    Public Property ScanDirectory() As String
        Get
            ScanDirectory = lScanDirectory
        End Get
        Set(ByVal Value As String)
            lScanDirectory = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Description = lDescription
        End Get
        Set(ByVal Value As String)
            lDescription = Value
        End Set
    End Property

    Public Property isShared() As Boolean
        Get
            isShared = lIsShared
        End Get
        Set(ByVal Value As Boolean)
            lIsShared = Value
        End Set
    End Property

    Public Property ScriptInfo() As String
        Get
            ScriptInfo = lScriptInfo
        End Get
        Set(ByVal Value As String)
            lScriptInfo = Value
        End Set
    End Property

    Public Property UpperIndex() As Short
        Get
            UpperIndex = lUpperIndex
        End Get
        Set(ByVal Value As Short)
            ' Not checked against the size of Commands.
            lUpperIndex = Value
        End Set
    End Property

    Public Property WorkflowConnections() As String
        Get
            WorkflowConnections = lWorkflowConnections
        End Get
        Set(ByVal Value As String)
            ' Both connection strings and the diagram text are stored as opaque text, with no
            ' parsing here.
            lWorkflowConnections = Value
        End Set
    End Property

    Public Property WorkflowDiagram() As String
        Get
            WorkflowDiagram = lWorkflowDiagram
        End Get
        Set(ByVal Value As String)
            lWorkflowDiagram = Value
        End Set
    End Property

    Public Property canRun() As Boolean
        Get
            canRun = lCanRun
        End Get
        Set(ByVal Value As Boolean)
            lCanRun = Value
        End Set
    End Property

    Public Property isPaired() As Boolean
        Get
            isPaired = lIsPaired
        End Get
        Set(ByVal Value As Boolean)
            lIsPaired = Value
        End Set
    End Property

    Public Property AutoLog() As Boolean
        Get
            AutoLog = lAutoLog
        End Get
        Set(ByVal Value As Boolean)
            lAutoLog = Value
        End Set
    End Property

    Public Property Comments() As CommentType()
        Get
            ' Nothing until assigned, because lComments has no initial array.
            Comments = lComments
        End Get
        Set(ByVal Value As CommentType())
            lComments = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Name = lName
        End Get
        Set(ByVal Value As String)
            lName = Value
        End Set
    End Property

    ''' <summary>
    ''' Auto-implemented and starts at 0.
    ''' </summary>
    Public Property TrackingStep() As Integer

    ''' <summary>
    ''' Auto-implemented and starts as Nothing, unlike the string fields above, which start as empty
    ''' text.
    ''' </summary>
    Public Property DOSfilter() As String
End Class
