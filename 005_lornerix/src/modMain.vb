' Listens for syslog packets and forwards each one as a SyslogEntry to a private MSMQ queue,
' labelled with the sending hostname. StartServer recreates the queue, reads the port from a
' config file beside the executable, then activates the IPWorks Syslog component and polls until
' gRunning is cleared. Events are raised through a hidden form, so the loop pumps window messages
' with Application.DoEvents every 50 ms. On shutdown it deactivates the component, disposes the
' form, deletes the queue and sets gStopped. ProjectInstaller registers the executable as a
' Windows service running as LocalSystem.
Imports nsoftware.IPWorks
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.ServiceProcess
Imports System.Messaging
Imports System.Configuration
Imports System.Windows.Forms

Module modMain
    Public gInfo As ProductInfo
    ''' <summary>
    ''' Set True once listening; setting it False from elsewhere makes the StartServer loop shut
    ''' down, after which gStopped becomes True.
    ''' </summary>
    Friend gRunning As Boolean
    Friend gStopped As Boolean = False

    Private mySyslog As Syslog
    Private formSyslog As Form = New Form
    Private mQueue As MessageQueue
    ''' <summary>
    ''' Kept as text so ConfigurationLoad can replace it; a non-numeric value makes Integer.Parse
    ''' throw during startup, which ends the process.
    ''' </summary>
    Private syslogPort As String = "514"

    Sub Main()
        StartServer()
    End Sub

    Private Sub mySyslog_OnPacketIn(ByVal sender As Object, ByVal e As nsoftware.IPWorks.SyslogPacketInEventArgs)
        Try
            Dim logEntry As New SyslogEntry
            With logEntry
                .source = e.SourceAddress
                .hostname = e.Hostname
                .message = e.Message
                .facility = e.Facility
                .facilitycode = e.FacilityCode.ToString()
                .severity = e.Severity
                .severitycode = e.SeverityCode.ToString()
                .timestamp = e.Timestamp
            End With
            ' If the send fails, the packet is only logged and dropped.
            mQueue.Send(logEntry, e.Hostname)
        Catch ex As Exception
            Log("Unhandled exception in mySyslog_OnPacketIn: " & ex.Message)
        End Try
    End Sub

    Private Sub mySyslog_OnError(ByVal sender As Object, ByVal e As nsoftware.IPWorks.SyslogErrorEventArgs)
        Log("Syslog Error: " & e.Description)
    End Sub

    Friend Sub StartServer()
        Try
            gInfo = New ProductInfo
            ' The queue must exist before the component goes active, because OnPacketIn sends to
            ' mQueue.
            If OpenMessageQueue() = False Then
                gRunning = False
                gStopped = True
                End
            End If
            ConfigurationLoad(Application.StartupPath & "\" & gInfo.SharedIni)

            mySyslog = New Syslog
            With mySyslog
                .Config("LIC=YOUR_IPWORKS_RUNTIME_KEY")
                .RemoteHost = "REMOTE_HOST"
                .RemotePort = Integer.Parse(syslogPort)
                ' Routes component events through this form, which is why the polling loop calls
                ' DoEvents.
                .InvokeThrough = formSyslog
                AddHandler .OnPacketIn, AddressOf mySyslog_OnPacketIn
                AddHandler .OnError, AddressOf mySyslog_OnError
                .Active = True
            End With
            gRunning = True

            Log("Syslog Service - Listening on port: " & syslogPort & "")

            Do
                If gRunning = False Then
                    mySyslog.Active = False
                    formSyslog.Dispose()
                    ' Deleting the queue here discards any entries not yet read.
                    If MessageQueue.Exists(".\private$\" & gInfo.ProductNameShort & "_InboundEvents") Then
                        MessageQueue.Delete(".\private$\" & gInfo.ProductNameShort & "_InboundEvents")
                    End If
                    gStopped = True
                    Exit Sub
                Else
                    System.Threading.Thread.Sleep(50)
                    Application.DoEvents()
                End If
            Loop
        Catch ex As Exception
            ' Any startup failure, including a bad port, is logged and the process ends.
            Log(ex.Message)
            End
        End Try
    End Sub

    Private Function OpenMessageQueue() As Boolean
        Try
            ' Recreating the queue on each start drops messages left from a previous run.
            If MessageQueue.Exists(".\private$\" & gInfo.ProductNameShort & "_InboundEvents") Then
                'delete existing queue
                MessageQueue.Delete(".\private$\" & gInfo.ProductNameShort & "_InboundEvents")
            End If
            mQueue = MessageQueue.Create(".\private$\" & gInfo.ProductNameShort & "_InboundEvents")
            Return True
        Catch ex As Exception
            Log("Error opening your MSMQ: " & ex.Message)
            Return False
        End Try
    End Function


    Friend Sub ConfigurationLoad(ByVal strConfigFile As String)
        Try
            Dim valId As String
            Dim valValue As String
            Dim valText As String
            Dim line As String

            Dim configReader As StreamReader

            valId = Nothing
            valValue = Nothing
            valText = Nothing

            If File.Exists(strConfigFile) = False Then Exit Sub
            configReader = New StreamReader(strConfigFile, Encoding.Default)
            Do While (configReader.Peek() <> -1)
                line = configReader.ReadLine()
                ' A line of optional whitespace, '#', then text becomes the current key, with any
                ' "<add" removed; later lines are read as its values.
                If Regex.IsMatch(line, "^[\s]*#(.)+") Then
                    valId = Regex.Replace(line, "<add", "")
                    Continue Do
                End If

                ' Lines before the first key line, and lines containing "<configuration", are
                ' skipped.
                If valId = "" OrElse Regex.IsMatch(line, "<configuration") Then Continue Do
                ' The text after "value =" is upper-cased; for "  value = 600 />" this gives "600
                ' />".
                valValue = Regex.Replace(line, ".*value\s*=\s*", "").ToUpper()

                valText = Regex.Replace(line, "\s*/>\s*$", "")
                Select Case valId
                    Case "SyslogPort"
                        ' The port is taken from the line with any trailing "/>" removed, and only
                        ' when valValue is empty, which happens for an empty line or one ending
                        ' right after "value =".
                        If valValue = "" Then
                            syslogPort = valText
                        End If
                End Select
            Loop

            configReader.Close()
        Catch e As System.Exception
            Log("Error in ConfigurationLoad: " & e.Message)
        End Try
    End Sub
End Module

''' <summary>
''' RunInstaller(True) lets the installer tool find this class and run the service and process
''' installers added to Installers.
''' </summary>
<System.ComponentModel.RunInstaller(True)> _
Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub


    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ServiceProcessInstaller1 As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents ServiceInstaller1 As System.ServiceProcess.ServiceInstaller

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceProcessInstaller1 = New System.ServiceProcess.ServiceProcessInstaller()
        Me.ServiceInstaller1 = New System.ServiceProcess.ServiceInstaller()
        '
        'ServiceProcessInstaller1
        '
        Me.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstaller1.Password = Nothing
        Me.ServiceProcessInstaller1.Username = Nothing
        '
        'ServiceInstaller1
        '
        Me.ServiceInstaller1.Description = "Syslog Service - Listening on a port that it needs to be configured with the ser" & _
    "vice.config file, we store events into the 7dsLog shared directory to be used by " & _
    "7dsMonitor. "
        Me.ServiceInstaller1.DisplayName = "7dsyslog Syslog Daemon"
        Me.ServiceInstaller1.ServiceName = "lornerix"
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceProcessInstaller1, Me.ServiceInstaller1})

    End Sub

    Private Sub ServiceInstaller1_AfterInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceInstaller1.AfterInstall

    End Sub
End Class
