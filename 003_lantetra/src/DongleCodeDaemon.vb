Imports System.ServiceProcess

''' <summary>
''' Validates this machine's licenses stored in the registry. It reads encrypted daemon and database
''' license fields, decrypts them with a key made from a fixed prefix plus the machine name, and
''' accepts a license when re-encrypting its name, company and expiration reproduces the stored key.
''' CheckLicense drives the sequence: it loads the registry values, sets the database flag exposed
''' by dbUnlocked, then verifies the daemon license. For a BACKUP license type it ends the process
''' if a matching service is running on the named primary host. DoDecrypt and Calculate both rely on
''' ConvertStringFromHex, and errors fall through to empty or false results.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Class DongleCodeDaemon

    ''' <summary>
    ''' Key prefix for daemon-license fields. RegistrationLoadRegistry sets it, and it must be set
    ''' before Calculate uses it with the machine name appended.
    ''' </summary>
    Dim TOOL_KEY_COMMON As String
    ''' <summary>
    ''' Key prefix for database-license fields, combined with the machine name in the same way.
    ''' </summary>
    Dim DB_KEY_COMMON As String
    ''' <summary>
    ''' Decrypted daemon license key, still in hex text form, which Calculate compares against.
    ''' </summary>
    Dim gRunnable As String

    ''' <summary>
    ''' Supplies the company, hive and service names used to build registry paths and service names.
    ''' </summary>
    Dim pInfo As New ProductInfo

    ''' <summary>
    ''' Database-license fields filled by RegistrationLoadRegistry. A missing registry value decodes
    ''' to nothing, which compares equal to "" in CheckLicense.
    ''' </summary>
    Dim lRegName As String = ""
    Dim lRegCompany As String = ""
    Dim lRegExpiration As String = ""
    Dim lRegRunnable As String = ""
    ''' <summary>
    ''' Result of the last database check, false until CheckLicense has run.
    ''' </summary>
    Dim lDBunlocked As Boolean = False


    ''' <summary>
    ''' Reads values under HKLM\Software\&lt;company&gt;\LicenseManager\&lt;hive&gt; from the Daemon
    ''' and Database subkeys. The first error jumps to L0 and skips every later read, so those
    ''' fields keep their previous values.
    ''' </summary>
    Private Sub RegistrationLoadRegistry()
        On Error GoTo L0

        TOOL_KEY_COMMON = "TOOL_KEY_PLACEHOLDER"
        DB_KEY_COMMON = ""

        'Read Daemon name, company and expiration
        regMachineInfo = MachineInfo
        regName = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Daemon", "Name", ""), TOOL_KEY_COMMON & regMachineInfo)

        regCompany = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Daemon", "Company", ""), TOOL_KEY_COMMON & regMachineInfo)

        regExpiration = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Daemon", "Expiration", ""), TOOL_KEY_COMMON & regMachineInfo)

        gRunnable = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Daemon", "LicenseKey", ""), TOOL_KEY_COMMON & regMachineInfo)
        ' The license type is optional: empty means a plain license, otherwise it has the form
        ' KIND:host.
        regType = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Daemon", "LicenseType", ""), TOOL_KEY_COMMON & regMachineInfo)

        'Read DB name, company and expiration
        lRegName = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Name", ""), DB_KEY_COMMON & regMachineInfo)

        ' Database values are decrypted with DB_KEY_COMMON rather than the daemon prefix, so the
        ' two licenses are keyed independently.
        lRegCompany = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Company", ""), DB_KEY_COMMON & regMachineInfo)

        lRegExpiration = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Expiration", ""), DB_KEY_COMMON & regMachineInfo)

        lRegRunnable = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "LicenseKey", ""), DB_KEY_COMMON & regMachineInfo)

L0:

    End Sub

    ''' <summary>
    ''' Reflects only the most recent CheckLicense call.
    ''' </summary>
    Friend ReadOnly Property dbUnlocked() As Boolean
        Get
            dbUnlocked = lDBunlocked
        End Get
    End Property


    Friend ReadOnly Property MachineInfo() As String
        Get
            ' The machine name is read again on each access.
            MachineInfo = ReadMachineInfo()
        End Get
    End Property

    ''' <summary>
    ''' Returns the machine name, or Nothing if reading it raises an error.
    ''' </summary>
    Friend Function ReadMachineInfo() As String
        On Error GoTo L0

        Return Environment.MachineName

L0:
        Exit Function
    End Function

    ''' <summary>
    ''' Loads the registry first, then checks the database license, then the daemon license. Only
    ''' the daemon result becomes the return value.
    ''' </summary>
    Friend Function CheckLicense() As Boolean
        On Error GoTo FakeLic

        Call RegistrationLoadRegistry()

        ' Name, company and key are required; an empty expiration is still accepted.
        If (lRegName = "" Or lRegCompany = "" Or lRegRunnable = "") Then
            lDBunlocked = False
        Else
            ' The expected plaintext is machine_name_company_expiration. For example, machine
            ' HOST1, name N, company C and expiration E give "HOST1_N_C_E".
            lDBunlocked = Me.Calculate(MachineInfo & "_" & lRegName & "_" & lRegCompany & "_" & lRegExpiration, lRegRunnable, DB_KEY_COMMON & MachineInfo)
        End If

        If (regName = "" Or regCompany = "" Or gRunnable = "") Then
            CheckLicense = False
        Else
            If Me.Calculate(MachineInfo & "_" & regName & "_" & regCompany & "_" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) = True Then

                If regType = "" Then
                    CheckLicense = True
                Else
                    ' Splits on the colon: "BACKUP:SRV1" gives the kind BACKUP and the primary
                    ' host SRV1.
                    Dim splitStrings() As String = regType.Split(":"c)
                    Select Case splitStrings(0)  'Server type, either primary or backup ("PRIMARY" or "BACKUP")
                        Case "PRIMARY"
                            'We are running on primary server, all is ok
                            CheckLicense = True
                        Case "BACKUP"
                            'We are running on backup server, check if service runs on primary, do not check if running at login screen (no username)
                            Call modCommonDaemons.LogMessage(">>> BACKUP LICENSE INSTALLED, checking primary server...", LogMessageEnum.eSystemNormal, True)
                            ' When running as SYSTEM the primary check is skipped and the backup
                            ' license is accepted.
                            If (System.Windows.Forms.SystemInformation.UserName = "SYSTEM") Then
                                ' do nothing - this is a service, not a user logged in. Therefore, no username as per definition of a service so we need to run at login screen
                            Else
                                Dim scArray() As System.ServiceProcess.ServiceController
                                ' Lists the services on the primary host. If the type has no host
                                ' part, indexing raises an error and FakeLic returns false.
                                scArray = System.ServiceProcess.ServiceController.GetServices(splitStrings(1))
                                For Each sc As System.ServiceProcess.ServiceController In scArray
                                    ' Checks the names FSTD1 to FSTD30 and the pInfo service name
                                    ' with suffixes 1 to 30.
                                    For Idx As Integer = 1 To 30  'assumes we are limited to 30 concurrent licenses.
                                        ' A matching running service on the primary logs the
                                        ' event, stops the task timer and clears the shared flags.
                                        ' End then terminates the process at once.
                                        If sc.ServiceName = "FSTD" & Idx.ToString And sc.Status = ServiceControllerStatus.Running Then
                                            Call modCommonDaemons.LogMessage("*** DETECTED RUNNING SERVICE ON PRIMARY SERVER " & splitStrings(1) & " ***", LogMessageEnum.eSystemError, True)
                                            Call modCommonDaemons.LogMessage("*** SERVICE WILL NOW STOP ***", LogMessageEnum.eSystemError, True)
                                            Call modCommonDaemons.LogEvent("*** DETECTED RUNNING SERVICE ON PRIMARY SERVER " & splitStrings(1) & " ***", EventLogEntryType.Error)
                                            Call modCommonDaemons.LogEvent("*** SERVICE WILL NOW STOP ***", EventLogEntryType.Error)
                                            ' shut down
                                            modCommonDaemons.TaskCheckTimer.Stop()
                                            modCommonDaemons.gAbort = True
                                            modCommonDaemons.gRunning = False
                                            End
                                        ElseIf sc.ServiceName = pInfo.ServiceName & Idx.ToString And sc.Status = ServiceControllerStatus.Running Then
                                            Call modCommonDaemons.LogMessage("*** DETECTED RUNNING SERVICE ON PRIMARY SERVER " & splitStrings(1) & " ***", LogMessageEnum.eSystemError, True)
                                            Call modCommonDaemons.LogMessage("*** SERVICE WILL NOW STOP ***", LogMessageEnum.eSystemError, True)
                                            Call modCommonDaemons.LogEvent("*** DETECTED RUNNING SERVICE ON PRIMARY SERVER " & splitStrings(1) & " ***", EventLogEntryType.Error)
                                            Call modCommonDaemons.LogEvent("*** SERVICE WILL NOW STOP ***", EventLogEntryType.Error)
                                            ' shut down
                                            modCommonDaemons.TaskCheckTimer.Stop()
                                            modCommonDaemons.gAbort = True
                                            modCommonDaemons.gRunning = False
                                            End
                                        End If
                                    Next
                                Next
                            End If
                            ' Reached when no matching service runs on the primary, or when the
                            ' check was skipped.
                            CheckLicense = True
                        ' Any other kind is rejected.
                        Case Else
                            'Unknown, should never happen, revert to no license
                            CheckLicense = False
                    End Select

                End If
            Else
                CheckLicense = False
            End If

        End If

        Exit Function

' Any runtime error in the checks ends here as an invalid license.
FakeLic:

        CheckLicense = False

    End Function

    ''' <summary>
    ''' Hex-decodes Data and replaces it in place, then subtracts one key character from each data
    ''' character, modulo 256. With a key of length 3, data positions 1, 2 and 3 use key characters
    ''' 2, 3 and 1.
    ''' </summary>
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        On Error GoTo DecryptString_Fixup
        Dim retstr As Short
        Dim counter As Short
        Dim decrypt0 As String
        Dim temp As String

        Data = ConvertStringFromHex(Data)

        temp = strKey

        decrypt0 = Nothing
        ' With an empty key the decoded data is returned unshifted.
        If Len(temp) <> 0 Then
            For counter = 1 To Len(Data)
                retstr = Asc(Mid(Data, counter, 1))
                retstr = retstr - Asc(Mid(temp, counter Mod Len(temp) + 1, 1))
                ' Masking wraps negative differences: 5 minus 10 gives -5, and -5 And &HFF gives
                ' 251.
                decrypt0 = decrypt0 & Chr(retstr And &HFF)
            Next
        Else
            decrypt0 = Data
        End If
        DoDecrypt = decrypt0

