' Builds the daemon's command and trigger registries at startup and clears per-instance registry
' state. LoadPlugins fills gPlugins with fixed internal commands, then loads COM libraries from
' the Plugins folder and adds each module they expose, if gInfo.Special allows it, as a further
' command that points back to its library through ControlName. LoadTriggers fills gTriggers from
' prefixed DLLs in the Triggers folder, keeping only each trigger's name and ProgID. Each loader
' logs its progress, and on an error it logs once and stops, leaving whatever entries were already
' added. The small classes at the end hold file, queue, error and trigger records.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.DirectoryServices
Imports Microsoft.Office
Imports System.Security
Imports System.Security.AccessControl
Imports System.Drawing.Imaging
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions.RegexOptions

Partial Module modCommonDaemons

    ''' <summary>
    ''' Any untrapped error jumps to LoadPlugins_Error and ends the load, so libraries after the
    ''' failing one are never registered. A duplicate key in gPlugins.Add raises an error too and
    ''' ends the load the same way.
    ''' </summary>
    Private Sub LoadPlugins()
        '<EhHeader>
        On Error GoTo LoadPlugins_Error
        '</EhHeader>
        LogMessage(">>> Initializing plugins.....", LogMessageEnum.eSystemNormal, True)

        'Read internal plugins....
        Dim oPlugin As New clsPlugin
        Dim sPlugins() As String
        Dim varPlugin As Short
        Dim varCount As Integer
        Dim oACRlist As clsACRlist
        Dim oControl As Object
        Dim lFilename As String = ""

        ' A fresh collection is made on every call, so earlier entries are dropped.
        gPlugins = New Microsoft.VisualBasic.Collection

        ' Appends one "trigger]~[description]|[" block per ACR entry to the current value of
        ' lACRlist. For example, entries A/x and B/y append "A]~[x]|[B]~[y]|[".
        For Each oACRlist In gACRlist
            lACRlist = lACRlist & oACRlist.varTrigger & "]~[" & oACRlist.varDescription & "]|["
        Next

        ' Load system plugins
        oPlugin = New clsPlugin
        ' Internal commands get no Control object. They are keyed by the upper-cased command, so
        ' lookups must upper-case the name too.
        oPlugin.Command = "CollectErrors"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "DoWhile"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "ForkWorkflow"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "ForNext"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "IfThenElse"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "LoadConfig"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "LogControl"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "OnCondition"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "ErrorAction"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "Reschedule"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "RestartDaemon"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "SelectCase"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "StopDaemon"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "ForEach"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        oPlugin = New clsPlugin
        oPlugin.Command = "SetWorkflow"
        oPlugin.isInternal = True
        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)

        ' Starts at the 15 internal commands and grows by one for each external module registered
        ' below.
        varCount = gPlugins.Count
        LogMessage(">>> " & varCount.ToString.PadLeft(3, "0") & " internal plugins loaded", LogMessageEnum.eSystemNormal, True)

        Dim lFile As String

        ' Unlike triggers, plug-in DLLs are not filtered by a prefix, and subfolders are not
        ' searched.
        If Directory.Exists(gInfo.StartupDir & "\Plugins") Then
            sPlugins = Directory.GetFiles(gInfo.StartupDir & "\Plugins", "*.dll", SearchOption.TopDirectoryOnly)

            For Each lFile In sPlugins

                lFilename = lFile

                'load plugin
                ' A DLL without a comClass (a library that a plug-in uses) is passed over, so the
                ' plug-ins after it still load.
                oControl = Nothing
                On Error Resume Next
                ' The ProgID is the file name without its extension plus ".comClass", so
                ' Plugins\Tools.dll gives "Tools.comClass".
                oControl = CreateObject(Path.GetFileNameWithoutExtension(lFile) & ".comClass")
                On Error GoTo LoadPlugins_Error
                If oControl Is Nothing Then Continue For

                oPlugin = New clsPlugin
                oPlugin.Registered = True
                ' A second instance is created here. This one is configured and stored, while
                ' oControl is only read for ModCount and ModName and then released.
                oPlugin.Control = CreateObject(Path.GetFileNameWithoutExtension(lFile) & ".comClass")
                oPlugin.Control.Instance = dInstance
                oPlugin.Control.AutoLog = gConfiguration.AutoLogInternal
                oPlugin.Control.LogDirectory = gConfiguration.LogDirectory
                oPlugin.Control.EnableLogging = gConfiguration.EnableLogging
                oPlugin.Control.ACR = gConfiguration.AutomaticCrashRecovery
                ' A plug-in that cannot take the list still loads, and so do the ones after it.
                On Error Resume Next
                oPlugin.Control.SetACRlist(lACRlist)
                On Error GoTo LoadPlugins_Error
                oPlugin.Control.LogAll = Not (gConfiguration.DisableAllLog)
                oPlugin.isInternal = False

                ' The library entry is keyed by its file name as it stands, not upper-cased, which
                ' is the value that module entries keep in ControlName.
                gPlugins.Add(oPlugin, Path.GetFileNameWithoutExtension(lFile))

                ' ModName is read from 1 to ModCount inclusive. A Special of "*" admits every
                ' module; otherwise names are matched between asterisks, so "*Copy*Move*" admits
                ' Copy and Move but not Delete.
                For varPlugin = 1 To oControl.ModCount
                    If gInfo.Special = "*" Or gInfo.Special.Contains("*" & oControl.ModName(varPlugin) & "*") Then
                        oPlugin = New clsPlugin
                        oPlugin.Registered = True
                        oPlugin.ControlName = Path.GetFileNameWithoutExtension(lFile)
                        oPlugin.isInternal = False
                        oPlugin.Command = oControl.ModName(varPlugin)

                        gPlugins.Add(oPlugin, oPlugin.Command.ToUpper)
                        varCount += 1
                    End If
                Next
                ' Logs ModCount, not the number of modules admitted by the filter. PluginPrefix is
                ' used as a regex pattern, so with prefix "plg" the file "plgTools" is shown as
                ' "Tools", and a name without the prefix is shown unchanged.
                LogMessage(">>> " & oControl.ModCount.ToString.PadLeft(3, "0") & _
                           " plugins loaded from library [" & _
                           Regex.Replace(Path.GetFileNameWithoutExtension(lFile), gInfo.PluginPrefix & "(.*)", "$1") & _
                           "]", LogMessageEnum.eSystemNormal, True)
                oControl = Nothing
            Next
        End If

        LogMessage(">>> " & varCount.ToString.PadLeft(3, "0") & " plugins initialized", LogMessageEnum.eSystemNormal, True)

        '<EhFooter>
        Exit Sub

' Logs lFilename, so the message names the library being loaded when the error occurred.
LoadPlugins_Error:
        LogMessage(">>> ERROR in LoadPlugins: " & Err.Description & " (" & lFilename & ")", LogMessageEnum.eSystemError, True)
        '</EhFooter>
    End Sub

    ''' <summary>
    ''' Same error rule as LoadPlugins: the first failure logs once and skips all remaining trigger
    ''' files.
    ''' </summary>
    Private Sub LoadTriggers()
        '<EhHeader>
        On Error GoTo LoadTriggers_Error
        '</EhHeader>
        LogMessage(">>> Initializing triggers.....", LogMessageEnum.eSystemNormal, True)

        Dim oTrigger As New clsTrigger
        Dim sTriggers() As String
        Dim oControl As Object
        Dim lFilename As String

        gTriggers = New Microsoft.VisualBasic.Collection

        If Directory.Exists(gInfo.StartupDir & "\Triggers") Then
            ' Only DLLs whose names start with TriggerPrefix are considered, and only in the top
            ' folder.
            sTriggers = Directory.GetFiles(gInfo.StartupDir & "\Triggers", _
                                           gInfo.TriggerPrefix & "*" & ".dll", _
                                           SearchOption.TopDirectoryOnly)

            For Each lFilename In sTriggers

                'load trigger
                oControl = CreateObject(Path.GetFileNameWithoutExtension(lFilename) & ".comClass")

                ' A component that reports itself unregistered is passed over without a log entry.
                ' If CreateObject itself fails, the whole trigger load ends.
                If oControl.Registered Then

                    oTrigger = New clsTrigger
                    ' The created object is not kept; only its ProgID and its reported name are
                    ' stored.
                    oTrigger.Source = Path.GetFileNameWithoutExtension(lFilename) & ".comClass"
                    oTrigger.Name = oControl.Name

                    ' Keyed by the name the component reports. Two triggers with the same name
                    ' make Add fail, and the load ends there.
                    gTriggers.Add(oTrigger, oTrigger.Name)
                    oControl = Nothing

                    LogMessage(">>> - found trigger [" & oTrigger.Name & "]", LogMessageEnum.eSystemNormal, True)
                End If
            Next
        End If

        LogMessage(">>> " & gTriggers.Count.ToString & " triggers initialized", LogMessageEnum.eSystemNormal, True)

        '<EhFooter>
        Exit Sub

LoadTriggers_Error:
        LogMessage(">>> ERROR in LoadTriggers: " & Err.Description, LogMessageEnum.eSystemError, True)
        '</EhFooter>
    End Sub

    ''' <summary>
    ''' Removes every subkey of this instance's key under HKCU "VB and VBA Program Settings", the
    ''' store used by VB's SaveSetting. All errors are ignored, so a subkey that has its own
    ''' subkeys, which DeleteSubKey refuses, is quietly left in place. The parent key itself is
    ''' kept.
    ''' </summary>
    Private Sub CleanFileDistributorRegistry()

        On Error Resume Next

        If My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\" & gInfo.ProductNameShort & "_FileDistributor_" & dInstance) IsNot Nothing Then

            Dim NameList As Array
            Dim lName As String
            Using Key As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\" & gInfo.ProductNameShort & "_FileDistributor_" & dInstance)
                ' Names are read once through a read-only key, and a writable key is then opened
                ' for each deletion.
                NameList = Key.GetSubKeyNames
                For Each lName In NameList
                    Using DelKey As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\VB and VBA Program Settings\" & gInfo.ProductNameShort & "_FileDistributor_" & dInstance, True)
                        DelKey.DeleteSubKey(lName)
                    End Using
                Next
            End Using

        End If

    End Sub

    Private Class clsSpecialTimer
        Public validDate As Date
    End Class

End Module

''' <summary>
''' Pairs one source file with the folder and file name it is copied or moved to.
''' </summary>
Friend Class clsFileList
    Public SourceFile As String
    Public DestinationDirectory As String
    Public DestinationFilename As String
