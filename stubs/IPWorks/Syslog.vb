' Stand-in for the Syslog component of nsoftware IPWorks (nsoftware.IPWorks.Syslog), with only the members
' the parts call. While Active it receives syslog datagrams on UDP port 514 (the syslog port, on every local
' address), reads each as RFC 3164 ("<PRI>Mmm dd hh:mm:ss host message") or RFC 5424 ("<PRI>1 timestamp
' host ...") and raises OnPacketIn, through InvokeThrough when one is given; a datagram that is neither
' keeps its whole text as the message and the sender's address as the host. RemoteHost and RemotePort,
' where the component sends to, are kept; nothing here sends.
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace nsoftware.IPWorks

    Public Class SyslogPacketInEventArgs
        Inherits EventArgs

        Public Property SourceAddress As String = ""
        Public Property Hostname As String = ""
        Public Property Message As String = ""
        Public Property Facility As String = ""
        Public Property FacilityCode As Integer
        Public Property Severity As String = ""
        Public Property SeverityCode As Integer
        Public Property Timestamp As String = ""
    End Class

    Public Class SyslogErrorEventArgs
        Inherits EventArgs

        Public Property Description As String = ""
    End Class

    Public Class Syslog

        Private Const LocalPort As Integer = 514
        Private Shared ReadOnly Facilities() As String = {"kernel messages", "user-level messages", "mail system", "system daemons",
            "security/authorization messages", "messages generated internally by syslogd", "line printer subsystem",
            "network news subsystem", "UUCP subsystem", "clock daemon", "security/authorization messages", "FTP daemon",
            "NTP subsystem", "log audit", "log alert", "clock daemon", "local use 0", "local use 1", "local use 2", "local use 3",
            "local use 4", "local use 5", "local use 6", "local use 7"}
        Private Shared ReadOnly Severities() As String = {"Emergency", "Alert", "Critical", "Error", "Warning", "Notice", "Informational", "Debug"}
        Private Shared ReadOnly Rfc3164 As New Regex("^([A-Z][a-z]{2} [ \d]\d \d\d:\d\d:\d\d) (\S+) ?(.*)$", RegexOptions.Singleline)
        Private Shared ReadOnly Rfc5424 As New Regex("^1 (\S+) (\S+) ?(.*)$", RegexOptions.Singleline)

        Private ReadOnly lSettings As New Settings
        Private lUdp As UdpClient

        Public Event OnPacketIn As EventHandler(Of SyslogPacketInEventArgs)
        Public Event OnError As EventHandler(Of SyslogErrorEventArgs)

        Public Property RemoteHost As String = ""
        Public Property RemotePort As Integer = 514
        ''' <summary>Events are raised on the thread that owns this object (a form or control).</summary>
        Public Property InvokeThrough As ISynchronizeInvoke

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        Public Property Active As Boolean
            Get
                Return lUdp IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value = (lUdp IsNot Nothing) Then Return
                If value Then
                    ' A control hands calls to the thread that made its window: make the window now, on this thread.
                    If TypeOf InvokeThrough Is System.Windows.Forms.Control Then
                        Dim handle As IntPtr = CType(InvokeThrough, System.Windows.Forms.Control).Handle
                    End If
                    lUdp = New UdpClient(New IPEndPoint(IPAddress.Any, LocalPort))
                    Dim receiver As New Thread(AddressOf Receive)
                    receiver.IsBackground = True
                    receiver.Start(lUdp)
                Else
                    lUdp.Close()
                    lUdp = Nothing
                End If
            End Set
        End Property

        Private Sub Receive(ByVal udp As Object)
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Do
                Dim data() As Byte
                Try
                    data = CType(udp, UdpClient).Receive(from)
                Catch ex As Exception
                    ' Closed by Active = False, or the socket failed while still active.
                    If lUdp Is udp Then Raise(New SyslogErrorEventArgs With {.Description = ex.Message})
                    Return
                End Try
                Try
                    Raise(Parse(Encoding.UTF8.GetString(data).TrimEnd(ChrW(0), ChrW(10), ChrW(13)), from.Address.ToString))
                Catch ex As Exception
                    Raise(New SyslogErrorEventArgs With {.Description = ex.Message})
                End Try
            Loop
        End Sub

        Private Shared Function Parse(ByVal text As String, ByVal source As String) As SyslogPacketInEventArgs
            ' The priority is facility * 8 + severity; a packet without one counts as user-level notice (13).
            Dim priority As Integer = 13
            Dim m As Match = Regex.Match(text, "^<(\d{1,3})>")
            If m.Success AndAlso CInt(m.Groups(1).Value) < 192 Then
                priority = CInt(m.Groups(1).Value)
                text = text.Substring(m.Length)
            End If
            Dim e As New SyslogPacketInEventArgs With {.SourceAddress = source, .Hostname = source, .Message = text,
                .FacilityCode = priority \ 8, .Facility = Facilities(priority \ 8),
                .SeverityCode = priority Mod 8, .Severity = Severities(priority Mod 8)}
            m = Rfc5424.Match(text)
            If Not m.Success Then m = Rfc3164.Match(text)
            If m.Success Then
                e.Timestamp = m.Groups(1).Value
                e.Hostname = m.Groups(2).Value
                e.Message = m.Groups(3).Value
            End If
            Return e
        End Function

        Private Sub Raise(ByVal e As EventArgs)
            If InvokeThrough IsNot Nothing AndAlso InvokeThrough.InvokeRequired Then
                InvokeThrough.Invoke(New Action(Of EventArgs)(AddressOf Raise), New Object() {e})
            ElseIf TypeOf e Is SyslogPacketInEventArgs Then
                RaiseEvent OnPacketIn(Me, CType(e, SyslogPacketInEventArgs))
            Else
                RaiseEvent OnError(Me, CType(e, SyslogErrorEventArgs))
            End If
        End Sub

    End Class

End Namespace
