' Verifies a license tied to this machine and stored in the registry. CheckLicense calls
' RegistrationLoadRegistry first, which reads four encrypted values under a key built from gInfo
' and decrypts each with gInfo.ApplicationDATA plus the machine name, filling the shared fields.
' It then encrypts the machine name, name, company and expiration, joined by CRLF, with psEncrypt.
' The result must exactly match the decrypted gRunnable value. A non-empty expiration must fall
' within 65 days ahead.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DongleCode
    Dim TOOL_KEY_COMMON As String

    Dim regName As String
    Dim regCompany As String
    Dim regExpiration As String

    Dim gRunnable As String

    ''' <summary>
    ''' Any exception is swallowed. Fields left empty or unset then make CheckLicense return False.
    ''' </summary>
    Private Sub RegistrationLoadRegistry()
        'DO REGISTRY
        Try
            TOOL_KEY_COMMON = gInfo.ApplicationDATA
            Dim ApplicationData As String                             'format , Registration/License key 
            ApplicationData = ReadMachineInfo()

            ' Name, expiration and the check value come from the current-user hive, company from
            ' the local-machine hive. All four share one decryption key.
            regName = DoDecrypt(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "FOS23L1U74X39KD4X", "")), TOOL_KEY_COMMON & ApplicationData)
            regCompany = DoDecrypt(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "FOTXSXJXTZ143Z4V7VB4", "")), TOOL_KEY_COMMON & ApplicationData)
            regExpiration = DoDecrypt(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "GAZTXSXJXTZ1N0Z4V7MB", "")), TOOL_KEY_COMMON & ApplicationData)

            gRunnable = DoDecrypt(CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "GNFIUVLSI421D9A1ND68", "")), TOOL_KEY_COMMON & ApplicationData)
        Catch e As Exception
        End Try
    End Sub

    Friend ReadOnly Property MachineInfo() As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property


    ''' <summary>
    ''' Both branches return the machine name, so renaming the computer changes the key and the
    ''' compared text.
    ''' </summary>
    Friend Function ReadMachineInfo() As String
        Try
            Return System.Environment.MachineName
        Catch e As Exception
            Return System.Environment.MachineName
        End Try
    End Function

    Friend Function CheckLicense() As Boolean

        Try
            Dim nDays As Long

            RegistrationLoadRegistry()
            ' Expiration may be empty, but name, company and the check value may not.
            If regName = "" Or regCompany = "" Or gRunnable = "" Then Return False


            ' Field order and CRLF separators belong to the compared text, so changing them
            ' invalidates existing licenses.
            If Calculate(MachineInfo & vbCrLf & regName & vbCrLf & regCompany & vbCrLf & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) = False Then Return False
            If regExpiration = "" Then
                Return True
            Else
                ' Expiry must be in MM/dd/yyyy form, and a parse failure returns False through the
                ' Catch. An expiry 40 days ahead gives 40 and passes, while 70 days fails.
                nDays = DateDiff(DateInterval.Day, Date.Now(), Date.ParseExact(regExpiration, "MM/dd/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                If nDays > 65 Or nDays < 0 Then Return False Else Return True
            End If
        Catch e As Exception
            Return False
        End Try

    End Function

    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        Return DecryptString128Bit(Data, strKey)
    End Function

    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        Try
            If psEncrypt(strData, strKey) = strReg Then Return True Else Return False
        Catch e As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns each hex digit pair into one character, so "41" becomes Chr(65). Odd-length input
    ''' yields "".
    ''' </summary>
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        Try
            Dim i As Integer
            Dim length As Integer

            ConvertStringFromHex = ""
            Dim temp As String = ""

            length = strHex.Length
            If Not length Mod 2 = 0 Then Exit Function

            For i = 1 To length Step 2
                temp = temp & Chr(CInt(Val("&H" & strHex.Substring(i - 1, 2))))
            Next
            ConvertStringFromHex = temp

        Catch ex As Exception
            ConvertStringFromHex = ""
        End Try
    End Function

End Class
