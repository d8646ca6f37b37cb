''' <summary>
''' Holds product, licensing, update and logging settings in private fields behind Friend
''' properties, so only code in the same assembly can reach them. Most properties are read-only
''' getters. Machine info, the DBO flag, the startup and log locations, and the web-update version
''' and URL also have setters, so other code in the assembly can change them at run time. Each
''' getter returns its field directly with no validation or fallback, so an unassigned field reads
''' as Nothing, False or zero.
''' </summary>
Public Class ProductInfo
    Private lTrial As Boolean
    Private lBeta As Boolean
    ''' <summary>
    ''' As a Short this count tops out at 32767, and nothing here rejects a negative value.
    ''' </summary>
    Private lNumDaemons As Short
    ''' <summary>
    ''' Kept as plain text, and no code in this class parses or compares it as a date, so callers
    ''' must cope with its format and with Nothing.
    ''' </summary>
    Private lExpiration As String
    Private lDongleIndex As Short
    Private lApplicationVersion As String
    Private lVersion As String
    Private lLicenseHive As String
    Private lCompany As String
    Private lProductName As String
    Private lProductNameShort As String
    Private lConfigIni As String
    Private lSharedIni As String
    Private lServiceName As String
    Private lPluginPrefix As String
    Private lTriggerPrefix As String
    Private lLicExt As String
    Private lLicExe As String
    Private lHelpfile As String
    Private lBuyURL As String
    Private lWebUpdatePath As String
    Private lWebUpdateCheck As String
    Private lWebUpdateUrl As String
    Private lWebUpdateVersion As String
    Private lDBO As Boolean
    Private lMachineInfo As String

    Private lSpecial As String

    Private lLogName As String
    Private lLogDir As String

    Private lStartupDir As String
    Private lRemoteControlService As String
    ''' <summary>
    ''' The port is held as a string, so any conversion to a number and any range check fall to the
    ''' code that reads it.
    ''' </summary>
    Private lRemoteControlPort As String
    Friend ReadOnly Property RemoteControlService() As String
        Get
            Return lRemoteControlService
        End Get
    End Property

    Friend ReadOnly Property RemoteControlPort() As String
        Get
            Return lRemoteControlPort
        End Get
    End Property

    ''' <summary>
    ''' ApplicationVersion and Version read separate fields, and this class keeps no link between
    ''' them, so one can differ from or exist without the other.
    ''' </summary>
    Friend ReadOnly Property ApplicationVersion() As String
        Get
            Return lApplicationVersion
        End Get
    End Property

    Friend ReadOnly Property TriggerPrefix() As String
        Get
            Return lTriggerPrefix
        End Get
    End Property

    Friend ReadOnly Property Version() As String
        Get
            Return lVersion
        End Get
    End Property

    Friend ReadOnly Property Special() As String
        Get
            Return lSpecial
        End Get
    End Property


    ''' <summary>
    ''' A setter replaces the stored value with no checks, so Nothing or an empty string is kept as
    ''' given.
    ''' </summary>
    Friend Property MachineInfo() As String
        Get
            Return lMachineInfo
        End Get
        Set(ByVal value As String)
            lMachineInfo = value
        End Set
    End Property

    Friend ReadOnly Property LicenseHive() As String
        Get
            Return lLicenseHive
        End Get
    End Property

    Friend ReadOnly Property HelpFile() As String
        Get
            Return lHelpfile
        End Get
    End Property

    Friend ReadOnly Property BuyURL() As String
        Get
            Return lBuyURL
        End Get
    End Property

    Friend ReadOnly Property ConfigIni() As String
        Get
            Return lConfigIni
        End Get
    End Property

    ''' <summary>
    ''' Reads False until a caller assigns it.
    ''' </summary>
    Friend Property DBO() As Boolean
        Get
            Return lDBO
        End Get
        Set(ByVal value As Boolean)
            lDBO = value
        End Set
    End Property

    Friend ReadOnly Property PluginPrefix() As String
        Get
            Return lPluginPrefix
        End Get
    End Property

    Friend ReadOnly Property SharedIni() As String
        Get
            Return lSharedIni
        End Get
    End Property

    ''' <summary>
    ''' The directory is stored exactly as assigned, with no added trailing separator and no check
    ''' that it exists.
    ''' </summary>
    Friend Property StartupDir() As String
        Get
            Return lStartupDir
        End Get
        Set(ByVal value As String)
            lStartupDir = value
        End Set
    End Property

    Friend ReadOnly Property NumDaemons() As Short
        Get
            Return lNumDaemons
        End Get
    End Property

    Friend ReadOnly Property ServiceName() As String
        Get
            Return lServiceName
        End Get
    End Property

    ''' <summary>
    ''' WebUpdateVersion and WebUpdateUrl can be reassigned, while WebUpdateCheck and WebUpdatePath
    ''' have getters only, so only the first two can change through this class.
    ''' </summary>
    Friend Property WebUpdateVersion() As String
        Get
            Return lWebUpdateVersion
        End Get
        Set(ByVal value As String)
            lWebUpdateVersion = value
        End Set
    End Property

    Friend ReadOnly Property WebUpdateCheck() As String
        Get
            Return lWebUpdateCheck
        End Get
    End Property

    Friend Property WebUpdateUrl() As String
        Get
            Return lWebUpdateUrl
        End Get
        Set(ByVal value As String)
            lWebUpdateUrl = value
        End Set
    End Property

    Friend ReadOnly Property WebUpdatePath() As String
        Get
            Return lWebUpdatePath
        End Get
    End Property

    ''' <summary>
    ''' isTrial and isBeta return lTrial and lBeta, which are both False on a new instance.
    ''' </summary>
    Friend ReadOnly Property isTrial() As Boolean
        Get
            Return lTrial
        End Get
    End Property

    Friend ReadOnly Property isBeta() As Boolean
        Get
            Return lBeta
        End Get
    End Property

    Friend ReadOnly Property Expiration() As String
        Get
            Return lExpiration
        End Get
    End Property

    ''' <summary>
    ''' Like NumDaemons this is a Short, so it cannot hold an index above 32767.
    ''' </summary>
    Friend ReadOnly Property DongleIndex() As Short
        Get
            Return lDongleIndex
        End Get
    End Property

    Friend ReadOnly Property Company() As String
        Get
            Return lCompany
        End Get
    End Property

    Friend ReadOnly Property ProductName() As String
        Get
            Return lProductName
        End Get
    End Property

    Friend ReadOnly Property ProductNameShort() As String
        Get
            Return lProductNameShort
        End Get
    End Property

    Friend ReadOnly Property LicExt() As String
        Get
            Return lLicExt
        End Get
    End Property

    Friend ReadOnly Property LicExe() As String
        Get
            Return lLicExe
        End Get
    End Property

    ''' <summary>
    ''' LogName and LogDir are stored separately and never joined here, so the caller must build any
    ''' full log path from the two.
    ''' </summary>
    Friend Property LogName() As String
        Get
            Return lLogName
        End Get
        Set(ByVal value As String)
            lLogName = value
        End Set
    End Property

    Friend Property LogDir() As String
        Get
            Return lLogDir
        End Get
        Set(ByVal value As String)
            lLogDir = value
        End Set
    End Property

End Class
