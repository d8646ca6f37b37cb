''' <summary>
''' Holds the fixed settings of one product edition, plus a few values filled in at run time, as
''' private fields. Each field is exposed through a Friend property, so only code in the same
''' assembly can read it. Most fields get their value from an initializer and have read-only
''' properties, so every instance returns the same text and flags. Seven properties also have
''' setters, for the update address and version, the startup and log folders, the log name, machine
''' details and the DBO flag. No property checks or changes the value it stores or returns, and each
''' instance keeps its own copy of the settable values.
''' </summary>
Public Class ProductInfo
    ''' <summary>
    ''' The trial and beta flags are fixed at build time; isTrial and isBeta have no setters, so
    ''' nothing at run time can change them.
    ''' </summary>
    Private lTrial As Boolean = True
    Private lBeta As Boolean = False
    Private lNumDaemons As Short = 1
    ''' <summary>
    ''' Kept as a day-month-year string rather than a Date, so any caller comparing it must parse it
    ''' with that order.
    ''' </summary>
    Private lExpiration As String = "25-08-2009"
    Private lDongleIndex As Short = 3
    Private lApplicationVersion As String = "7.1.0"
    Private lVersion As String = "LITE"
    Private lCompany As String = "BranoNix"
    Private lProductName As String = "FileScan Tool Pro Lite"
    Private lProductNameShort As String = "FST-Pro Lite"
    Private lLicenseHive As String = "FST-Pro.NET"
    ''' <summary>
    ''' This has the same text as lServiceName but is a separate field, and unlike lSharedIni it
    ''' carries no file extension.
    ''' </summary>
    Private lConfigIni As String = "fstp7d"
    Private lSharedIni As String = "fstp7shared.ini"
    Private lServiceName As String = "fstp7d"
    Private lPluginPrefix As String = "ixvolor"
    Private lTriggerPrefix As String = "trigger"
    Private lLicExt As String = "plp"
    Private lHelpfile As String = "FST-Pro.chm"
    Private lLicExe As String = "BranoNixLicenseManager.exe"
    Private lWebUpdatePath As String = "http://www.branonix.example/webupdate/webupdate_zaldevo7_lite_info.html"
    Private lWebUpdateCheck As String = "http://www.branonix.example/webupdate/webupdate_zaldevo7_lite_check.html"
    ''' <summary>
    ''' The query string is already URL-encoded, including the nested backlink, and BuyURL returns
    ''' it exactly as stored.
    ''' </summary>
    Private lBuyURL As String = "https://secure.shareit.com/shareit/cart.html?PRODUCT[YOUR_PRODUCT_ID]=1&DELIVERY[YOUR_PRODUCT_ID]=EML&backlink=http%3A%2F%2Fwww.branonix.example%2Fcgi-bin%2Fwebshop.cgi&cookies=1"
    ''' <summary>
    ''' Unlike the fixed update addresses above, this field and lWebUpdateVersion have no
    ''' initializer and stay Nothing until their setters run.
    ''' </summary>
    Private lWebUpdateUrl As String
    Private lWebUpdateVersion As String
    Private lDBO As Boolean = False
    ''' <summary>
    ''' This starts as an empty string, while lLogName and lStartupDir start as Nothing. A caller
    ''' testing only "Is Nothing" treats these cases differently.
    ''' </summary>
    Private lMachineInfo As String = ""
    ''' <summary>
    ''' Every name is wrapped in asterisks on both sides, so a containment test for "*Sleep*"
    ''' matches only that whole entry and never part of a longer name.
    ''' </summary>
    Private lSpecial As String = "*CopyFile*CreateDirectory*DeleteFile*MoveFile*RemoveDirectory*LogMessage*Sleep*Reboot*PurgeFile*OpenURL*SetVariable*"
    Private lLogName As String
    ''' <summary>
    ''' This is computed once when each instance is built: the entry executable's folder plus a
    ''' Logging subfolder. It needs an entry assembly to exist, and the LogDir setter can replace it
    ''' later.
    ''' </summary>
    Private lLogDir As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location) & "\Logging"
    Private lStartupDir As String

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
    ''' This is settable and defaults to an empty string, so reading it before any assignment gives
    ''' "" rather than Nothing.
    ''' </summary>
    Friend Property MachineInfo() As String
        Get
            Return lMachineInfo
        End Get
        Set(ByVal Value As String)
            lMachineInfo = Value
        End Set
    End Property
    Friend ReadOnly Property ConfigIni() As String
        Get
            Return lConfigIni
        End Get
    End Property
    Friend Property DBO() As Boolean
        Get
            Return lDBO
        End Get
        Set(ByVal Value As Boolean)
            lDBO = Value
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
    ''' This returns Nothing until a caller assigns it; no default folder is derived here.
    ''' </summary>
    Friend Property StartupDir() As String
        Get
            Return lStartupDir
        End Get
        Set(ByVal Value As String)
            lStartupDir = Value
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
    ''' This holds whatever text a caller stores and does no version parsing or comparison.
    ''' </summary>
    Friend Property WebUpdateVersion() As String
        Get
            Return lWebUpdateVersion
        End Get
        Set(ByVal Value As String)
            lWebUpdateVersion = Value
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
        Set(ByVal Value As String)
            lWebUpdateUrl = Value
        End Set
    End Property

    Friend ReadOnly Property WebUpdatePath() As String
        Get
            Return lWebUpdatePath
        End Get
    End Property
    Friend ReadOnly Property isTrial() As Boolean
        Get
            Return lTrial
        End Get
    End Property
    Friend ReadOnly Property isBeta() As Boolean
        Get
            Dim lb As Boolean = lBeta
            Return lb
        End Get
    End Property
    Friend ReadOnly Property Expiration() As String
        Get
            Dim ls As String = lExpiration
            Return ls
        End Get
    End Property
    Friend ReadOnly Property DongleIndex() As Short
        Get
            Dim ls As Short = lDongleIndex
            Return ls
        End Get
    End Property
    Friend ReadOnly Property Company() As String
        Get
            Dim ls As String = lCompany
            Return ls
        End Get
    End Property
    Friend ReadOnly Property ProductName() As String
        Get
            Dim ls As String = lProductName
            Return ls
        End Get
    End Property
    Friend ReadOnly Property LicenseHive() As String
        Get
            Dim ls As String = lLicenseHive
            Return ls
        End Get
    End Property
    Friend ReadOnly Property ProductNameShort() As String
        Get
            Dim ls As String = lProductNameShort
            Return ls
        End Get
    End Property
    Friend ReadOnly Property LicExt() As String
        Get
            Dim ls As String = lLicExt
            Return ls
        End Get
    End Property
    Friend ReadOnly Property LicExe() As String
        Get
            Dim ls As String = lLicExe
            Return ls
        End Get
    End Property
    Friend Property LogName() As String
        Get
            Dim ls As String = lLogName
            Return ls
        End Get
        Set(ByVal Value As String)
            lLogName = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter overwrites the computed default folder without checking that the path exists or
    ''' is valid.
    ''' </summary>
    Friend Property LogDir() As String
        Get
            Dim ls As String = lLogDir
            Return ls
        End Get
        Set(ByVal Value As String)
            lLogDir = Value
        End Set
    End Property
End Class
