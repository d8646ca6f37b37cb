Imports System.IO
Imports System.Windows.Forms
Imports ExportDLL
Imports IRCinterface

''' <summary>
''' Remoting endpoint (MarshalByRefObject) that a remote client drives through IRCinterface. Every
''' call carries a session ID. RequestLogon registers that ID in the shared gClients collection, and
''' most other methods first pass modmain.ValidClient before delegating to modmain, the registry or
''' the file system and writing a log line. Most failures are caught here and turned into an empty
''' string, False or Nothing rather than thrown back to the client.
''' </summary>
Public Class RCserver

    Inherits MarshalByRefObject
    Implements IRCinterface.IRCinterface

    ''' <summary>
    ''' Runs on each construction: registry data is loaded first and encryption imported second, so
    ''' both are in place before this instance serves any interface method.
    ''' </summary>
    Public Sub New()
        modMain.LoadRegistryData()
        modMain.ImportEncryption()
    End Sub

#Region "Client access"

    ''' <summary>
    ''' Decides whether logons are allowed. It reads one value from the product key under HKLM
    ''' (Company\ProductNameShort), decrypts it with this machine's ID and maps the plaintext to one
    ''' of two literals, which CBool then converts. The session ID plays no part in the decision.
    ''' </summary>
    Function CanLogon(ByVal strSessionID As String) As Boolean Implements IRCinterface.IRCinterface.CanLogon
        Try
            Dim vCanLogon = Nothing
            ' ProductInfo supplies the Company and ProductNameShort parts of the registry key
            ' path.
            Dim poPI As New ProductInfo()
            Try
                ' OpenSubKey returns Nothing when the key is absent, so GetValue then throws. The
                ' inner Catch maps that case to the same literal as a missing or mismatched value.
                ' The key is opened writable.
                vCanLogon = My.Computer.Registry.LocalMachine.OpenSubKey("\" & poPI.Company & "\" & poPI.ProductNameShort & "\", True).GetValue("eFRQQ1FHJTJTJTA=")
                If vCanLogon IsNot Nothing Then
                    ' The machine ID is the decryption key, so a value copied from another machine
                    ' will not decrypt to the expected text and falls to the deny branch. eKey
                    ' hands the same ID to valid clients.
                    vCanLogon = DecryptString128Bit(vCanLogon.ToString, GetMachineID())
                    ' Only an exact match of the decrypted text selects the first literal; any
                    ' other text selects the second.
                    If vCanLogon = "Q1NyaGRlZCRzV2l0Y2g==" Then
                        vCanLogon = "ZXhlYw--"
                    Else
                        vCanLogon = "ZGVueQ--"
                    End If
                Else
                    vCanLogon = "ZGVueQ--"
                End If
            Catch exRegistry As Exception
                vCanLogon = "ZGVueQ--"
            End Try
            ' CBool parses the chosen literal. If that conversion throws, the outer Catch logs it
            ' and the method returns False.
            Return CBool(vCanLogon)
        Catch ex As Exception
            LogMessage("Logon error from interface " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Logs a user on for a session. Accounts are reloaded on every request before Logon runs, so
    ''' changes to the account store take effect at the next logon without restarting the server.
    ''' </summary>
    Function RequestLogon(ByVal strSessionID As String, _
                          ByVal strUsername As String, _
                          ByVal strPassword As String) As Boolean Implements IRCinterface.IRCinterface.RequestLogon
        Try
            LoadAccounts()
            If Logon(strUsername, strPassword) Then
                ' gClients is created lazily on the first successful logon; methods that index it
                ' assume a logon has already happened.
                If IsNothing(gClients) Then gClients = New Collection
                ' A Collection throws on Add with a key it already holds. A session that logs on
                ' again therefore updates its existing entry: it is re-marked verified and its
                ' account replaced with the one GetActiveAccount now reports.
                If ClientExists(strSessionID) Then
                    gClients.Item(strSessionID).Verified = True
                    gClients.Item(strSessionID).Account = GetActiveAccount()
                Else
                    Dim poClient As New clsClient
                    poClient.clientName = strSessionID
                    poClient.Verified = True
                    poClient.Account = GetActiveAccount()
                    ' The key equals the session ID. That is how ValidClient, ClientVerified and
                    ' the rights checks in SaveConfiguration and BackupDelete find this entry
                    ' later.
                    gClients.Add(poClient, poClient.clientName)
                End If
                LogMessage("Accepted logon from user " & strUsername & " with client id " & strSessionID, LogMessageEnum.eNormal, False)
                Return True
            Else
                ' A rejected logon leaves gClients untouched, so an earlier verified entry for the
                ' same session stays as it was. No log line is written for the rejection.
                Return False
            End If
        Catch ex As Exception
            LogMessage("Logon error from interface " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Serialises the session's rights into one string. In a fixed order it appends one literal per
    ''' flag, plus the daemon list, description and user name, each followed by a literal
    ''' terminator. The client must read the pieces back in this same order. Invalid sessions and
    ''' any exception yield an empty string.
    ''' </summary>
    Function Account(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.Account
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim vAccount As String = ""
                Dim roUserights As clsUserRights

                ' This is the clsUserRights object that RequestLogon attached to the session's
                ' entry at logon.
                roUserights = gClients.Item(strSessionID).Account
                'Daemon rights
                vAccount &= roUserights.AuthorizedDaemons & "fQ-"
                If roUserights.CreateWorkflows = True Then
                    vAccount &= "LCBDcmVhdGUgd29ya2Zsb3dz"
                Else
                    vAccount &= "LCB8IENyZWF0ZSB3b3JrZmxvd3M-"
                End If
                If roUserights.DeleteWorkflows = True Then
                    vAccount &= "LCBEZWxldGUgd29ya2Zsb3dz"
                Else
                    vAccount &= "LCB8IERlbGV0ZSB3b3JrZmxvd3M-"
                End If
                vAccount &= roUserights.Description & "eH0="
                If roUserights.EditVariables = True Then
                    vAccount &= "LCBFZGl0IHZhcmlhYmxlcw--"
                Else
                    vAccount &= "LCB8IEVkaXQgdmFyaWFibGVz"
                End If
                'Check for enabled account
                If roUserights.Enabled = True Then
                    ' Enabled is the one flag written as readable text; every other flag
                    ' contributes a literal chosen by its True or False value.
                    vAccount &= ", Enabled"
                Else
                    vAccount &= "YUNDT1VOVA--"
                End If
                'Administrative rights
                If roUserights.ManageBackups = True Then
                    vAccount &= "TWFuYWdlIGJhY2t1cHM="
                Else
                    vAccount &= "LS0gTk9UIEFVVEhPUklaRUQ-"
                End If
                If roUserights.ManageDatabases = True Then
                    vAccount &= "LCBEYXRhYmFzZSBjb25maWd1cmF0aW9u"
                Else
                    vAccount &= "LCB8IE5vIERhdGFiYXNlIGNvbmZpZw--"
                End If
                If roUserights.ManageServices = True Then
                    vAccount &= "LCBTZXJ2aWNlIGNvbmZpZ3VyYXRpb24-"
                Else
                    vAccount &= "LCB8IE5vIFNlcnZpY2UgY29uZmln"
                End If
                If roUserights.MultiInstance = True Then
                    vAccount &= ", Multi instance"
                Else
                    vAccount &= "LSBOT1QgQVVUSE9SSVpFRA--"
                End If
                If roUserights.QueryDatabase = True Then
                    vAccount &= "LCBRdWVyeSBUYWJsZXM="
                Else
                    vAccount &= "LCB8IFF1ZXJ5IFRhYmxlcw--"
                End If
                If roUserights.SaveConfiguration = True Then
                    vAccount &= "LCBTYXZlIENvbmZpZw--"
                Else
                    vAccount &= "LCB8IFNhdmUgQ29uZmln"
                End If

                ' The user name comes after the administrative flags rather than at the start, and
                ' EditSharedVariables is appended last of all.
                vAccount &= roUserights.Username & "fQ--"

                If roUserights.EditSharedVariables = True Then
                    vAccount &= "LCBFZGl0IFZhcmlhYmxlcw--"
                Else
                    vAccount &= "LCB8IEVkaXQgVmFyaWFibGVz"
                End If
                ' Clears only the local reference; the rights object stays attached to the client
                ' entry in gClients.
                roUserights = Nothing

                Return vAccount
            Else
                Return ""

            End If
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Signs a session off by removing its gClients entry. An unknown session is a silent no-op.
    ''' Removal needs only a registered ID, not a valid session.
    ''' </summary>
    Sub RequestLogoff(ByVal strSessionID As String) Implements IRCinterface.IRCinterface.RequestLogoff
        Try
            If ClientExists(strSessionID) = True Then
                gClients.Remove(strSessionID)
                LogMessage("Sucessfully signed off client " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error while trying to sign out client: " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Sub

#End Region

#Region "Daemon control"

    ''' <summary>
    ''' Reports the daemon count from ProductInfo. There is no Try block and no explicit return for
    ''' an invalid session, so that case yields Integer's default of 0.
    ''' </summary>
    Function numDaemons(ByVal strSessionID As String) As Integer Implements IRCinterface.IRCinterface.numDaemons
        If modmain.ValidClient(strSessionID) Then
            Dim poPI As New ProductInfo()
            Return poPI.NumDaemons
        End If
    End Function

    ''' <summary>
    ''' Encryption key
    ''' </summary>
    ''' <param name="strSessionID">Client ID</param>
    Function eKey(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.eKey
        ' Returns the machine ID that CanLogon uses as its decryption key, but only to a valid
        ' session; others get an empty string.
        If modmain.ValidClient(strSessionID) Then
            Return GetMachineID()
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Passes RefreshServiceStatus output straight through without consulting the session ID. Any
    ''' exception becomes an empty string.
    ''' </summary>
    Function ServiceStatus(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.ServiceStatus
        Try
            Return (RefreshServiceStatus())
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Starts one daemon instance. The service name is ProductInfo.ServiceName with the instance
    ''' number appended unpadded, so a ServiceName of "Svc" and iInstance 3 give "Svc3". Returns
    ''' ServiceStart's result; an invalid session or an exception leaves the Boolean default, False.
    ''' </summary>
    Function StartService(ByVal strSessionID As String, _
                          ByVal iInstance As Integer) As Boolean Implements IRCinterface.IRCinterface.StartService
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                ' Dim sLogData(4) holds five slots, indices 0 to 4, which String.Concat joins into
                ' one log line.
                Dim sLogData(4) As String
                poPI = New ProductInfo()
                sLogData(0) = "Starting service "
                sLogData(1) = poPI.ServiceName
                sLogData(2) = iInstance.ToString
                sLogData(3) = ", signed on client: "
                sLogData(4) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return ServiceStart(strSessionID, poPI.ServiceName & iInstance.ToString)
            End If
        Catch ex As Exception
            LogMessage("Error starting service " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' Same naming and flow as StartService, but through ServiceStop; instance 12 with ServiceName
    ''' "Svc" targets "Svc12".
    ''' </summary>
    Function StopService(ByVal strSessionID As String,
                         ByVal iInstance As Integer) As Boolean Implements IRCinterface.IRCinterface.StopService
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                Dim sLogData(4) As String
                poPI = New ProductInfo()
                sLogData(0) = "Stopping service "
                sLogData(1) = poPI.ServiceName
                sLogData(2) = iInstance.ToString
                sLogData(3) = ", requested by client: "
                sLogData(4) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return ServiceStop(strSessionID, poPI.ServiceName & iInstance.ToString)
            End If
        Catch ex As Exception
            LogMessage("Error stopping service " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' Same as StartService, but through ServiceRestart; String.Concat here builds the same
    ''' ServiceName-plus-instance string.
    ''' </summary>
    Function RestartService(ByVal strSessionID As String, _
                          ByVal iInstance As Integer) As Boolean Implements IRCinterface.IRCinterface.RestartService
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                Dim sLogData(4) As String
                sLogData(0) = "Restarting service "
                poPI = New ProductInfo()
                sLogData(1) = poPI.ServiceName
                sLogData(2) = iInstance.ToString
                sLogData(3) = ", requested by client "
                sLogData(4) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return ServiceRestart(strSessionID, String.Concat(poPI.ServiceName, iInstance.ToString))
            End If
        Catch ex As Exception
            LogMessage("Error restarting service " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' Uses ClientExists rather than ValidClient, so it answers for any registered session and
    ''' returns that entry's Verified flag. Unknown sessions and lookup failures return False.
    ''' </summary>
    Function ClientVerified(ByVal strSessionID As String) As Boolean Implements IRCinterface.IRCinterface.ClientVerified
        Try
            If modmain.ClientExists(strSessionID) Then
                Return CBool(gClients.Item(strSessionID).Verified)
            End If
        Catch ex As Exception
            LogMessage("Error finding client in collection " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the daemon's process name from the registry. The key path is a literal prefix followed
    ''' by ServiceName and the unpadded instance number, while the fallback name pads the instance
    ''' to two digits.
    ''' </summary>
    Function DaemonInfo(ByVal strSessionID As String,
                        ByVal iInstance As Integer) As String Implements IRCinterface.IRCinterface.DaemonInfo
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                poPI = New ProductInfo()
                ' Registry.GetValue returns the fallback only when the key exists but the value
                ' does not; a missing key gives Nothing. PadLeft never truncates: instance 3 gives
                ' "03", 12 gives "12", and 123 stays "123".
                Return CType(My.Computer.Registry.GetValue("SEtFTV9MT0NBTF9NQUNISU5FXFNPRlRXQVJFXFJvcGVyYXRpb25zXE1vbml0b3JfcnVubmVyXA--" & poPI.ServiceName & iInstance.ToString, _
                                "RGFlbW9uUHJvY2Vzc05hbWU-", poPI.ServiceName & "XyU0RHJpZC0tIA" & iInstance.ToString.PadLeft(2, "0"C)), String)
            End If
        Catch ex As Exception
            LogMessage("Error in registry " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

#End Region

#Region "Service registration"

    ''' <summary>
    ''' Reads the description value of a service key. The path is a literal prefix plus the caller's
    ''' service name as given, and an absent value yields the empty default.
    ''' </summary>
    Function GetServiceDescription(ByVal strSessionID As String, _
                                   ByVal strServicename As String) As String Implements IRCinterface.IRCinterface.GetServiceDescription
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                poPI = New ProductInfo()
                Return CType(My.Computer.Registry.GetValue(("SEtFTV9MT0NBTF9NQUNISU5FXFNPRlRXQVJFXFJvcGVyYXRpb25zXE1vbml0b3JfcnVubmVyXFM-" & strServicename), _
                                                           "RGVzY3JpcHRpb24-", ""), String)
            End If
        Catch ex As Exception
            LogMessage("Error in registry " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Writes a service description into the same key GetServiceDescription reads.
    ''' Registry.SetValue creates the key if it is missing. Returns True after the write; an
    ''' exception sets False, and an invalid session leaves the default False.
    ''' </summary>
    Function SetServiceDescription(ByVal strSessionID As String, _
                                   ByVal strServicename As String, _
                                   ByVal strDescription As String) As Boolean Implements IRCinterface.IRCinterface.SetServiceDescription
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                ' Six slots, 0 to 5; the new description text itself lands in slot 3 of the log
                ' line.
                Dim sLogData(5) As String
                poPI = New ProductInfo()
                sLogData(0) = "Changing service description for "
                sLogData(1) = strServicename
                sLogData(2) = ". Client: "
                sLogData(3) = strDescription
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                My.Computer.Registry.SetValue(("SEtFTV9MT0NBTF9NQUNISU5FXFNPRlRXQVJFXFJvcGVyYXRpb25zXE1vbml0b3JfcnVubmVyXFM-" & strServicename), _
                                              "RGVzY3JpcHRpb24-", strDescription)
                Return True
            End If
        Catch ex As Exception
            SetServiceDescription = False
            LogMessage("Error in registry " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

#End Region

#Region "Configuration load/save"

    ''' <summary>
    ''' Returns the contents of one configuration file chosen by bOption. One literal picks the
    ''' shared ini named by ProductInfo.SharedIni, a second picks a fixed file name, and any other
    ''' value is a suffix to ProductInfo.ConfigIni. A missing file, an invalid session or an
    ''' exception gives an empty string.
    ''' </summary>
    Function DownloadConfiguration(ByVal strSessionID As String, ByVal bOption As String) As String Implements IRCinterface.IRCinterface.DownloadConfiguration
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                Dim soption As String
                Dim sLogData() As String
                poPI = New ProductInfo()
                soption = bOption
                If soption = "Q09ORklH" Then
                    ' Paths are built by plain concatenation of StartupPath, a literal separator
                    ' piece and the file name, not with Path.Combine.
                    If File.Exists(Application.StartupPath & "XA--" & poPI.SharedIni) Then
                        LogMessage("Sending shared configuration file " & poPI.SharedIni & " to client " & strSessionID, LogMessageEnum.eNormal, False)
                        Return GetFile(Application.StartupPath & "XA--" & poPI.SharedIni)
                    Else
                        Return ""
                    End If
                ElseIf soption = "UkVNT1RF" Then
                    If File.Exists(Application.StartupPath & "XFJlbW90ZS5pbmk-") Then
                        LogMessage("Sending remote.ini to client " & strSessionID, LogMessageEnum.eNormal, False)
                        Return GetFile(Application.StartupPath & "XFJlbW90ZS5pbmk-")
                    Else
                        Return ""
                    End If
                Else
                    ' The suffix becomes part of a file name. A value containing any character
                    ' that Path.GetInvalidFileNameChars lists, or a backslash, is therefore
                    ' refused before a path is formed.
                    If bOption.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse bOption.Contains("\") Then Return ""
                    ' Here the array holds path pieces rather than log text. For bOption "2", the
                    ' path is StartupPath, the literal, ConfigIni, "2" and a trailing literal, in
                    ' that order; the GetFile call below rebuilds the same string.
                    sLogData = New String(4) {}
                    sLogData(0) = Application.StartupPath
                    sLogData(1) = "XA--"
                    sLogData(2) = poPI.ConfigIni
                    sLogData(3) = bOption
                    sLogData(4) = "L3NvcHRpb24-"
                    If File.Exists(String.Concat(sLogData)) Then
                        LogMessage("Sending configuration file " & poPI.ConfigIni & bOption & "LCBmb3IgY2xpZW50IA--" & strSessionID, LogMessageEnum.eNormal, False)
                        Return GetFile(Application.StartupPath & "XA--" & poPI.ConfigIni & bOption & "L3NvcHRpb24-")
                    Else
                        Return ""
                    End If
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            LogMessage("Error while downloading configuration: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Mirror of DownloadConfiguration that writes strData through PutFile and returns its result.
    ''' The two literal options write directly. Only the per-instance branch also requires the
    ''' session's SaveConfiguration right and applies the file-name checks. An invalid session or an
    ''' exception leaves the default False.
    ''' </summary>
    Function SaveConfiguration(ByVal strSessionID As String, ByVal bOption As String, ByVal strData As String) As Boolean Implements IRCinterface.IRCinterface.SaveConfiguration
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                Dim speInstance As String
                Dim sLogData() As String
                poPI = New ProductInfo()
                speInstance = bOption
                If speInstance = "Q09ORklH" Then
                    LogMessage("Setting modified shared configuration " & poPI.SharedIni & " for client " & strSessionID, LogMessageEnum.eNormal, False)
                    Return PutFile(Application.StartupPath & "XA--" & poPI.SharedIni, strData)
                ElseIf speInstance = "UkVNT1RF" Then
                    LogMessage("Setting modified remote.ini for client " & strSessionID, LogMessageEnum.eNormal, False)
                    Return PutFile(Application.StartupPath & "XFJlbW90ZS5pbmk-", strData)
                Else
                    ' The right comes from the clsUserRights on this session's gClients entry. A
                    ' False right, an illegal file-name character or a backslash ends the call
                    ' with False before anything is written.
                    If Not CBool(gClients.Item(strSessionID).Account.SaveConfiguration) OrElse bOption.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse bOption.Contains("\") Then Return False
                    ' The log line is the literal separator, ConfigIni, suffix and trailing
                    ' literal, followed directly by the session ID.
                    sLogData = New String(4) {}
                    sLogData(0) = "XA--"
                    sLogData(1) = poPI.ConfigIni
                    sLogData(2) = bOption
                    sLogData(3) = "L3NvcHRpb24-"
                    sLogData(4) = strSessionID
                    LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                    Return PutFile(Application.StartupPath & "XA--" & poPI.ConfigIni & bOption & "L3NvcHRpb24-", strData)
                End If
            End If
        Catch ex As Exception
            LogMessage("Error while uploading configuration " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

#End Region

#Region "Backup and restore"

    ''' <summary>
    ''' Delegates to modmain.AutoBackup with the caller's directory, generation count, protect flag
    ''' and optional description, and returns its result. Invalid sessions and exceptions give
    ''' False.
    ''' </summary>
    Function AutoBackup(ByVal strSessionID As String, ByVal strBackupdir As String, ByVal iGenerations As Integer, ByVal bProtect As Boolean, Optional strDescription As String = "") As Boolean Implements IRCinterface.IRCinterface.AutoBackup
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Initiating backup from client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.AutoBackup(strBackupdir, iGenerations, bProtect, strDescription)
            End If
        Catch ex As Exception
            LogMessage("Error in autobackup " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' Get info on existing backups
    ''' </summary>
    Function GetBackupInfo(ByVal strSessionID As String, ByVal strBackupdir As String) As String Implements IRCinterface.IRCinterface.GetBackupInfo
        ' Returns both ListBackupFiles listings for the directory, the True variant first and the
        ' False variant appended after it, so the client sees them in that order. Empty on an
        ' invalid session or an error.
        Try
            If ValidClient(strSessionID) Then
                Dim sTmp As String = ""
                sTmp = ListBackupFiles(strBackupdir, True)
                sTmp &= ListBackupFiles(strBackupdir, False)
                Return sTmp
            End If
        Catch ex As Exception
            LogMessage("Error creating a listing of existing backups: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Overwrites an existing backup file with two lines taken from strData; a missing file or an
    ''' invalid session returns the default False.
    ''' </summary>
    Function BackupChangeDescription(ByVal strSessionID As String, ByVal strBackupfile As String, ByVal strData As String) As Boolean Implements IRCinterface.IRCinterface.BackupChangeDescription
        Try
            If modmain.ValidClient(strSessionID) Then
                If File.Exists(strBackupfile) Then
                    LogMessage("Updating Backup description to " & strBackupfile & " for client " & strSessionID, LogMessageEnum.eNormal, False)
                    ' Split with limit -1 returns every piece, and CompareMethod.Text matches the
                    ' separator case-insensitively. Only the first two pieces are written. With no
                    ' separator present there is no second piece, so indexing it throws, and the
                    ' Catch logs the error and returns False.
                    Dim sParts() As String = Split(strData, "Xw--", -1, CompareMethod.Text)
                    Dim sSecond As String = sParts(1)
                    ' Append is False, so the file is replaced, and Encoding.Default writes with
                    ' the system's ANSI code page.
                    Dim sw As New StreamWriter(strBackupfile, False, System.Text.Encoding.Default)
                    sw.WriteLine(sParts(0))
                    sw.WriteLine(sSecond)
                    sw.Close()
                    sw = Nothing
                    Return True
                End If
            End If
        Catch ex As Exception
            LogMessage("Error while updating Backup description: " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' If a non-empty backup directory is to be protected, look for the last
    ''' name assigned, create a new name and rename the directory
    ''' </summary>
    Function BackupProtect(ByVal strSessionID As String, ByVal strBackupdir As String, ByVal strBackupID As String) As Boolean Implements IRCinterface.IRCinterface.BackupProtect
        ' Renames a backup schema directory to the next number above those already used by the
        ' numbered subdirectories of strBackupdir.
        Try
            If ValidClient(strSessionID) Then
                Dim dDir As DirectoryInfo = Nothing
                Dim dSub As DirectoryInfo
                Dim iCount As Integer
                LogMessage("Protecting backup schema " & strBackupID & ", directory: " & strBackupdir & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
                dDir = New DirectoryInfo(strBackupdir)
                ' Counting starts at 1 and the maximum found is incremented once. With no numbered
                ' directories the new name is "02"; with existing numbers 3 and 7, the maximum 7
                ' becomes 8 and the name "08".
                iCount = 1
                ' Each matching name is treated as one leading character followed by digits:
                ' Substring(1, Length - 1) takes everything after that character and CInt converts
                ' it. A remainder that is not numeric makes CInt throw, which aborts the rename
                ' and returns False.
                For Each dSub In dDir.GetDirectories("W1EtWl1dKg--", SearchOption.TopDirectoryOnly)
                    If CInt(dSub.Name.Substring(1, dSub.Name.Length - 1)) > iCount Then iCount = CInt(dSub.Name.Substring(1, dSub.Name.Length - 1))
                Next
                iCount += 1
                ' Source and target are formed by concatenating strBackupdir with the ID or
                ' number, so strBackupdir must end with a path separator for both to stay inside
                ' that directory. Directory.Move throws if the target already exists, which ends
                ' in the Catch.
                Directory.Move(strBackupdir & strBackupID, strBackupdir & iCount.ToString.PadLeft(2, "0"c))
            Else
                Return False
            End If
            Return True
        Catch ex As Exception
            LogMessage("Error in ProtectBackup: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recursively deletes strBackupdir. It requires both a valid session and the ManageBackups
    ''' right on that session's stored account.
    ''' </summary>
    Function BackupDelete(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean Implements IRCinterface.IRCinterface.BackupDelete
        Try
            If modmain.ValidClient(strSessionID) AndAlso CBool(gClients.Item(strSessionID).Account.ManageBackups) Then
                LogMessage("Deleting backup folder " & strBackupdir & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
                ' The return value is set before the delete. If Directory.Delete throws, the Catch
                ' replaces it with False.
                BackupDelete = True
                Directory.Delete(strBackupdir, True)
            Else
                Return False
            End If
        Catch ex As Exception
            LogMessage("Error in DeleteBackup: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recursively deletes each top-level subdirectory whose name matches the literal pattern. A
    ''' failure stops the loop partway: directories already removed stay removed, and the call
    ''' returns False.
    ''' </summary>
    Function BackupDeleteProtected(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean Implements IRCinterface.IRCinterface.BackupDeleteProtected
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim ddir As DirectoryInfo
                LogMessage("Deleting protected backups from " & strBackupdir & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
                ddir = New DirectoryInfo(strBackupdir)
                For Each dSub In ddir.GetDirectories("Q1dfIw--", SearchOption.TopDirectoryOnly)
                    Directory.Delete(dSub.FullName, True)
                Next
                BackupDeleteProtected = True
            Else
                Return False
            End If
        Catch ex As Exception
            LogMessage("Error in DeleteProtectedBackup: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Delete non-protected backups for a remote client "A_" prefix is reserved
    ''' for the monitor's own backup backup schema - these are to be kept.
    ''' </summary>
    Function BackupDeleteRegular(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean Implements IRCinterface.IRCinterface.BackupDeleteRegular
        ' Recursively deletes each top-level subdirectory that matches the pattern and whose first
        ' character differs from the literal it is compared with; the others are kept. A failure
        ' stops the loop partway, is logged, and the call returns the default False.
        Try
            If ValidClient(strSessionID) Then
                Dim ddir As DirectoryInfo
                LogMessage("Deleting regular backups from " & strBackupdir & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
                ddir = New DirectoryInfo(strBackupdir)
                For Each dSub In ddir.GetDirectories("W1EtWl1dKg--", SearchOption.TopDirectoryOnly)
                    ' Substring(0, 1) is the first character of the directory name, compared as a
                    ' string.
                    If dSub.Name.Substring(0, 1) <> "QQ-" Then Directory.Delete(dSub.FullName, True)
                Next
            Else
                Return False
            End If
            Return True
        Catch ex As Exception
            LogMessage("Error in DeleteProtectedBackup: " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

    ''' <summary>
    ''' Runs modmain.BackupRestore on the schema directory and returns its result. The log line is
    ''' written only after the restore has returned. An invalid session or an exception gives False.
    ''' </summary>
    Function BackupRestore(ByVal strSessionID As String, ByVal strBackupdir As String) As Boolean Implements IRCinterface.IRCinterface.BackupRestore
        Try
            If modmain.ValidClient(strSessionID) Then
                BackupRestore = modmain.BackupRestore(strBackupdir)
                LogMessage("Online restore operation from schema " & strBackupdir & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error creating a listing of detailed backup information: " & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Function

#End Region

#Region "Log access"

    ''' <summary>
    ''' Reads the log directory value from a registry path built from literals, ProductInfo.Company
    ''' and ProductNameShort. The empty default applies when that value is absent.
    ''' </summary>
    Function LogDirectory(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.LogDirectory
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                poPI = New ProductInfo()
                Return CStr(My.Computer.Registry.GetValue("SEtFTV9MT0NBTF9NQUNISU5FXFNPRlRXQVJFXA--" & poPI.Company & _
                                "XFxQcm9kdWN0TmFtZVNob3J0\" & poPI.ProductNameShort & "\", "TG9nRGlyZWN0b3J5-", ""))
            End If
        Catch ex As Exception
            LogMessage("Error in registry " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Hands the read to GetLogData with the caller's read size and force flag, but only for a
    ''' valid session and an existing file. Anything else, or an exception, returns an empty string.
    ''' </summary>
    Function GetLog(ByVal strSessionID As String, ByVal strFilename As String, ByVal iReadSize As Long, ByVal bForce As Boolean) As String Implements IRCinterface.IRCinterface.GetLog
        Try
            If modmain.ValidClient(strSessionID) Then
                If File.Exists(strFilename) Then
                    Return GetLogData(strSessionID, strFilename, iReadSize, bForce)
                End If
            End If
        Catch ex As Exception
            LogMessage("UI-&gt" & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

#End Region

#Region "Database access"

    ''' <summary>
    ''' Test everything that might break the normal monitor services here
    ''' </summary>
    Function PairingSaveTest(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.PairingSaveTest
        ' The test runs before the log line, so a test that throws is recorded only through the
        ' Catch; the result defaults to an empty string.
        Dim sresult As String = ""
        Try
            If ValidClient(strSessionID) Then
                sresult = modmain.PairingSaveTest(strSessionID)
                LogMessage("Testing database operation from client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("PairingSaveTest error: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function

    ''' <summary>
    ''' Creates a new myEncryption instance per call and returns its EncryptData result; empty on an
    ''' invalid session or exception.
    ''' </summary>
    Function EncryptData(ByVal strSessionID As String, ByVal strData As String) As String Implements IRCinterface.IRCinterface.EncryptData
        Try
            If modmain.ValidClient(strSessionID) Then
                Return New myCrypto.myEncryption().EncryptData(strData)
            End If
        Catch ex As Exception
            LogMessage("Error encrypting client data: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Passes the connection info and the text-database flag, together with the session ID, to
    ''' modmain.TestDatabase and returns its result or an empty string.
    ''' </summary>
    Function TestDatabase(ByVal strSessionID As String, ByVal strDBinfo As String, ByVal isTextDB As Boolean) As String Implements IRCinterface.IRCinterface.TestDatabase
        Dim sresult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                sresult = modmain.TestDatabase(strSessionID, strDBinfo, isTextDB)
                LogMessage("Database test operation result from client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("DatabaseTestResult error: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function

    ''' <summary>
    ''' Download a list of local ODBC data sources
    ''' </summary>
    Function GetDSNlist(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.GetDSNlist
        ' Logs first, then returns modmain.GetDSNlist for a valid session; empty otherwise.
        Dim sResult As String = ""
        Try
            If ValidClient(strSessionID) Then
                LogMessage("Getting local database connections for client: " & strSessionID, LogMessageEnum.eNormal, False)
                sResult = modmain.GetDSNlist
            End If
        Catch ex As Exception
            LogMessage("Error in GetDSNlist: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sResult
    End Function

    ''' <summary>
    ''' Returns modmain.GetSchemaEntries directly; sresult is only the empty fallback for invalid
    ''' sessions and exceptions.
    ''' </summary>
    Function GetSchemaEntries(ByVal strSessionID As String, ByVal strDirectory As String) As String Implements IRCinterface.IRCinterface.GetSchemaEntries
        Dim sresult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Getting a list of schemas from client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.GetSchemaEntries(strDirectory)
            End If
        Catch ex As Exception
            LogMessage("GetSchemaEntries error: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function

    ''' <summary>
    ''' Returns the schema text from modmain.LoadSchema, or an empty string.
    ''' </summary>
    Function LoadSchema(ByVal strSessionID As String, ByVal strSchemaFile As String) As String Implements IRCinterface.IRCinterface.LoadSchema
        Dim sResult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                sResult = modmain.LoadSchema(strSchemaFile)
                LogMessage("Loading a schema from client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error in LoadSchema: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sResult
    End Function

    ''' <summary>
    ''' Saves schema data through modmain.SaveSchema; bResult stays False for invalid sessions and
    ''' when the save throws.
    ''' </summary>
    Function SaveSchema(ByVal strSessionID As String, ByVal strSchemaFile As String, ByVal strSchemaData As String) As Boolean Implements IRCinterface.IRCinterface.SaveSchema
        Dim bResult As Boolean = False
        Try
            If modmain.ValidClient(strSessionID) Then
                bResult = modmain.SaveSchema(strSchemaFile, strSchemaData)
                LogMessage("Saving database schema from client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error in LoadSchema: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return bResult
    End Function

#End Region

#Region "Statistics"

    ''' <summary>
    ''' Returns statistics for one instance from modmain; an empty string otherwise.
    ''' </summary>
    Function GetStatistics(ByVal strSessionID As String, ByVal iInstance As Integer) As String Implements IRCinterface.IRCinterface.GetStatistics
        Dim sresult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                Return modmain.GetStatistics(iInstance)
            End If
        Catch ex As Exception
            LogMessage("Error in Getstatistics: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

#End Region

#Region "Tracking"

    ''' <summary>
    ''' Check whether database operations will succeed
    ''' </summary>
    Function TestTrackingDatabase(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.TestTrackingDatabase
        ' Logs, then returns modmain.TestTrackingDatabase's result; empty when the session is
        ' invalid or the test throws.
        Dim sresult As String = ""
        Try
            If ValidClient(strSessionID) Then
                LogMessage("Testing database operation from client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.TestTrackingDatabase()
            End If
        Catch ex As Exception
            LogMessage("Error in TestDatabase: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Recreates the tracking tables through modmain and returns its result string; empty on an
    ''' invalid session or exception.
    ''' </summary>
    Function RecreateTrackingTables(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.RecreateTrackingTables
        Dim sresult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Testing database operation from client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.RecreateTrackingTables
            End If
        Catch ex As Exception
            LogMessage("Error in RecreateTrackingtables: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Create a new group - if a group with the same name already exists,
    ''' the description will be updated
    ''' </summary>
    Function TrackingGroupAdd(ByVal strSessionID As String, ByVal strGroup As String, ByVal strDescription As String) As String Implements IRCinterface.IRCinterface.TrackingGroupAdd
        ' The log line follows the call, so an add that throws is recorded only by the Catch;
        ' modmain's result string is returned.
        Dim sresult As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                sresult = modmain.TrackingGroupAdd(strGroup, strDescription)
                LogMessage("Updating tracking group description for group: " & strGroup & ". Client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error in TrackingGroupAdd " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function
    ''' <summary>
    ''' Remove the group - all subordinate flows and steps will be removed
    ''' as well. No reversal possible
    ''' </summary>
    Function TrackingGroupRemove(ByVal strSessionID As String, ByVal strGroup As String) As String Implements IRCinterface.IRCinterface.TrackingGroupRemove
        ' Removal happens before logging; an empty string comes back on an invalid session or
        ' failure.
        Dim sresult As String = ""
        Try
            If ValidClient(strSessionID) Then
                sresult = modmain.TrackingGroupRemove(strGroup)
                LogMessage("Removing tracking group " & strGroup & ", flows and steps. Client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error in Trackinggroupremove: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function
    ''' <summary>
    ''' Passes the old name, new name and description to modmain.TrackingGroupEdit and returns its
    ''' result string.
    ''' </summary>
    Function TrackingGroupEdit(ByVal strSessionID As String, ByVal strGroup As String, ByVal strNewName As String, ByVal strDescription As String) As String Implements IRCinterface.IRCinterface.TrackingGroupEdit
        Dim sresult As String = ""
        'Rename the group or update the description
        Try
            If modmain.ValidClient(strSessionID) Then
                sresult = modmain.TrackingGroupEdit(strGroup, strNewName, strDescription)
                LogMessage("Editing tracking group " & strGroup & ", name or descriptopn. Client: " & strSessionID, LogMessageEnum.eNormal, False)
            End If
        Catch ex As Exception
            LogMessage("Error in TrackingGroupEdit: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sresult
    End Function
    ''' <summary>
    ''' List all defined groups
    ''' </summary>
    ''' <returns>A collection clsGroups objects</returns>
    Function TrackingLoadGroups(ByVal strSessionID As String) As Collection Implements IRCinterface.IRCinterface.TrackingLoadGroups
        ' Callers must handle Nothing, which comes back both for an invalid session and when
        ' loading throws.
        Dim cCollection As Collection
        Try
            If ValidClient(strSessionID) Then
                LogMessage("Getting a list of groups from client: " & strSessionID, LogMessageEnum.eNormal, False)
                cCollection = modmain.TrackingLoadGroups()
            Else
                cCollection = Nothing
            End If

        Catch ex As Exception
            LogMessage("Error in TrackingLoadGroups: " & ex.Message, LogMessageEnum.eError, False)
            cCollection = Nothing
        End Try
        Return cCollection
    End Function
    ''' <summary>
    ''' Information on an existing group: first line is the group name,
    ''' second line the description, then start and end time, then follow the
    ''' attribute pairs (name;value) until the next end of line. The record and
    ''' any subsequent records are terminated by CrLf
    ''' </summary>
    ''' <param name="strGroup">Name of the requested group</param>
    ''' <returns>Detailed information on the group</returns>
    Function TrackingGroupInfo(ByVal strSessionID As String, ByVal strGroup As String) As String Implements IRCinterface.IRCinterface.TrackingGroupInfo
        ' Returns modmain.TrackingGroupInfo's text, or the empty fallback.
        Dim sGroupInfo As String = ""
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Getting detailed grouip information " & strGroup & ", client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.TrackingGroupInfo(strGroup)
            End If
        Catch ex As Exception
            LogMessage("Error in GroupInfo: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return sGroupInfo
    End Function

    ''' <summary>
    ''' The modmain result is cast to Collection. A failed cast, an invalid session or any exception
    ''' gives Nothing.
    ''' </summary>
    Function TrackingLoadFlows(ByVal strSessionID As String, ByVal strGroup As String) As Collection Implements IRCinterface.IRCinterface.TrackingLoadFlows
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("getting list of flows from client " & strSessionID, LogMessageEnum.eNormal, False)
                Return CType(modmain.TrackingLoadFlows(strGroup), Collection)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            LogMessage("Error accessing GetFlows method: " & ex.Message, LogMessageEnum.eError, False)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The flow is added before the log line is built, so add failures are logged only through the
    ''' Catch. Exceptions return an empty string.
    ''' </summary>
    Function TrackingFlowAdd(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlowName As String, ByVal strFlowDescription As String, ByVal iSteps As Integer, ByVal bEnabled As Boolean, ByVal bDeleteJobs As Boolean) As String Implements IRCinterface.IRCinterface.TrackingFlowAdd
        Try
            If ValidClient(strSessionID) Then
                Dim sLogData(5) As String
                Dim sReturn As String = ""
                sReturn = modmain.TrackingFlowAdd(strGroup, strFlowName, strFlowDescription, iSteps, bEnabled, bDeleteJobs)
                sLogData(0) = "Add flow to group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow name: "
                sLogData(3) = strFlowName
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)

                Return sReturn
            End If
        Catch ex As Exception
            LogMessage("Error in TrackAddFlow: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Same order as TrackingFlowAdd: remove first, then log the group, flow and session, then
    ''' return modmain's result.
    ''' </summary>
    Function TrackingFlowRemove(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String Implements IRCinterface.IRCinterface.TrackingFlowRemove
        Try
            Dim sLogData() As String
            Dim sReturn As String = ""
            If modmain.ValidClient(strSessionID) Then
                sReturn = modmain.TrackingFlowRemove(strGroup, strFlow)
                sLogData = New String(5) {}
                sLogData(0) = "Remove flow from group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow name: "
                sLogData(3) = strFlow
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)

                Return sReturn
            End If
        Catch ex As Exception
            LogMessage("Error in TrackRemoveFlow: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Unlike add and remove, this logs before calling modmain.TrackingFlowEdit, so an edit that
    ''' has been logged may still fail afterwards.
    ''' </summary>
    Function TrackingFlowEdit(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlowName As String, ByVal strNewName As String, ByVal strFlowDescription As String, ByVal iSteps As Integer, ByVal bEnabled As Boolean, ByVal bDeleteJobs As Boolean) As String Implements IRCinterface.IRCinterface.TrackingFlowEdit
        Try
            Dim sLogData() As String
            If modmain.ValidClient(strSessionID) Then
                sLogData = New String(5) {}
                sLogData(0) = "Modify (add) flow in group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow name: "
                sLogData(3) = strFlowName
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return modmain.TrackingFlowEdit(strGroup, strFlowName, strNewName, strFlowDescription, iSteps, bEnabled, bDeleteJobs)
            End If
        Catch ex As Exception
            LogMessage("Error modifying flow: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Fetches the flow info first, then logs, then returns modmain's string.
    ''' </summary>
    Function TrackingFlowInfo(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String Implements IRCinterface.IRCinterface.TrackingFlowInfo
        Try
            Dim sLogData() As String
            Dim sReturn As String = ""
            If modmain.ValidClient(strSessionID) Then
                sReturn = modmain.TrackingFlowInfo(strGroup, strFlow)
                sLogData = New String(5) {}
                sLogData(0) = "Get Flow information, group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow name: "
                sLogData(3) = strFlow
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return sReturn
            End If
        Catch ex As Exception
            LogMessage("Error returning flow settings: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Logs the request, then returns the step listing from modmain.TrackingLoadSteps.
    ''' </summary>
    Function TrackingLoadSteps(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String) As String Implements IRCinterface.IRCinterface.TrackingLoadSteps
        Try
            Dim sLogData() As String
            If modmain.ValidClient(strSessionID) Then
                sLogData = New String(5) {}
                sLogData(0) = "Download the detailed flow structure, group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow: "
                sLogData(3) = strFlow
                sLogData(4) = ", client: "
                sLogData(5) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)
                Return modmain.TrackingLoadSteps(strGroup, strFlow)
            End If
        Catch ex As Exception
            LogMessage("Error creating a listing of detailed tracking steps: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Maps to modmain.TrackingStepDelete. The log array has eight slots because the step number is
    ''' included.
    ''' </summary>
    Function TrackingStepRemove(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String, ByVal iStep As Integer) As String Implements IRCinterface.IRCinterface.TrackingStepRemove
        Try
            Dim sLogData() As String
            Dim sReturn As String = ""
            If modmain.ValidClient(strSessionID) Then
                sReturn = modmain.TrackingStepDelete(strGroup, strFlow, iStep)
                sLogData = New String(7) {}
                sLogData(0) = "Remove step from group: "
                sLogData(1) = strGroup
                sLogData(2) = ", flow: "
                sLogData(3) = strFlow
                sLogData(4) = ", step number: "
                sLogData(5) = iStep.ToString
                sLogData(6) = ", client: "
                sLogData(7) = strSessionID
                LogMessage(String.Concat(sLogData), LogMessageEnum.eNormal, False)

                Return sReturn
            End If
        Catch ex As Exception
            LogMessage("Error removing step: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Process step information
    ''' </summary>
    ''' <param name="strSessionID">Client ID</param>
    ''' <param name="strGroup">Group name</param>
    ''' <param name="strFlow">Flow name</param>
    ''' <param name="strStepData">A string of step data, elements separated by CrLf the occurrence of two
    ''' consecutive CrLf's identifies the last line and this serves as te only occurrence of terminating
    ''' the string. First line is step number - if this is negative, the step is meant to be inserted in 
    ''' steps are renumbered. Second line is the step description, followed by the step type that deternines
    ''' the step parameters. ("JOB", "EXEC","VAR", "PROC"). The third line determines the type of data that
    ''' shows on the next lines. "A" means attributes - these consist of name;value pairs. Next line must
    ''' start with "COMM" with the "Command" attribute as a possible parameter. The "Attributes" keyword
    ''' can be followed by RETURN TEXT, LOG FILE, LOG DATA and EXIT CODES. The exit codes option is
    ''' followed by a number of smaller lines each of which has a literal in the form "[1] - Success" on
    ''' the first line and a line containing the type and mode of the next step to be executed on the second
    ''' line. ( "PROC;1", "EXEC;2"..." "PROC;5" ). Alternatively all the exit code parameters can be on one
    ''' line delimited by semicolons - an optional marker for renaming steps is "[NN]" as the first "word"
    ''' in the line. "STEP;NN", represents a step in the current flow, PROC;25 represents a procedure that has to
    ''' be executed before going to step 25. for a successful outcome. ("exit codes" without any parms stop
    ''' execution for individual final status values (appendix item) ( exit codes [3];3;5;6;7;8 ) works also
    ''' [RETVAL] BLAH
    ''' The Command attribute is a long text string that can stretch over many lines. The Attributes section
    ''' has an arbitrary number of attributes that always tie up with a registry  If any text after the command
    ''' is syntactically the same as a keyword noted above, this could potentially cause an error and create
    ''' incorrect exit codes. Lines to this effect may not under any circumstances be written to the registry:
    ''' if this is back to bite us, I expect the output can be handled with some care by additional testing specifically in the
    ''' command    field on reading a StepFromStream
    ''' </param>
    ''' <returns>Returns the steps, the individual steps are delimited by a single CrLf and the entire
    ''' string is terminated by two CrLf's </returns>
    Function TrackingSaveSteps(ByVal strSessionID As String, ByVal strGroup As String, ByVal strFlow As String, ByVal strStepData As String) As String Implements IRCinterface.IRCinterface.TrackingSaveSteps
        ' Logs, then hands the raw step data to modmain.TrackingSaveSteps and passes its returned
        ' string back unchanged; empty on an invalid session or exception.
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Add/modify tracking step, group: " & strGroup & ", flow name: " & strFlow & ", client: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.TrackingSaveSteps(strGroup, strFlow, strStepData)
            End If
        Catch ex As Exception
            LogMessage("Error in TrackSaveSteps: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

#End Region

#Region "Password and security"

    ''' <summary>
    ''' Sets the admin password through modmain. The log line records only the session, not the
    ''' password. Invalid sessions return the default False.
    ''' </summary>
    Function SetAdminPassword(ByVal strSessionID As String, ByVal strPassword As String) As Boolean Implements IRCinterface.IRCinterface.SetAdminPassword
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("SetAdminPassword: " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.SetAdminPassword(strPassword)
            End If
        Catch ex As Exception
            LogMessage("Error setting password " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns modmain.GetAdminPassword to a valid session; an empty string otherwise.
    ''' </summary>
    Function GetAdminPassword(ByVal strSessionID As String) As String Implements IRCinterface.IRCinterface.GetAdminPassword
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Downloading admin password to client " & strSessionID, LogMessageEnum.eNormal, False)
                Return modmain.GetAdminPassword()
            End If
        Catch ex As Exception
            LogMessage("Error getting password " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The result is assigned to the function name. An invalid session leaves it Nothing, and an
    ''' exception also returns Nothing.
    ''' </summary>
    Function GetIPlist(ByVal strSessionID As String) As Collection Implements IRCinterface.IRCinterface.GetIPlist
        Try
            If modmain.ValidClient(strSessionID) Then
                LogMessage("Downloading IP list to client " & strSessionID, LogMessageEnum.eNormal, False)
                GetIPlist = modmain.GetIPlist()
            End If
        Catch ex As Exception
            LogMessage("GetIPlist error " & ex.Message, LogMessageEnum.eError, False)
            Return Nothing
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Reads whatever key and value name the caller supplies through modmain.RegistryLoad, without
    ''' writing a log line. Empty on an invalid session or exception.
    ''' </summary>
    Function RegistryLoad(ByVal strSessionID As String, ByVal strKeyName As String, ByVal strVarName As String) As String Implements IRCinterface.IRCinterface.RegistryLoad
        Try
            If ValidClient(strSessionID) Then
                Return modmain.RegistryLoad(strKeyName, strVarName)
            End If
        Catch ex As Exception
            LogMessage("Error calling RegistryLoad: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Writes through modmain.RegistrySave and returns its result; False otherwise.
    ''' </summary>
    Function RegistrySave(ByVal strSessionID As String, ByVal strKeyName As String, ByVal strVarName As String, ByVal strVarValue As String) As Boolean Implements IRCinterface.IRCinterface.RegistrySave
        Try
            If modmain.ValidClient(strSessionID) Then
                Return modmain.RegistrySave(strKeyName, strVarName, strVarValue)
            End If
        Catch ex As Exception
            LogMessage("Error calling RegistrySave: " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Stores a run-now message in the registry for one instance. The key path joins literals with
    ''' Company, ProductNameShort and strInstance, and SetValue creates the key if it does not yet
    ''' exist. Returns True after the write, and False for invalid sessions or exceptions.
    ''' </summary>
    Function RunNow(ByVal strSessionID As String, ByVal strInstance As String, ByVal RunNowMessage As String) As Boolean Implements IRCinterface.IRCinterface.RunNow
        Try
            If modmain.ValidClient(strSessionID) Then
                Dim poPI As ProductInfo
                ' Six slots; the message text goes into slot 3 of the log line, between the
                ' instance and the session ID.
                Dim spMessage(5) As String

                poPI = New ProductInfo()
                spMessage(0) = "Registering run now message:"
                spMessage(1) = strInstance
                spMessage(2) = " - client: "
                spMessage(3) = RunNowMessage
                spMessage(4) = ", client: "
                spMessage(5) = strSessionID
                LogMessage(String.Concat(spMessage), LogMessageEnum.eNormal, False)
                My.Computer.Registry.SetValue("SEtFTV9MT0NBTF9NQUNISU5FXFNPRlRXQVJFXFw-" & poPI.Company & "XFxQcm9kdWN0TmFtZVNob3J0Xw--" & poPI.ProductNameShort & "XFJ1bi1ub3cte-" & strInstance, _
                    "TWVzc2FnZQ--", RunNowMessage)
                Return True
            End If
        Catch ex As Exception
            LogMessage("Error in RunNow " & ex.Message, LogMessageEnum.eError, False)
        End Try
        Return False
    End Function

End Class