End Class

''' <summary>
''' Holds a file's name parts, location, size and timestamps as separate public fields.
''' </summary>
Friend Class clsFileQueue
    'Fileeigenschaften
    Public FileName As String
    Public FileNameSort As String
    Public FileExt As String
    Public FileNameNoExt As String
    Public FilePath As String
    Public FilePathName As String
    Public SubDir As String
    Public FileSize As Long
    Public Timestamp As Date
    Public LastAccessed As Date
    Public CreationDate As Date
    Public LastWritten As Date
End Class

Friend Class clsErrorList
    'Eigenschaften eines Fileerrors
    Public ErrorID As String
    ''' <summary>
    ''' The timestamp is kept as text here, unlike the Date fields in clsFileQueue.
    ''' </summary>
    Public Timestamp As String
    Public WorkflowName As String
    Public Command As String
    Public ErrorMessage As String
    Public Logfile As String
End Class

''' <summary>
''' Plain holder filled by LoadTriggers. It is hidden from COM, so only .NET code in this assembly
''' uses it.
''' </summary>
<ComVisible(False)> Friend Class clsTrigger

    Private lSource As String = ""
    Private lName As String = ""

    Public Property Source() As String
        Get
            Source = lSource
        End Get
        Set(ByVal Value As String)
            lSource = Value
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

End Class
