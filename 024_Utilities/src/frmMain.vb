' Runs as a one-shot command-line helper: the Load handler reads the first argument, does one task
' and closes the form without showing any interface. "-install" creates the Config, Logging and
' Backup folders beside the executable and replaces their access rules. "-restart <name>" stops
' the named Windows service, waits for it to stop, kills a leftover process of that name and
' starts the service again. Each routine uses On Error GoTo to log the error text and close the
' form. The restart wait shares the gTimer counter with the tmrTimeout Tick handler, which can
' only fire because the wait loop pumps messages.
Imports System.ServiceProcess

Public Class frmMain

    ''' <summary>
    ''' Supplies the executable's Location, whose directory is the parent of every folder
    ''' CreateFolders makes.
    ''' </summary>
    Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
    ''' <summary>
    ''' Tick counter shared by tmrTimeout_Tick, which increments it, and the wait loop in
    ''' RestartService, which resets it and stops waiting at 30.
    ''' </summary>
    Dim gTimer As Integer = 0

    ''' <summary>
    ''' Gates LogMessage: while it is False, as initialized here, no log line is written.
    ''' </summary>
    Private gDEBUG As Boolean = False

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo EndError

        ' With no arguments, Item(0) throws and control jumps to EndError, so the run is logged
        ' and closed without doing anything; any argument other than the two below falls through
        ' and simply closes.
        Select Case My.Application.CommandLineArgs.Item(0)

            Case "-install"

                Call CreateFolders()

            Case "-restart"

                ' For -restart the service name is the second argument; if it is missing, the same
                ' error path runs.
                Call RestartService(My.Application.CommandLineArgs.Item(1))

        End Select

        Me.Close()

        Exit Sub

EndError:

        Call LogMessage("MainLoad:" & Err.Description)

        Me.Close()

    End Sub

    Private Sub RestartService(ByVal ServiceName As String)

        Dim objServices As ServiceProcess.ServiceController
        On Error GoTo EndError

        objServices = New ServiceProcess.ServiceController

        ' A service that already reports Stopped, or whose status cannot be read (ProcesRunning
        ' then returns False), skips straight to the Start step below.
        If ProcesRunning(ServiceName) = True Then

            Call LogMessage("RESTART: Stop service [" & ServiceName & "]")

            objServices.MachineName = "."
            objServices.ServiceName = ServiceName
            objServices.Stop()

            System.Threading.Thread.Sleep(1000)

            ' Resetting the count before enabling the timer gives each restart a fresh budget of
            ' 30 ticks.
            gTimer = 0
            tmrTimeout.Enabled = True

            ' Polls every 250 ms until the service reports Stopped or 30 ticks have passed.
            ' DoEvents is required: Tick is delivered through the form's message queue on this
            ' same thread, so without it gTimer would never advance and a service stuck in
            ' StopPending would keep this loop running.
            While (ProcesRunning(ServiceName) = True And gTimer < 30)

                System.Threading.Thread.Sleep(250)
                Application.DoEvents()

            End While

            tmrTimeout.Enabled = False
            System.Threading.Thread.Sleep(250)

            ' If the service is still not Stopped after the wait, it falls back to killing by
            ' process name, which only finds a process whose executable name equals the service
            ' name.
            If ProcesRunning(ServiceName) = True Then

                Call KillProces(ServiceName)
                System.Threading.Thread.Sleep(500)

                Call LogMessage("RESTART: Killed service [" & ServiceName & "]")

            End If

        End If

        Call LogMessage("RESTART: Start service [" & ServiceName & "]")
        ' A fresh controller is built for Start because the first one is only used when the stop
        ' branch ran.
        objServices = New ServiceProcess.ServiceController
        objServices.MachineName = "."
        objServices.ServiceName = ServiceName
        objServices.Start()

        Call LogMessage("RESTART: Started service [" & ServiceName & "]")

        Exit Sub

EndError:

        Call LogMessage("RestartService:" & Err.Description)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Kills every process with the given name; if one Kill raises an error, the jump to EndError
    ''' leaves the remaining processes running.
    ''' </summary>
    Private Sub KillProces(ByVal ProcesName As String)

        Dim objProcesses() As System.Diagnostics.Process
        Dim objProces As System.Diagnostics.Process

        On Error GoTo EndError

        objProcesses = Process.GetProcessesByName(ProcesName)

        If objProcesses.Count > 0 Then

            For Each objProces In objProcesses

                objProces.Kill()

            Next

        End If

        Exit Sub

EndError:

        Call LogMessage("KillProces:" & Err.Description)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads the service status once through a throwaway controller on the local machine. If the
    ''' read fails, for instance because the service is not installed, the handler logs the error
    ''' and closes the form. The function then ends without a Return, so it yields the Boolean
    ''' default False.
    ''' </summary>
    Private Function ProcesRunning(ByVal ProcesName As String) As Boolean

        Dim objServices As ServiceProcess.ServiceController

        On Error GoTo EndError

        objServices = New ServiceProcess.ServiceController
        objServices.MachineName = "."
        objServices.ServiceName = ProcesName

        ' Only Stopped counts as not running. StopPending, Paused and every other state return
        ' True, so the wait loop ends only once the service has fully stopped.
        Dim objStatus As ServiceProcess.ServiceControllerStatus = objServices.Status
        ' The status is copied into a local first, so the controller can be released before the
        ' comparison.
        objServices.Dispose()

        If objStatus <> ServiceProcess.ServiceControllerStatus.Stopped Then

            Return True

        End If

        Return False

EndError:

        Call LogMessage("ProcesRunning:" & Err.Description)
        If objServices IsNot Nothing Then objServices.Dispose()

        Me.Close()

    End Function

    ''' <summary>
    ''' Each folder is a direct child of the executable's directory; for an executable in X the
    ''' three paths are X\Config, X\Logging and X\Backup.
    ''' </summary>
    Private Sub CreateFolders()

        Dim strTop As String
        Dim strPath As String

        On Error GoTo EndError

        strTop = IO.Path.GetDirectoryName(myAssembly.Location)

        strPath = System.IO.Path.Combine(strTop, "Config")

        Call CreateFolder(strPath)

        strTop = IO.Path.GetDirectoryName(myAssembly.Location)

        strPath = IO.Path.Combine(strTop, "Logging")

        Call CreateFolder(strPath)

        strTop = IO.Path.GetDirectoryName(myAssembly.Location)

        strPath = IO.Path.Combine(strTop, "Backup")

        Call CreateFolder(strPath)

        Exit Sub

EndError:

        Call LogMessage("CreateFolders:" & Err.Description)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Creates the folder only if it is missing but always calls SetSecurity, so running -install
    ''' again resets the access rules on folders that already exist.
    ''' </summary>
    Private Sub CreateFolder(ByVal strPath As String)

        On Error GoTo EndError

        If System.IO.Directory.Exists(strPath) = False Then

            System.IO.Directory.CreateDirectory(strPath)

        End If

        Call SetSecurity(strPath)

        Exit Sub

EndError:

        Call LogMessage("CreateFolder:" & Err.Description)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Replaces the folder's access list with a fixed set of rules for four well-known accounts.
    ''' The rules are applied by the single SetAccessControl call at the end, so nothing changes on
    ''' disk if the folder does not exist or an error occurs before that call.
    ''' </summary>
    Private Sub SetSecurity(ByVal strPath As String)
        Dim objSecurity As System.Security.AccessControl.DirectorySecurity

        On Error GoTo EndError

        If System.IO.Directory.Exists(strPath) = True Then

            Dim dirInfo As New IO.DirectoryInfo(strPath)
            objSecurity = dirInfo.GetAccessControl
            Dim sid As Security.Principal.SecurityIdentifier
            Dim sidType As Security.Principal.WellKnownSidType

            ' Builtin Users receive Modify. This account and each one below gets three rules:
            ' ContainerInherit with InheritOnly reaches subfolders only, ObjectInherit with
            ' InheritOnly reaches files only, and the rule without flags applies to this folder
            ' only.
            sidType = Security.Principal.WellKnownSidType.BuiltinUsersSid
            sid = New Security.Principal.SecurityIdentifier(sidType, Nothing)

            ' Blocks inheritance from the parent and discards the inherited rules (second argument
            ' False), so after saving only explicit rules apply; explicit rules already returned
            ' by GetAccessControl are kept.
            objSecurity.SetAccessRuleProtection(True, False)

            'BuiltinUsers (S-1-5-32-545) : Modify, Synchronize
            'This folder, subfolders and files

            'BuiltinUsers (S-1-5-32-545) : Special
            'Subfolders and files only

            'BuiltinUsers (S-1-5-32-545) : Modify, Synchronize
            'This folder only


            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))

            'NT AUTHORITY\SYSTEM (S-1-5-18) : Full Control
            'This folder, subfolders and files

            'NT AUTHORITY\SYSTEM (S-1-5-18) : Full Control
            'Subfolders and files Only

            'NT AUTHORITY\SYSTEM (S-1-5-18) : Full Control
            'This folder Only

            sidType = Security.Principal.WellKnownSidType.LocalSystemSid
            sid = New Security.Principal.SecurityIdentifier(sidType, Nothing)

            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))

            'BUILTIN\Administrators (S-1-5-32-544) : Full Control
            'This folder, subfolders and files
            'BUILTIN\Administrators (S-1-5-32-544) : Full Control
            'Subfolders and files only

            'BUILTIN\Administrators (S-1-5-32-544) : Full Control
            'This folder only

            sidType = Security.Principal.WellKnownSidType.BuiltinAdministratorsSid
            sid = New Security.Principal.SecurityIdentifier(sidType, Nothing)

            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))

            ' Creator Owner rules take effect on the subfolders and files that inherit them, where
            ' Windows substitutes the account that creates each object.
            sidType = Security.Principal.WellKnownSidType.CreatorOwnerSid
            sid = New Security.Principal.SecurityIdentifier(sidType, Nothing)

            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ContainerInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.InheritanceFlags.ObjectInherit, System.Security.AccessControl.PropagationFlags.InheritOnly, System.Security.AccessControl.AccessControlType.Allow))
            objSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))

            ' Only this call writes to disk; every rule above is built in memory first.
            dirInfo.SetAccessControl(objSecurity)
        End If

        Exit Sub

EndError:

        Call LogMessage("CreateFolder:" & Err.Description)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread only while RestartService has the timer enabled and is pumping
    ''' messages; each tick counts toward the limit of 30.
    ''' </summary>
    Private Sub tmrTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeout.Tick

        gTimer = gTimer + 1

    End Sub

    ''' <summary>
    ''' Appends a timestamped line to a fixed file at the root of the C: drive, opening and closing
    ''' the file for each message.
    ''' </summary>
    Private Sub LogMessage(ByVal strMessage As String)
        Dim FILE_NAME As String = "C:\" & "UtilitiesDebug.log"
        Dim objWriter As System.IO.StreamWriter

        On Error GoTo EndError

        If gDEBUG = False Then

            Exit Sub

        End If

        objWriter = System.IO.File.AppendText(FILE_NAME)

        objWriter.WriteLine("[" & Now.ToString & "] " & strMessage)
        objWriter.Close()

        Exit Sub

' Empty handler: a failed write is ignored, so logging never calls itself again or closes the
' form.
EndError:

    End Sub

End Class
