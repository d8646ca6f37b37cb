''' <summary>
''' sw li przechowuje 
''' wszelkie informacje na temat produktu takie jak
''' - nazwa
''' - wersja
''' - plik pomocy
''' - firma
'''</summary>
Public Class ProductInfo

    ''' <summary>
    ''' Fields without a value here stay Nothing, False or 0. Read-only properties have no setter, so only
    ''' code inside this class can change those values.
    ''' </summary>
    Private lTrial As Boolean = True
    ''' <summary>
    ''' Left False and never assigned in the class, so isBeta reports False.
    ''' </summary>
    Private lBeta As Boolean

    ''' <summary>
    ''' Starts at 1 and can only be read through NumDaemons.
    ''' </summary>
    Private lNumDaemons As Int16 = 1
    ''' <summary>
    ''' With no initializer, Expiration reads as Nothing and DongleIndex as 0.
    ''' </summary>
    Private lExpiration As String
    Private lDongleIndex As Int16

    ''' <summary>
    ''' A fixed version text, kept apart from lVersion, which is never assigned here, so Version
    ''' returns Nothing.
    ''' </summary>
    Private lApplicationVersion As String = "7.1.0"

    Private lVersion As String

    ''' <summary>
    ''' LicenseHive and Company are joined into the registry path that SerialNumber reads, under
    ''' Software\Company\LicenseManager\LicenseHive.
    ''' </summary>
    Private lLicenseHive As String = "FST-Pro.NET"
    Private lCompany As String = "BranoNix"


    ''' <summary>
    ''' Nothing is assigned, so ProductName is Nothing while ProductNameShort holds text.
    ''' </summary>
    Private lProductName As String
    Private lProductNameShort As String = "FST-Pro Lite"
    ''' <summary>
    ''' ConfigIni has the same value as ServiceName and carries no extension, unlike SharedIni.
    ''' </summary>
    Private lConfigIni As String = "fstp7d"
    Private lSharedIni As String = "fstp7shared.ini"
    Private lServiceName As String = "fstp7d"

    ''' <summary>
    ''' These fields and the help, buy and web-update fields after them get no value in this class
    ''' and stay Nothing; of these, only WebUpdateUrl and WebUpdateVersion have setters.
    ''' </summary>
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

    ''' <summary>
    ''' False by default and writable by callers through DBO.
    ''' </summary>
    Private lDBO As Boolean

    Private lMachineInfo As String
    Private lSpecial As String

    ''' <summary>
    ''' very simple utilities to change logging location (we dont allow to change shared ini location as it
    ''' should be thought as hardcoded and the same for all versions of the product)
    ''' </summary>
    Private lLogName As String
    ''' <summary>
    ''' Joined to BaseDirectory without adding a separator, so the path is only well formed when
    ''' BaseDirectory ends with one, as in C:\App\ giving C:\App\Logging.
    ''' </summary>
    Private lLogDir As String = AppDomain.CurrentDomain.BaseDirectory & "Logging"
    ''' <summary>
    ''' Nothing until a caller sets StartupDir.
    ''' </summary>
    Private lStartupDir As String

    Private lRemoteControlService As String = "fstp7drc"
    ''' <summary>
    ''' The port is kept as text, so callers must convert it to a number before binding a channel.
    ''' </summary>
    Private lRemoteControlPort As String = "8090"

    Friend ReadOnly Property RemoteControlService As String
        Get
            Return lRemoteControlService
        End Get
    End Property

    Friend ReadOnly Property RemoteControlPort As String
        Get
            Return lRemoteControlPort
        End Get
    End Property

    ''' <summary>
    ''' The running program's name (fstp7drc for the remote-control server): its key under
    ''' SOFTWARE\Company holds the program's own settings.
    ''' </summary>
    Friend ReadOnly Property AssemblyNameIni As String
        Get
            ' Reads the name of the process's entry assembly each time, so it differs between the
            ' programs that share this class; GetEntryAssembly returns Nothing in a host without a
            ' managed entry assembly, and this line would then throw.
            Return Reflection.Assembly.GetEntryAssembly().GetName().Name
        End Get
    End Property

    ''' <summary>
    ''' The licence's serial number, kept by the licence manager; a trial has none and gets "".
    ''' </summary>
    Friend Shared Function SerialNumber(ByVal pi As ProductInfo) As String
        ' lTrial starts True and nothing in the class changes it, so this returns "" before any
        ' registry read.
        If pi.isTrial Then Return ""
        ' GetValue returns the "" default when the value is missing but Nothing when the key is
        ' absent, and CStr passes Nothing through, so callers can get either.
        Return CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pi.Company & "\LicenseManager\" & pi.LicenseHive, "SerialNumber", ""))
    End Function

    Friend ReadOnly Property ApplicationVersion As String
        Get
            Return lApplicationVersion
        End Get

    End Property

    Friend ReadOnly Property TriggerPrefix As String
        Get
            Return lTriggerPrefix
        End Get

    End Property

    Friend ReadOnly Property Version As String
        Get
            Return lVersion
        End Get

    End Property

    Friend ReadOnly Property Special As String
        Get
            Return lSpecial
        End Get

    End Property

    ''' <summary>
    ''' One of the few values that callers may overwrite after construction.
    ''' </summary>
    Friend Property MachineInfo As String
        Get
            Return lMachineInfo
        End Get

        Set(value As String)
            lMachineInfo = value

        End Set
    End Property

    Friend ReadOnly Property LicenseHive As String
        Get
            Return lLicenseHive
        End Get

    End Property

    Friend ReadOnly Property HelpFile As String
        Get
            Return lHelpfile
        End Get

    End Property

    Friend ReadOnly Property BuyURL As String
        Get
            Return lBuyURL
        End Get

    End Property

    Friend ReadOnly Property ConfigIni As String
        Get
            Return lConfigIni
        End Get

    End Property

    Friend Property DBO As Boolean
        Get
            Return lDBO
        End Get

        Set(value As Boolean)
            lDBO = value

        End Set
    End Property

    Friend ReadOnly Property PluginPrefix As String
        Get
            Return lPluginPrefix
        End Get

    End Property

    Friend ReadOnly Property SharedIni As String
        Get
            Return lSharedIni
        End Get
    End Property

    Friend Property StartupDir As String
        Get
            Return lStartupDir
        End Get

        Set(value As String)
            lStartupDir = value

        End Set
    End Property

    Friend ReadOnly Property NumDaemons As Int16
        Get
            Return lNumDaemons
        End Get

    End Property


    Friend ReadOnly Property ServiceName As String
        Get
            Return lServiceName
        End Get
    End Property

    ''' <summary>
    ''' WebUpdateVersion and WebUpdateUrl are writable, while WebUpdateCheck and WebUpdatePath are
    ''' read-only and stay Nothing.
    ''' </summary>
    Friend Property WebUpdateVersion As String
        Get
            Return lWebUpdateVersion
        End Get

        Set(value As String)
            lWebUpdateVersion = value

        End Set
    End Property

    Friend ReadOnly Property WebUpdateCheck As String
        Get
            Return lWebUpdateCheck
        End Get

    End Property

    Friend Property WebUpdateUrl As String
        Get
            Return lWebUpdateUrl
        End Get

        Set(value As String)
            lWebUpdateUrl = value

        End Set
    End Property

    Friend ReadOnly Property WebUpdatePath As String
        Get
            Return lWebUpdatePath
        End Get

    End Property

    ''' <summary>
    ''' Read by SerialNumber to decide whether to query the registry at all.
    ''' </summary>
    Friend ReadOnly Property isTrial As Boolean
        Get
            Return lTrial
        End Get

    End Property

    Friend ReadOnly Property isBeta As Boolean
        Get
            Return lBeta
        End Get

    End Property

    Friend ReadOnly Property Expiration As String
        Get
            Return lExpiration
        End Get

    End Property

    Friend ReadOnly Property DongleIndex As Int16
        Get
            Return lDongleIndex
        End Get

    End Property

    Friend ReadOnly Property Company As String
        Get
            Return lCompany
        End Get

    End Property



    Friend ReadOnly Property ProductName As String
        Get
            Return lProductName
        End Get

    End Property


    Friend ReadOnly Property ProductNameShort As String
        Get
            Return lProductNameShort
        End Get

    End Property

    Friend ReadOnly Property LicExt As String
        Get
            Return lLicExt
        End Get

    End Property
    Friend ReadOnly Property LicExe As String
        Get
            Return lLicExe
        End Get

    End Property

    Friend Property LogName As String
        Get
            Return lLogName
        End Get

        Set(value As String)
            lLogName = value

        End Set
    End Property

    ''' <summary>
    ''' Lets callers move the log folder away from the default under the application's base
    ''' directory.
    ''' </summary>
    Friend Property LogDir As String
        Get
            Return lLogDir
        End Get

        Set(value As String)
            lLogDir = value

        End Set
    End Property


End Class
