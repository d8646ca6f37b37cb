''' <summary>
''' Holds application-wide settings as plain properties: version parts, logging switches and tables,
''' pairing, backup, plugin visibility and validation. Every setter stores its value without checks
''' or side effects, so range and consistency checks are left to the code that fills or reads it.
''' The defaults come from the field initialisers, so a new instance has values for every option
''' before any are loaded.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class clsConfiguration


	''' <summary>
	''' The version parts are strings that start as "0" and accept any text, with no numeric
	''' parsing.
	''' </summary>
	Private lMajorVersion As String = "0"
	Private lMinorVersion As String = "0"
	Private lRevision As String = "0"
	Private lTitle As String = ""
	''' <summary>
	''' Logging starts off while VerboseLogging starts on; this class does not link the two flags.
	''' </summary>
	Private lEnableLogging As Boolean = False

	''' <summary>
	''' Starts empty, so no database is named until one is assigned.
	''' </summary>
	Private lInternalDatabase As String = ""
	''' <summary>
	''' One of the options that start as True, along with ProcesReadOnly, VerboseLogging and
	''' Validation.
	''' </summary>
	Private lAutoLogInternal As Boolean = True
	Private lProcesReadOnly As Boolean = True
	Private lShowUnstableMessages As Boolean = False
	Private lAutomaticCrashRecovery As Boolean = False
	Private lEnableWebDaemon As Boolean = False
	Private lLog2Database As Boolean = False
	''' <summary>
	''' LogTable and LogQueryTable are separate names, both empty by default; setting one does not
	''' fill the other.
	''' </summary>
	Private lLogTable As String = ""
	Private lLogQueryTable As String = ""
	Private lLogErrors As Boolean = False
    Private lLogQueries As Boolean = False
    ''' <summary>
    ''' DisableAllLog is stored independently of EnableLogging and the other log switches, and how
    ''' they combine is decided by their readers.
    ''' </summary>
    Private lDisableAllLog As Boolean = False

    ''' <summary>
    ''' Filters are case-insensitive unless this is set.
    ''' </summary>
    Private lFiltersCaseSensitive As Boolean = False
    ''' <summary>
    ''' Starts empty; the path is not checked or created on assignment.
    ''' </summary>
    Private lLogDirectory As String = ""
    Private lShowCommandIdentifier As Boolean = False

    ''' <summary>
    ''' Pairing and the paired settings below are stored separately, so enabling Pairing does not
    ''' require daemons or tables to be set.
    ''' </summary>
    Private lPairing As Boolean = False
    Private lPairedDaemons As String = ""
    Private lPairedHashingTable As String = ""
    Private lPairedPartnerTable As String = ""
    ''' <summary>
    ''' Starts as optionRestart and sits next to PairedRestartDelay, which has its own default.
    ''' </summary>
    Private lPairedFailOption As enumPairedFailOption = enumPairedFailOption.optionRestart
    ''' <summary>
    ''' Stored as a Short, so it cannot exceed 32767; it starts at 60, and no unit is defined here.
    ''' </summary>
    Private lPairedRestartDelay As Short = 60

    Private lVerboseLogging As Boolean = True

    ''' <summary>
    ''' AutoBackup can be turned on while BackupDirectory is still empty, because nothing here ties
    ''' the two together.
    ''' </summary>
    Private lAutoBackup As Boolean = False
    Private lBackupDirectory As String = ""
    ''' <summary>
    ''' Stored as a Short with a default of 5; zero and negative values are accepted.
    ''' </summary>
    Private lBackupGenerations As Short = 5

    ''' <summary>
    ''' False by default, so unregistered plugins are not hidden.
    ''' </summary>
    Private lHideUnregistered As Boolean = False
    Private lValidation As Boolean = True
    ''' <summary>
    ''' Created together with the instance, so VariableGroups returns a collection until a caller
    ''' replaces it.
    ''' </summary>
    Private lVarGroups As New Collection

    Friend Property VariableGroups() As Collection
        Set(ByVal Value As Collection)
            ' Replaces the reference; the previous collection is neither copied nor cleared.
            lVarGroups = Value
        End Set
        Get
            ' Returns the stored collection itself, so items added through it change this
            ' configuration.
            VariableGroups = lVarGroups
        End Get
    End Property


    Friend Property Validation() As Boolean
        Set(ByVal Value As Boolean)
            ' Starts True from its field initialiser.
            lValidation = Value
        End Set
        Get
            Validation = lValidation
        End Get
    End Property

    Friend Property HideUnregisteredPlugins() As Boolean
        Set(ByVal Value As Boolean)
            lHideUnregistered = Value
        End Set
        Get
            HideUnregisteredPlugins = lHideUnregistered
        End Get
    End Property


	Friend Property AutoBackup() As Boolean
		Set(ByVal Value As Boolean)
			lAutoBackup = Value
		End Set
		Get
			AutoBackup = lAutoBackup
		End Get
	End Property

	Friend Property BackupDirectory() As String
		Set(ByVal Value As String)
			' Any text is accepted, including an empty string.
			lBackupDirectory = Value
		End Set
		Get
			BackupDirectory = lBackupDirectory
		End Get
	End Property

	Friend Property BackupGenerations() As Short
		Set(ByVal Value As Short)
			' Negative values are stored as given.
			lBackupGenerations = Value
		End Set
		Get
			BackupGenerations = lBackupGenerations
		End Get
	End Property

	Friend Property VerboseLogging() As Boolean
		Set(ByVal Value As Boolean)
			lVerboseLogging = Value
		End Set
		Get
			VerboseLogging = lVerboseLogging
		End Get
	End Property

    Friend Property PairedRestartDelay() As Short
        Set(ByVal Value As Short)
            ' Values are not checked to be positive.
            lPairedRestartDelay = Value
        End Set
        Get
            PairedRestartDelay = lPairedRestartDelay
        End Get
    End Property

    Friend Property PairedFailOption() As enumPairedFailOption
        Set(ByVal Value As enumPairedFailOption)
            lPairedFailOption = Value
        End Set
        Get
            PairedFailOption = lPairedFailOption
        End Get
    End Property

    Friend Property PairedPartnerTable() As String
        Set(ByVal Value As String)
            lPairedPartnerTable = Value
        End Set
        Get
            PairedPartnerTable = lPairedPartnerTable
        End Get
    End Property

    Friend Property PairedHashingTable() As String
        Set(ByVal Value As String)
            lPairedHashingTable = Value
        End Set
        Get
            PairedHashingTable = lPairedHashingTable
        End Get
    End Property

    Friend Property PairedDaemons() As String
        Set(ByVal Value As String)
            ' A single string; any list format inside it is left to the code that reads it.
            lPairedDaemons = Value
        End Set
        Get
            PairedDaemons = lPairedDaemons
        End Get
    End Property

    Friend Property Pairing() As Boolean
        Set(ByVal Value As Boolean)
            lPairing = Value
        End Set
        Get
            Pairing = lPairing
        End Get
    End Property


    Friend Property ShowCommandIdentifier() As Boolean
        Set(ByVal Value As Boolean)
            lShowCommandIdentifier = Value
        End Set
        Get
            ShowCommandIdentifier = lShowCommandIdentifier
        End Get
    End Property


    Friend Property LogDirectory() As String
        Set(ByVal Value As String)
            ' Stored as given, with no trailing separator added or removed.
            lLogDirectory = Value
        End Set
        Get
            LogDirectory = lLogDirectory
        End Get
    End Property

    Friend Property FiltersCaseSensitive() As Boolean
        Set(ByVal Value As Boolean)
            lFiltersCaseSensitive = Value
        End Set
        Get
            FiltersCaseSensitive = lFiltersCaseSensitive
        End Get
    End Property

    Friend Property DisableAllLog() As Boolean
        Set(ByVal Value As Boolean)
            lDisableAllLog = Value
        End Set
        Get
            DisableAllLog = lDisableAllLog
        End Get
    End Property

	Friend Property LogQueries() As Boolean
		Set(ByVal Value As Boolean)
			lLogQueries = Value
		End Set
		Get
			LogQueries = lLogQueries
		End Get
	End Property

	Friend Property LogErrors() As Boolean
		Set(ByVal Value As Boolean)
			lLogErrors = Value
		End Set
		Get
			LogErrors = lLogErrors
		End Get
	End Property

	Friend Property LogQueryTable() As String
		Set(ByVal Value As String)
			lLogQueryTable = Value
		End Set
		Get
			LogQueryTable = lLogQueryTable
		End Get
	End Property

	Friend Property LogTable() As String
		Set(ByVal Value As String)
			lLogTable = Value
		End Set
		Get
			LogTable = lLogTable
		End Get
	End Property

	Friend Property Log2Database() As Boolean
		Set(ByVal Value As Boolean)
			lLog2Database = Value
		End Set
		Get
			Log2Database = lLog2Database
		End Get
	End Property

	Friend Property EnableWebDaemon() As Boolean
		Set(ByVal Value As Boolean)
			lEnableWebDaemon = Value
		End Set
		Get
			EnableWebDaemon = lEnableWebDaemon
		End Get
	End Property

	Friend Property AutomaticCrashRecovery() As Boolean
		Set(ByVal Value As Boolean)
			lAutomaticCrashRecovery = Value
		End Set
		Get
			AutomaticCrashRecovery = lAutomaticCrashRecovery
		End Get
	End Property

	Friend Property ShowUnstableMessages() As Boolean
		Set(ByVal Value As Boolean)
			lShowUnstableMessages = Value
		End Set
		Get
			ShowUnstableMessages = lShowUnstableMessages
		End Get
	End Property

	Friend Property ProcesReadOnly() As Boolean
		Set(ByVal Value As Boolean)
			lProcesReadOnly = Value
		End Set
		Get
			ProcesReadOnly = lProcesReadOnly
		End Get
	End Property

	Friend Property AutoLogInternal() As Boolean
		Set(ByVal Value As Boolean)
			lAutoLogInternal = Value
		End Set
		Get
			AutoLogInternal = lAutoLogInternal
		End Get
	End Property

	Friend Property InternalDatabase() As String
		Set(ByVal Value As String)
			lInternalDatabase = Value
		End Set
		Get
			InternalDatabase = lInternalDatabase
		End Get
	End Property

	Friend Property EnableLogging() As Boolean
		Set(ByVal Value As Boolean)
			lEnableLogging = Value
		End Set
		Get
			EnableLogging = lEnableLogging
		End Get
	End Property

	Friend Property Title() As String
		Set(ByVal Value As String)
			lTitle = Value
		End Set
		Get
			Title = lTitle
		End Get
	End Property

	Friend Property RevisionVersion() As String
		Set(ByVal Value As String)
			lRevision = Value
		End Set
		Get
			RevisionVersion = lRevision
		End Get
	End Property

	Friend Property MinorVersion() As String
		Set(ByVal Value As String)
			lMinorVersion = Value
		End Set
		Get
			MinorVersion = lMinorVersion
		End Get
	End Property

	Friend Property MajorVersion() As String
		Set(ByVal Value As String)
			' Stored as text, so "10" and "010" stay distinct.
			lMajorVersion = Value
		End Set
		Get
			MajorVersion = lMajorVersion
		End Get
	End Property

	''' <summary>
	''' Auto-implemented and starts empty.
	''' </summary>
	Friend Property ExcelPath() As String = ""

	''' <summary>
	''' Minutes the monitor waits for a ping from the main loop before it restarts the daemon.
	''' </summary>
	Friend Property MonitorDaemonDelay() As Integer = 5
End Class
