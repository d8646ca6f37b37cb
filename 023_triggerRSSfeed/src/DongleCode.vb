' Checks whether a license stored in the current user's registry is valid for this machine.
' CheckLicense calls RegistrationLoadRegistry, which reads four encrypted values into shared
' fields and decrypts each with the application data value joined to the machine name.
' CheckLicense then rebuilds a signature with psEncrypt, compares it to the stored one, and
' applies an optional month-year expiry.
Imports System.Runtime.InteropServices

<ComVisibleAttribute(False)> _
Friend Class DongleCode

    Private TOOL_KEY_COMMON As String
    Private regName As String
    Private regCompany As String
    Private regExpiration As String
    Private gRunnable As String

    ''' <summary>
    ''' If an exception occurs, any field not yet filled keeps its previous value, which is Nothing
    ''' on the first call. CheckLicense treats Nothing like "", because VB compares Nothing as equal
    ''' to an empty string.
    ''' </summary>
    Private Sub RegistrationLoadRegistry()
        Try
            TOOL_KEY_COMMON = gInfo.ApplicationDATA
            Dim tool_key_Personal As String
            tool_key_Personal = ReadMachineInfo()

            ' All four values come from the same key path. A missing value returns the "" default
            ' before it is decrypted.
            regName = DoDecrypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "lname2", ""), TOOL_KEY_COMMON & tool_key_Personal)
            regCompany = DoDecrypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "lcompany2", ""), TOOL_KEY_COMMON & tool_key_Personal)
            ' The expiration is stored under a value named after the company rather than under a
            ' fixed name.
            regExpiration = DoDecrypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, gInfo.Company, ""), TOOL_KEY_COMMON & tool_key_Personal)
            gRunnable = DoDecrypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "lversion2", ""), TOOL_KEY_COMMON & tool_key_Personal)
        Catch ex As Exception

        End Try
    End Sub

    Friend ReadOnly Property MachineInfo As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property

    ''' <summary>
    ''' Both branches return the machine name. Renaming the computer therefore changes every key
    ''' built from it.
    ''' </summary>
    Friend Function ReadMachineInfo() As String
        Try
            ReadMachineInfo = Environment.MachineName

        Catch ex As Exception
            ReadMachineInfo = Environment.MachineName
        End Try
    End Function
    ''' <summary>
    ''' Any exception returns False, for example an expiration that does not match the expected
    ''' format.
    ''' </summary>
    Friend Function CheckLicense() As Boolean
        Try

            Dim nDuration As Long

            RegistrationLoadRegistry()
            If regName = "" Or regCompany = "" Or gRunnable = "" Then Return False
            ' The signature joins the machine name, name, company and expiration with marker
            ' tokens. It must equal the stored gRunnable exactly.
            If Calculate(MachineInfo & "@lversion2@" & regName & "@lname2@" & regCompany & "@lcompany2@" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo) = True Then
                ' An empty expiration means the license has no time limit.
                If regExpiration = "" Then Return True
                ' ParseExact gives the first day of the stored month. DateDiff counts day
                ' boundaries from now to that date: 30 days ahead passes, 70 fails, and any past
                ' date is negative and fails.
                nDuration = DateDiff(DateInterval.Day, Now, Date.ParseExact(regExpiration, "MM.yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo))
                If nDuration > 65 Or nDuration < 0 Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If


        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        Return DecryptString128Bit((Data), strKey)
    End Function
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        Try


            ' Only exact string equality counts as a match. An exception during encryption counts
            ' as a mismatch.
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
    ''' Decodes each pair of hex digits into one character, so "4142" gives "AB". Input of odd
    ''' length gives "".
    ''' </summary>
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        Try
            Dim strLen As Integer
            Dim strNew As String
            Dim i As Integer
            ConvertStringFromHex = ""
            strNew = ""
            strLen = Len(strHex)
            If (strLen Mod 2) = 0 Then
                For i = 1 To strLen Step 2
                    strNew = strNew & Chr(Val("&H" & Mid(strHex, i, 2)))
                Next i
            End If
            ConvertStringFromHex = strNew
        Catch ex As Exception
            ConvertStringFromHex = ""
        End Try
    End Function
End Class
