' Validates a license tied to the machine name, plus simple data-holder classes. CheckLicense
' first calls RegistrationLoadRegistry, which reads four values from HKEY_LOCAL_MACHINE and
' decrypts each with a key made of gInfo.ApplicationDATA plus the machine name, but only while
' DongleCheck is true. CheckLicense then encrypts a string built from the machine name, fixed text
' and the loaded values. The license holds only if that result equals the stored run value and the
' expiry date falls in an allowed window.
Imports ExportDLL.clsStandards
Imports System.Globalization

#Region "Classes"
<System.Runtime.InteropServices.ComVisible(False)> _
Class DongleCode
    Dim TOOL_KEY_COMMON As String
    Dim regName As String
    Dim regCompany As String
    Dim regExpiration As String
    Dim gRunnable As String

    ''' <summary>
    ''' Exceptions are swallowed and the fields are untouched when DongleCheck is false, so callers
    ''' may see earlier or Nothing values.
    ''' </summary>
    Private Sub RegistrationLoadRegistry()
        Dim ChecksumKey As String

        Try
            ' The key prefix must be set before any decrypt, so values decrypt correctly only
            ' under the same machine name.
            TOOL_KEY_COMMON = gInfo.ApplicationDATA

            'Load License String and Checksum String
            ChecksumKey = MachineInfo
            If DongleCheck Then
                'Load License String and Checksum String
                regCompany = (DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, gINIRegistration, ""), TOOL_KEY_COMMON & ChecksumKey))
                ' Expiration is read under ApplicationLID, while the other values use
                ' ApplicationID.
                regExpiration = (DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & CStr(gInfo.ApplicationLID), gINIExpiry, ""), TOOL_KEY_COMMON & ChecksumKey))
                gRunnable = (DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, gINIExecute, ""), TOOL_KEY_COMMON & ChecksumKey))

            End If

            If DongleCheck Then
                regName = (DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, gINIRegistered, ""), TOOL_KEY_COMMON & ReadMachineInfo()))
            End If

        Catch ex As Exception

        End Try
    End Sub
    Friend ReadOnly Property MachineInfo() As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property

    ''' <summary>
    ''' Both paths return the machine name, which MachineInfo forwards unchanged.
    ''' </summary>
    Friend Function ReadMachineInfo() As String
        Try
            Return Environment.MachineName
        Catch ex As Exception
            Return Environment.MachineName
        End Try
    End Function
    Friend Function CheckLicense() As Boolean
        Dim lDays As Long

        Try
            'Load Registry
            RegistrationLoadRegistry()

            'No license???  Exit!
            If regName = "" Or regCompany = "" Or gRunnable = "" Then
                Return False
            End If

            'Validate Registration
            If Calculate(MachineInfo & "375890dsf89iueosudhseo8" & regName & "<license-salt>" & regCompany & "673546853" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) Then

                ' An empty expiration means the license never expires.
                If regExpiration = "" Then Return True

                'expired?
                lDays = DateDiff(DateInterval.Day, Date.Now, Date.ParseExact(regExpiration, gINIDateFormat, CultureInfo.InvariantCulture))
                If lDays > 65 Or lDays < 0 Then Return False

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function DoDecrypt(ByRef Data As String, strKey As String) As String
        Return DecryptString128Bit(Data, strKey)
    End Function

    Private Function Calculate(strData As String, strReg As String, strKey As String) As Boolean

        Try
            ' An encryption error counts as a mismatch rather than propagating.
            If psEncrypt(strData, strKey) = strReg Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Pairs of hex digits become characters, so "4142" gives "AB". An odd-length input returns "".
    ''' </summary>
    Private Function ConvertStringFromHex(strHex As String) As String
        Dim s As String
        Dim n As Integer
        Dim lLen As Integer

        Try
            'Hex to ASCII
            ConvertStringFromHex = ""

            lLen = Len(strHex)
            If lLen Mod 2 <> 0 Then Exit Function
            s = ""
            For n = 1 To lLen Step 2
                s = s & Chr(CInt(Val("&H" & Mid(strHex, n, 2))))
            Next

            Return s
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class

Class clsVariable
    Public varName As String
    Public varGroup As String
End Class

Class clsPreset
    Public Description As String
End Class

Class clsErrorList
    Public ErrorID As String
    Public Timestamp As String
    Public WorkflowName As String
    Public Command As String
    Public ErrorMessage As String
    Public Logfile As String
End Class

Class clsTrigger
    Public varTrigger As String
    Public varDescription As String
End Class
#End Region
