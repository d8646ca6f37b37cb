' Runs one command on a remote host through an IPWorks Rshell component and collects what it
' prints. RunRSH resets the shared flag and buffers, configures and starts the component, then
' pumps Windows messages until the OnDisconnected handler sets bDisconnected. During that wait,
' the OnStdout and OnStderr handlers append incoming text and log each completed line. Afterwards
' the collected output is stored in variables selected by Data(14) and Data(15).
Imports System.Windows.Forms

Module modRSH

    ''' <summary>
    ''' These hold the part of the current stdout or stderr line received so far, and are logged and
    ''' cleared when a chunk arrives with EOL set.
    ''' </summary>
    Dim lineStdOut As String
    Dim lineStdErr As String

    ''' <summary>
    ''' These accumulate all output of the run, with CRLF added after each completed line, and
    ''' RunRSH saves them after the disconnect.
    ''' </summary>
    Dim lStdOut As String
    Dim lStdErr As String

    Dim bDisconnected As Boolean

    ''' <summary>
    ''' Because the field is WithEvents, each new instance assigned in RunRSH raises into the
    ''' handlers below.
    ''' </summary>
    WithEvents lRSH As nsoftware.IPWorks.Rshell

    ''' <summary>
    ''' Data(1) is the host, Data(2) the timeout, Data(3) the user and Data(5) the command. Data(8)
    ''' to Data(13) hold firewall settings. Data(14) and Data(15) ("True" as the dialog stores a
    ''' checked box) choose which variable, named in orgData(6) or orgData(7), receives stdout.
    ''' </summary>
    Friend Sub RunRSH(Data() As String, orgData() As String)
        Try

            Dim retString(4) As String

            retString(0) = "Exec on ("
            retString(1) = Data(5)
            retString(2) = ") closed with "
            retString(3) = Data(1)
            retString(4) = " return code."

            LogMessage(String.Concat(retString), LogMessageEnum.eNormal, gAutoLog, False)

            lRSH = New nsoftware.IPWorks.Rshell

            ' This flag must be reset before Execute, or a True left from the previous run would
            ' end the wait loop at once.
            bDisconnected = False
            ' The buffers are module-wide, so each run starts them empty.
            lStdOut = "" : lStdErr = "" : lineStdOut = "" : lineStdErr = ""

            With lRSH
                .Config("HTTPProxyAutoDetect=false")

                ' Data(15) also controls, further down, whether stderr is saved.
                If Data(15) = "True" Then
                    .Config("StdInMode=1")
                End If

                .LocalPort = 0

                .RemoteHost = Data(1)

                ' CInt, CBool and Enum.Parse throw on text they cannot convert, and the Catch then
                ' logs the error without executing anything.
                .Timeout = CInt(Data(2))

                .Firewall.AutoDetect = CBool(Data(8))

                If .Firewall.AutoDetect = True Then
                    LogMessage("AutoDetect firewall-settings enabled", LogMessageEnum.eNormal, gAutoLog, False)
                Else
                    LogMessage("AutoDetect firewall-settings disabled. Will use " & Data(9), LogMessageEnum.eNormal, gAutoLog, False)
                End If

                ' An empty field here or below is skipped, so the component keeps its own value.
                If Data(9) <> "" Then
                    .Firewall.FirewallType = CType([Enum].Parse(GetType(nsoftware.IPWorks.FirewallTypes), Data(9)), nsoftware.IPWorks.FirewallTypes)
                End If

                If Data(10) <> "" Then
                    .Firewall.Host = Data(10)
                End If

                If Data(11) <> "" Then
                    .Firewall.Port = CInt(Data(11))
                End If

                If Data(12) <> "" Then
                    .Firewall.User = Data(12)
                End If
                If Data(13) <> "" Then
                    .Firewall.Password = Data(13)
                End If

                If Data(3) <> "" Then
                    .RemoteUser = Data(3)
                End If

                LogMessage("Command: " & Data(5), LogMessageEnum.eNormal, gAutoLog, False)
                .Execute(Data(5))

                ' DoEvents lets this thread handle the component's events; the wait ends only when
                ' OnDisconnected sets the flag.
                Do Until bDisconnected
                    Application.DoEvents()
                Loop

                ' For example, chunks "o" then "k" with EOL give lStdOut = "ok" & vbCrLf, stored
                ' in the variable named by orgData(6).
                If Data(14) = "True" Then
                    Save2Variable(orgData(6), lStdOut)

                    LogMessage("FuncReturn to variable: " & orgData(6), LogMessageEnum.eNormal, gAutoLog, False)
                End If

                If Data(15) = "True" Then
                    Save2Variable(orgData(7), lStdErr)
                    LogMessage("Set CLI data to " & orgData(7), LogMessageEnum.eNormal, gAutoLog, False)
                End If
            End With

        Catch ex As Exception
            LogMessage("Error - in procedure " & gCommandName & " of Module modRSH: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try

    End Sub

    Private Sub lRSH_OnDisconnected(sender As Object, e As nsoftware.IPWorks.RshellDisconnectedEventArgs) Handles lRSH.OnDisconnected
        bDisconnected = True
    End Sub

    Private Sub lRSH_OnStderr(sender As Object, e As nsoftware.IPWorks.RshellStderrEventArgs) Handles lRSH.OnStderr
        ' Any exception here is caught and discarded.
        Try
            lStdErr &= e.Text

            lineStdErr &= e.Text

            ' For example, "err" (EOL False) then "or" (EOL True) logs "StdErr: error" once and
            ' leaves lStdErr = "error" & vbCrLf.
            If e.EOL = True Then
                lStdErr &= vbCrLf
                LogMessage("StdErr: " & lineStdErr, LogMessageEnum.eError, True, False)
                lineStdErr = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lRSH_OnStdout(sender As Object, e As nsoftware.IPWorks.RshellStdoutEventArgs) Handles lRSH.OnStdout
        Try
            ' This handler works like the stderr one but logs at normal level using gAutoLog.
            lStdOut &= e.Text

            lineStdOut &= e.Text

            If e.EOL = True Then
                lStdOut &= vbCrLf

                LogMessage("StdOut: " & lineStdOut, LogMessageEnum.eNormal, gAutoLog, False)
                lineStdOut = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

End Module
