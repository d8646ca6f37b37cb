''' <summary>
''' Copies one file to or from a remote host with the IPWorks Rcp component, driven entirely by
''' fixed positions of the Data array. RunRCP reads host, timeout, login, local and remote paths,
''' direction, protocol and firewall settings from Data. It applies each non-empty one to a fresh
''' component and then starts the transfer. Any failure, including a bad conversion of a field, ends
''' in the single Catch, which logs it.
''' </summary>
Module modRCP

#Region "Common rcp functions/procedures"

    ''' <summary>
    ''' Replaced by a new component on each call, so no setting from an earlier transfer carries
    ''' over.
    ''' </summary>
    Dim WithEvents lRCP As nsoftware.IPWorks.Rcp

    Friend Sub RunRCP(ByVal Data() As String, ByVal orgData() As String)
        Try
            ' Data(7) must be exactly "GET" to download; any other value, including "get" or an
            ' empty field, uploads, as in the Select before the transfer.
            If Data(7) = "GET" Then
                LogMessage(MsgStart & "Downloading file from: " & Data(6) & " to: " & Data(5) & ".", LogMessageEnum.eNormal, gAutoLog)
            Else
                LogMessage(MsgStart & "Uploading file from: " & Data(5) & " to: " & Data(6) & ".", LogMessageEnum.eNormal, gAutoLog)
            End If

            lRCP = New nsoftware.IPWorks.Rcp
            With lRCP
                .Config("CodePage=65001")
                .LocalPort = 0
                .RemoteHost = Data(1)
                ' Data(2) is converted implicitly, so text such as "30" works and non-numeric text
                ' throws into the Catch.
                .Timeout = Data(2)
                ' Data(8) must name an RcpProtocols member or hold its numeric value, or
                ' Enum.Parse throws; only values 0 and 1 get a log line below.
                .Protocol = [Enum].Parse(GetType(nsoftware.IPWorks.RcpProtocols), Data(8))
                Select Case .Protocol
                    Case 0
                        LogMessage(MsgStart & "RCP set to use the default protocol.", LogMessageEnum.eNormal, gAutoLog)
                    Case 1
                        LogMessage(MsgStart & "RCP set to use the alternate protocol.", LogMessageEnum.eNormal, gAutoLog)
                End Select

                ' Data(9) converts implicitly from "True"/"False" or from a number, where nonzero
                ' means True.
                .Firewall.AutoDetect = Data(9)
                If .Firewall.AutoDetect Then
                    LogMessage(MsgStart & "RCP set to connect to Firewall using AutoDetect.", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage(MsgStart & "RCP set to connect to Firewall of type: " & Data(10), LogMessageEnum.eNormal, gAutoLog)
                End If
                ' An empty field below leaves the component's default in place; FirewallType is
                ' set whenever Data(10) is non-empty, even with AutoDetect on.
                Select Case Data(10)
                    Case ""
                    Case Else
                        .Firewall.FirewallType = [Enum].Parse(GetType(nsoftware.IPWorks.FirewallTypes), Data(10))
                End Select
                Select Case Data(11)
                    Case ""
                    Case Else
                        .Firewall.Host = Data(11)
                End Select
                Select Case Data(12)
                    Case ""
                    Case Else
                        .Firewall.Port = Data(12)
                End Select

                Select Case Data(13)
                    Case ""
                    Case Else
                        .Firewall.User = Data(13)
                End Select

                Select Case Data(14)
                    Case ""
                    Case Else
                        .Firewall.Password = Data(14)
                End Select

                Select Case Data(3)
                    Case ""
                    Case Else
                        .User = Data(3)
                End Select

                Select Case Data(4)
                    Case ""
                    Case Else
                        .Password = Data(4)
                End Select
                .LocalFile = Data(5)
                .RemoteFile = Data(6)

                LogMessage(MsgStart & "Connecting to remote host.", LogMessageEnum.eNormal, gAutoLog)

                Select Case Data(7)
                    Case "GET"
                        .GetFile()
                    Case Else
                        .PutFile()
                End Select
            End With
        Catch ex As Exception
            ' Logging is forced on here instead of following gAutoLog, and the exception is not
            ' rethrown, so the caller gets no failure signal.
            LogMessage(MsgStartFstp & gCommandName & " : " & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

#End Region
End Module
