Option Explicit On 
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices

''' <summary>
''' Validates a license tied to this machine. It reads four hex-encoded registry values, decodes
''' each with a key built from ApplicationDATA plus the machine name, and then passes the decoded
''' fields to Calculate.
''' </summary>
<ComVisible(False)> _
Friend Class DongleCode

    Dim TOOL_KEY_COMMON As String
    Dim regName As String
    Dim regCompany As String
    Dim regExpiration As String
    Dim gRunnable As String

    ''' <summary>
    ''' Any error jumps to the end, so the fields not yet assigned keep their earlier values. The
    ''' values are read from
    ''' HKLM\Software\&lt;Company&gt;\LicenseManager\&lt;LicenseHive&gt;\&lt;ApplicationID&gt;.
    ''' </summary>
    Private Sub RegistrationLoadRegistry()
        On Error GoTo errorHandler
        Dim MachineUID As String

        TOOL_KEY_COMMON = gInfo.ApplicationDATA

        MachineUID = ReadMachineInfo()

        Me.regName = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company() & "\LicenseManager\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "Name", ""), TOOL_KEY_COMMON & MachineUID)
        Me.regCompany = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company() & "\LicenseManager\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "Company", ""), TOOL_KEY_COMMON & MachineUID)
        Me.regExpiration = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company() & "\LicenseManager\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "Expiration", ""), TOOL_KEY_COMMON & MachineUID)
        Me.gRunnable = Me.DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & gInfo.Company() & "\LicenseManager\" & gInfo.LicenseHive & "\" & gInfo.ApplicationID, "LicenseKey", ""), TOOL_KEY_COMMON & MachineUID)

errorHandler:
    End Sub
    Friend ReadOnly Property MachineInfo() As String
        Get
            Return ReadMachineInfo()
        End Get
    End Property
    ''' <summary>
    ''' Returns the machine name, or Nothing if reading it fails.
    ''' </summary>
    Friend Function ReadMachineInfo() As String
        On Error GoTo errorhandler
        Return System.Environment.MachineName
errorhandler:
    End Function
    ''' <summary>
    ''' Returns True only when Name, Company and LicenseKey decode to non-empty text and Calculate
    ''' matches. Expiration is part of the checked text but is not compared with any date here.
    ''' </summary>
    Friend Function CheckLicense() As Boolean
        On Error GoTo errorhandler
        'this is the main access function for services
        RegistrationLoadRegistry()
        If Me.regName = "" Or Me.regCompany = "" Or Me.gRunnable = "" Then Return False
        ' The checked text joins the fields with underscores: machine M, name N, company C and
        ' expiration E give "M_N_C_E".
        CheckLicense = Calculate(MachineInfo() & "_" & Me.regName & "_" & Me.regCompany & "_" & Me.regExpiration, Me.gRunnable, TOOL_KEY_COMMON & MachineInfo())
        Exit Function
errorhandler:
        CheckLicense = False
    End Function
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        On Error GoTo errorhandler
        Dim TmpData As Short
        Dim intCounter As Short
        Dim strdata As String
        DoDecrypt = Nothing

        strdata = ConvertStringFromHex(Data)

        ' With an empty key, the hex-decoded text is returned unchanged.
        Select Case strKey.Length
            Case Is > 0
                For intCounter = 1 To strdata.Length
                    TmpData = CShort(Asc(strdata.Substring(intCounter - 1, 1)))
                    ' The key index is intCounter Mod length, so with a key of length 3,
                    ' characters 1, 2, 3 and 4 use key positions 1, 2, 0 and 1.
                    TmpData = CShort(TmpData - Asc(strKey.Substring(intCounter Mod strKey.Length, 1)))

                    ' And 255 wraps negative differences into a byte; for example 10 - 20 = -10
                    ' becomes 246.
                    DoDecrypt &= CStr(Chr(TmpData And 255))
                Next
            Case Else
                DoDecrypt = strdata
        End Select
        Exit Function
errorhandler:
    End Function
    ''' <summary>
    ''' Compares the output of psEncrypt for strData with the hex-decoded stored key; any error
    ''' counts as no match.
    ''' </summary>
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        On Error GoTo errorhandler

        If psEncrypt(strData, strKey) = ConvertStringFromHex(strReg) Then
            Return True
        Else
            Return False
        End If

errorhandler:
        Calculate = False
    End Function

    ''' <summary>
    ''' Turns each pair of hex digits into one character, so "4142" becomes "AB".
    ''' </summary>
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        On Error GoTo errorhandler

        Dim intCounter As Integer, intLenght As Integer
        ConvertStringFromHex = Nothing
        intLenght = strHex.Length

        ' Odd-length input returns Nothing.
        If intLenght Mod 2 <> 0 Then Exit Function

        For intCounter = 1 To intLenght Step 2
            ConvertStringFromHex &= CStr(Chr(CInt(Val("&H" & strHex.Substring(intCounter - 1, 2)))))
        Next intCounter
        Exit Function
errorhandler:
    End Function
End Class
