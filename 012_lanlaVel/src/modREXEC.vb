''' <summary>
''' Runs one command on a remote host with the IPWorks Rexec component and collects what it prints.
''' RunREXEC configures a fresh component from fixed positions of Data, starts the command, then
''' pumps Windows messages until the disconnect handler sets bDisconnected. While it waits, the
''' stdout and stderr handlers append text to module-level buffers and log each finished line, so
''' the buffers are complete only after the loop ends. Depending on the "1" flags, the collected
''' text is then stored in the named variables.
''' </summary>
Module modREXEC

#Region "Common rexec functions/procedures"

    ''' <summary>
    ''' lineStdOut and lineStdErr hold the current unfinished line; lStdOut and lStdErr hold the
    ''' whole output, with a CrLf after each finished line.
    ''' </summary>
    Private lineStdOut As String
    Private lineStdErr As String
    Private lStdOut As String
    Private lStdErr As String

    ''' <summary>
    ''' Set only by the disconnect handler; RunREXEC clears it before Execute so a True left from an
    ''' earlier run cannot end the wait at once.
    ''' </summary>
    Private bDisconnected As Boolean

    Dim WithEvents lREXEC As nsoftware.IPWorks.Rexec

    ''' <summary>
    ''' Data fields: 1 host, 2 timeout, 3 and 4 login, 5 command, 8 to 13 firewall settings, 14 and
    ''' 15 "1" flags. orgData(6) and orgData(7) name the target variables.
    ''' </summary>
    Friend Sub RunREXEC(ByVal Data() As String, ByVal orgData() As String)
        Try
            LogMessage(ErrorMessageStart & Data(5) & " cannot be executed on host " & Data(1) & ".", LogMessageEnum.eNormal, gAutoLog)

            lREXEC = New nsoftware.IPWorks.Rexec
            bDisconnected = False
            ' The buffers are module-wide, so each run starts them empty.
            lStdOut = "" : lStdErr = "" : lineStdOut = "" : lineStdErr = ""
            With lREXEC
                .Config("CodePage=65001")
                Select Case Data(15)
                    Case "1"
                        ' Data(15) = "1" both adds this UsePty setting and, after the run, saves
                        ' stderr, so the two always go together.
                        .Config("UsePty=3")
                End Select
                .LocalPort = 0

                .RemoteHost = Data(1)

                .Timeout = Data(2)

                ' Data(8) converts implicitly from "True"/"False" or a number, nonzero meaning
                ' True; other text throws into the Catch.
                .Firewall.AutoDetect = Data(8)
                If .Firewall.AutoDetect Then
                    LogMessage(MsgStart & "REXEC set to connect to Firewall using AutoDetect.", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage(MsgStart & "REXEC set to connect to Firewall of type: " & Data(9), LogMessageEnum.eNormal, gAutoLog)
                End If
                Select Case Data(9)
                    Case ""
                    Case Else
                        .Firewall.FirewallType = [Enum].Parse(GetType(nsoftware.IPWorks.FirewallTypes), Data(9))
                End Select
                Select Case Data(10)
                    Case ""
                    Case Else
                        .Firewall.Host = Data(10)
                End Select
                Select Case Data(11)
                    Case ""
                    Case Else
                        .Firewall.Port = Data(11)
                End Select
                Select Case Data(12)
                    Case ""
                    Case Else
                        .Firewall.User = Data(12)
                End Select
                Select Case Data(13)
                    Case ""
                    Case Else
                        .Firewall.Password = Data(13)
                End Select
                Select Case Data(3)
                    Case ""
                    Case Else
                        .RemoteUser = Data(3)
                End Select
                Select Case Data(4)
                    Case ""
                    Case Else
                        .RemotePassword = Data(4)
                End Select
                LogMessage(MsgStart & "Executing command: " & Data(5), LogMessageEnum.eNormal, gAutoLog)

                .Execute(Data(5))

                ' DoEvents lets the component's events reach the handlers on this thread; the loop
                ' ends only when OnDisconnected sets the flag.
                While (Not bDisconnected)
                    Application.DoEvents()
                End While

                ' Only "1", as the dialog stores a checked box, saves the output.
                Select Case Data(14)
                    Case "1"
                        Save2Variable(orgData(6), lStdOut)
                        LogMessage(MsgStart & "Command output saved on variable: " & orgData(6), LogMessageEnum.eNormal, gAutoLog)
                    Case Else
                End Select
                Select Case Data(15)
                    Case "1"
                        Save2Variable(orgData(7), lStdErr)
                        LogMessage(MsgStart & "Command error output saved on variable: " & orgData(7), LogMessageEnum.eNormal, gAutoLog)
                    Case Else
                End Select
            End With
        Catch ex As Exception
            ' Logging is forced on and the exception is not rethrown; if it occurs before the save
            ' steps, no variable is written.
            LogMessage(MsgStartFstp & gCommandName & " : " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Buffers text the same way as the stdout handler, but each finished line is logged as an
    ''' error and always, not under gAutoLog.
    ''' </summary>
    Private Sub lREXEC_OnStderr(ByVal sender As Object, ByVal e As nsoftware.IPWorks.RexecStderrEventArgs) Handles lREXEC.OnStderr
        Try
            lStdErr += e.Text
            lineStdErr += e.Text
            If e.EOL Then
                lStdErr += vbCrLf
                LogMessage(vbTab & lineStdErr, LogMessageEnum.eError, True)
                lineStdErr = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Text arrives in chunks, and EOL marks a chunk that ends a line. Example: "ab" then "c" with
    ''' EOL logs a tab plus "abc" and adds "abc" and a CrLf to lStdOut. A last part without EOL
    ''' stays in lStdOut, unlogged and with no CrLf.
    ''' </summary>
    Private Sub lREXEC_OnStdout(ByVal sender As Object, ByVal e As nsoftware.IPWorks.RexecStdoutEventArgs) Handles lREXEC.OnStdout
        ' Any exception while appending or logging is caught and dropped here, so it never reaches
        ' the component's event dispatch.
        Try
            lStdOut += e.Text
            lineStdOut += e.Text
            If e.EOL Then
                lStdOut += vbCrLf
                LogMessage(vbTab & lineStdOut, LogMessageEnum.eNormal, gAutoLog)
                lineStdOut = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lREXEC_OnDisconnected(ByVal sender As Object, ByVal e As nsoftware.IPWorks.RexecDisconnectedEventArgs) Handles lREXEC.OnDisconnected
        ' Ends the wait loop in RunREXEC, which reads the buffers only after this point.
        bDisconnected = True
    End Sub

#End Region
End Module
