' Checks whether this machine holds a valid license by reading four encrypted values from a
' registry key under HKEY_LOCAL_MACHINE, built from gInfo's company, license hive and application
' ID. Each value is decrypted with a key made of gInfo.ApplicationDATA followed by the machine
' name, so the stored data is tied to the machine it was written for. CheckLicense loads these
' values into the class fields, encrypts the joined machine, name, company and expiration text,
' and requires the result to equal the decrypted runnable value. An expiration date, if present,
' must also fall within a fixed window from today.
Imports System.Security.Cryptography

<System.Runtime.InteropServices.ComVisible(False)> _
    Class DongleCode
    ''' <summary>
    ''' Key prefix set on each registry load; it is combined with the machine name both for
    ''' decryption and for recomputing the license.
    ''' </summary>
    Dim TOOL_KEY_COMMON As String
    Dim regName As String
    Dim regCompany As String
    Dim regExpiration As String
    ''' <summary>
    ''' Decrypted license value that CheckLicense compares against its own encryption of the
    ''' machine, name, company and expiration string.
    ''' </summary>
    Dim gRunnable As String

#Region "Registration"

#Region "LoadRegistry"
    Private Sub RegistrationLoadRegistry()

        Dim MachineInfo As String
        ' Any failure, such as a missing key or a decryption error, is swallowed. Fields assigned
        ' before the failure keep their new values and the rest keep whatever they held before,
        ' which CheckLicense rejects if empty.
        Try
            TOOL_KEY_COMMON = gInfo.ApplicationDATA

            'Read the current machine's ID 
            MachineInfo = ReadMachineInfo()

            ' The third GetValue argument makes a missing registry value come back as an empty
            ' string before it is decrypted.
            regName = DoDecrypt((My.Computer.Registry.GetValue( _
                                                    "HKEY_LocalMachine\Software\" & _
                                                    gInfo.Company & "\" & _
                                                    gInfo.LicenseHive & "\" & _
                                                    gInfo.ApplicationID, DONGLE_FEATURE_B, "")), TOOL_KEY_COMMON & MachineInfo)
            regCompany = DoDecrypt((My.Computer.Registry.GetValue( _
                                                    "HKEY_LocalMachine\Software\" & _
                                                    gInfo.Company & "\" & _
                                                    gInfo.LicenseHive & "\" & _
                                                    gInfo.ApplicationID, DONGLE_FEATURE_C, "")), TOOL_KEY_COMMON & MachineInfo)
            regExpiration = DoDecrypt((My.Computer.Registry.GetValue( _
                                        "HKEY_LocalMachine\Software\" & _
                                        gInfo.Company & "\" & _
                                        gInfo.LicenseHive & "\" & _
                                        gInfo.ApplicationID, DONGLE_FEATURE_D, "")), TOOL_KEY_COMMON & MachineInfo)

            gRunnable = DoDecrypt((My.Computer.Registry.GetValue( _
                                                    "HKEY_LocalMachine\Software\" & _
                                                    gInfo.Company & "\" & _
                                                    gInfo.LicenseHive & "\" & _
                                                    gInfo.ApplicationID, DONGLE_FEATURE_A, "")), TOOL_KEY_COMMON & MachineInfo)

        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Recomputed on every read rather than cached.
    ''' </summary>
    Friend ReadOnly Property MachineInfo() As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property

    'Returns the currently executing computer information (Interface to DONGLE)
    Friend Function ReadMachineInfo() As String
        Try
            ' The machine name is the machine-specific part of every key, so renaming the computer
            ' changes the key used for decryption and for recomputing the license.
            Return Environment.MachineName
        Catch ex As Exception
            Return Environment.MachineName
        End Try


    End Function

    'Checks the License of the currently executing system and software --> don't use it an WEB Applications
    Friend Function CheckLicense() As Boolean
        Try

            Call RegistrationLoadRegistry()
            ' Unset fields are Nothing, which VB string comparison treats as equal to "", so
            ' values that were never loaded also fail here. Expiration may be empty, which means
            ' there is no time limit.
            If regName = "" Or regCompany = "" Or gRunnable = "" Then
                Return False
            End If

            'Read the license and set it if it is calculated to be right
            If Calculate(MachineInfo & "|" & regName & "|" & regCompany & "|" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) Then
                'check if the calculated value is expired
                If regExpiration = "" Then Return True

                'calculate expired
                Dim days As Long
                ' Counts the days from now until the expiration date, which must be in yyyy-MM-dd
                ' form; any other form throws, and the catch returns False.
                days = DateDiff(DateInterval.Day, Date.Now, Date.ParseExact(regExpiration, "yyyy-MM-dd", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                ' Only expirations between today and 65 days ahead pass. An expiration 30 days out
                ' gives 30 and is accepted, while one 70 days out or a past date is refused.
                If days > 65 Or days < 0 Then Return False
                Return True
            End If
            'License is not calculated to be right
            Return False

        Catch ex As Exception
            Return False
        End Try

    End Function
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String

        ' Returns the text that DecryptString128Bit produces from Data under strKey.
        Return DecryptString128Bit(Data, strKey)

    End Function

    ' calculates the license with strdata is strReg if strdata is calculated to by read. 
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        Try
            ' The check is exact string equality between the fresh encryption and the stored
            ' value, so it only passes if the same input and key encrypt to the same text every
            ' time.
            If psEncrypt(strData, strKey) = strReg Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any exception during encryption counts as a mismatch.
            Return False
        End Try
    End Function

    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        Try
            Dim X, NumChars As Integer
            Dim strRes As String = ""
            ConvertStringFromHex = ""
            NumChars = Len(strHex)
            ' Odd-length input returns "", because every character needs two hex digits.
            If (NumChars Mod 2) Then Exit Function
            For X = 1 To NumChars Step 2
                ' Each pair of hex digits becomes one character: for example, "4142" gives 65 and
                ' 66, which is "AB".
                strRes = strRes + Chr(CInt(Val("&H" & Mid$(strHex, X, 2))))
            Next X
            Return (strRes)
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

End Class
