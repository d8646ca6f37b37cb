Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms


''' <summary>
''' Decrypts licence values stored in the registry with a key built from gInfo.ApplicationDATA and
''' the machine name, then checks them against a stored checksum.
''' </summary>
<System.Runtime.InteropServices.ComVisibleAttribute(False)> _
Class DongleCode

#Region "Module Level Variables"
    'Private Key for Registry security
    Private TOOL_KEY_COMMON As String

    'Variables holding information
    Private regName, regCompany, regExpiration, gRunnable As String
#End Region


#Region "Check License Methods"
    'Load Registry information
    Private Sub RegistrationLoadRegistry()

        Dim strMakeKey As String
        Try
            ' CheckLicense also uses TOOL_KEY_COMMON for its checksum key, so this must be set
            ' before that check runs.
            TOOL_KEY_COMMON = gInfo.ApplicationDATA
            ' The key changes with the machine name, so values written under another machine name
            ' are decrypted with a different key.
            strMakeKey = ReadMachineInfo()
            'Load Registry information based on ApplicationID for retrieval easier
            regName = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "REG_SZ", ""), TOOL_KEY_COMMON & strMakeKey)
            regCompany = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "REG_COMPANY", ""), TOOL_KEY_COMMON & strMakeKey)
            regExpiration = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "LIC_DATE", ""), TOOL_KEY_COMMON & strMakeKey)
            ' If anything above throws, later fields are not set; a field never set is Nothing,
            ' which equals "" in CheckLicense's empty check.
            gRunnable = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "KEY1", ""), TOOL_KEY_COMMON & strMakeKey)
        Catch ex As Exception
            'Discard for now
        End Try
    End Sub

    ''' <summary>
    ''' Read on each access; used both inside the checksummed text and in its key.
    ''' </summary>
    Friend ReadOnly Property MachineInfo() As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property

    'Read Machine Information
    Friend Function ReadMachineInfo() As String
        Try
            Return System.Environment.MachineName
        Catch ex As Exception
            'Discard 
            Return System.Environment.MachineName
        End Try

    End Function

    'Check LICENSE
    Friend Function CheckLicense() As Boolean
        ' Returns True when name, company and KEY1 are non-empty, the checksum matches, and the
        ' expiry is empty or 0 to 65 days away. Any exception returns False.
        Dim lngDays As Long
        Try
            'Load Registry information
            Call RegistrationLoadRegistry()
            'Check to see if any value is empty
            If regName = "" Or regCompany = "" Or gRunnable = "" Then
                Return False
            End If
            'Check if registration info pass checksum test and has not been changed manually in registry
            If Calculate(MachineInfo & "|" & regName & "|" & regCompany & "|" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) Then
                'Data is ok
                'No expiration, must be licensed version
                If regExpiration = "" Then
                    ' An empty expiry is still part of the checksummed text, so this is the full
                    ' licence, not a trial.
                    Return True
                Else
                    ' The expiry must be ddMMyyyy, or the Catch returns False. An expiry 30 days
                    ' ahead gives about 30. More than 65 days ahead or in the past is rejected.
                    lngDays = DateDiff(DateInterval.Day, System.DateTime.Now, System.DateTime.ParseExact(regExpiration, "ddMMyyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                    'Check if the license is expired or fake
                    If lngDays > 65 Or lngDays < 0 Then
                        Return False
                    End If
                End If
                'License is not expired nor changed.
                Return True
            Else
                'Checksum failed.  Data has been changed manually in registry
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Use the same common-key-plus-machine-name string that was used to write the value.
    ''' </summary>
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        'Decrypt data read from Registry
        Return modEncryption.DecryptString128Bit(Data, strKey)
    End Function

    ''' <summary>
    ''' strData joins machine, name, company and expiry with "|". The result is True when psEncrypt
    ''' of that text matches KEY1 exactly, and any exception counts as a mismatch.
    ''' </summary>
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        'Calculate key using algorithm
        Try
            If (psEncrypt(strData, strKey) = strReg) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Two hex digits become one character, so "4142" gives "AB". Odd length or an exception gives
    ''' "".
    ''' </summary>
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        Dim intPos As Integer
        Dim intLen As Integer
        Dim strAns As String
        Try
            ConvertStringFromHex = ""
            strAns = ""
            intLen = strHex.Length
            If intLen Mod 2 <> 0 Then Exit Function
            For intPos = 1 To intLen Step 2
                strAns = strAns & Chr(Val("&h" & strHex.Substring(intPos - 1, 2)))
            Next intPos
            Return strAns
        Catch ex As Exception
            Return ""
        End Try
    End Function
#End Region
End Class