DecryptString_Fixup:
        Exit Function
    End Function

    ''' <summary>
    ''' Returns true when the encrypted form of strData equals the hex-decoded stored key. An error
    ''' leaves the result false.
    ''' </summary>
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        On Error GoTo Calculate_Fixup
        If psEncrypt(strData, strKey) = ConvertStringFromHex(strReg) Then
            Calculate = True
        Else
            Calculate = False
        End If
Calculate_Fixup:
        Exit Function

    End Function
    ''' <summary>
    ''' Turns each pair of hex digits into one character, so "4142" yields the character codes 65
    ''' and 66. An odd-length input returns Nothing.
    ''' </summary>
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        On Error GoTo ConvertStringFromHex_Fixup

        Dim i As Integer, j As Integer
        Dim temp As String
        Dim test As String
        Dim retstr As String

        temp = Nothing
        retstr = Nothing
        j = Len(strHex)
        If j Mod 2 <> 0 Then
            ConvertStringFromHex = temp
            Exit Function
        End If
        For i = 1 To j Step 2
            ' Prefixing &H makes Val parse the two digits as hexadecimal.
            test = "&H" & Mid(strHex, i, 2)
            retstr = retstr & Chr(CInt(Val(test)))
        Next
        ConvertStringFromHex = retstr

ConvertStringFromHex_Fixup:
        Exit Function

    End Function


End Class
