' Verifies two registrations kept in the registry against a key built from the machine name: a
' tool licence under Manager and a database licence under Database. CheckLicense drives the whole
' process. First, RegistrationLoadRegistry reads and decodes the stored strings. Then Calculate
' encrypts the machine name, name, company and expiration with the same key and compares the
' result with the stored licence key. The database result is kept in a field and read through
' dbUnlocked, while the tool result is the return value.
Option Strict Off
Option Explicit On

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DongleCode

	''' <summary>
	''' Key prefix for the Manager values. RegistrationLoadRegistry sets it, and the machine name is
	''' appended to it both for decoding and for checking.
	''' </summary>
	Private TOOL_KEY_COMMON As String
	''' <summary>
	''' Key prefix for the Database values, combined with the machine name in the same way as the
	''' tool key.
	''' </summary>
	Private DB_KEY_COMMON As String
	''' <summary>
	''' Decoded tool licence key, compared in CheckLicense.
	''' </summary>
	Private gRunnable As String
	Private pInfo As New ProductInfo()
	''' <summary>
	''' These database registration values stay empty until RegistrationLoadRegistry reads and
	''' decodes them.
	''' </summary>
	Private lRegName As String = ""
	Private lRegCompany As String = ""
	Private lRegExpiration As String = ""
	Private lRegRunnable As String = ""
	''' <summary>
	''' Starts False and changes only when CheckLicense runs; dbUnlocked exposes it.
	''' </summary>
	Private lDBunlocked As Boolean = False

	Private Sub RegistrationLoadRegistry()
		' Any failure jumps to the end, so every value not yet read keeps its earlier content.
		On Error GoTo ErrorHandler
		
		' The prefixes are assigned on every load, so CheckLicense has to call this method before
		' Calculate uses them.
		TOOL_KEY_COMMON = "YOUR_TOOL_KEY"
		DB_KEY_COMMON = ""
		regMachineInfo = Me.MachineInfo
        ' A missing value comes back as the empty default, and decoding it gives an empty result
        ' that CheckLicense treats as unregistered.
        regName = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Manager", "Name", ""), TOOL_KEY_COMMON & regMachineInfo)
        regCompany = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Manager", "Company", ""), TOOL_KEY_COMMON & regMachineInfo)
        regExpiration = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Manager", "Expiration", ""), TOOL_KEY_COMMON & regMachineInfo)
        gRunnable = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Manager", "LicenseKey", ""), TOOL_KEY_COMMON & regMachineInfo)
        regType = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Manager", "LicenseType", ""), TOOL_KEY_COMMON & regMachineInfo)

        ' Database values are decoded with the database prefix rather than the tool prefix, so the
        ' two key sets are separate.
        lRegName = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Name", ""), DB_KEY_COMMON & regMachineInfo)
        lRegCompany = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Company", ""), DB_KEY_COMMON & regMachineInfo)
        lRegExpiration = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "Expiration", ""), DB_KEY_COMMON & regMachineInfo)
        lRegRunnable = DoDecrypt(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & pInfo.Company & "\LicenseManager\" & pInfo.LicenseHive & "\Database", "LicenseKey", ""), DB_KEY_COMMON & regMachineInfo)

ErrorHandler: 
	End Sub

    '******************************************************
    Friend Function TriggersExists(ByVal strTriggerName As String) As Boolean
        Try
            ' Registered is read only to force the lookup; its value is discarded.
            Dim blnRegistered As Boolean = gTriggers.Item(strTriggerName).Registered
            Return True
        Catch ex As Exception
            ' A missing trigger, or any other exception during the lookup, counts as not existing.
            Return False
        End Try
    End Function
	
	'******************************************************
	Friend ReadOnly Property dbUnlocked() As Boolean
		Get
			' Always False until CheckLicense has run at least once.
			dbUnlocked = lDBunlocked
		End Get
	End Property
	'******************************************************
	Friend ReadOnly Property MachineInfo() As String
		Get
			' Read again on every access, so a renamed machine no longer matches either
			' registration.
			MachineInfo = ReadMachineInfo
		End Get
	End Property

    Friend Function ReadMachineInfo() As String
        ' If an error occurs, the handler returns Nothing, and each key built from it becomes just
        ' the prefix.
        On Error GoTo ErrorHandler

        Return System.Environment.MachineName

ErrorHandler:

    End Function

    '******************************************************
    Friend Function CheckLicense() As Boolean
        On Error GoTo ErrorHandler

        ' Must come first, because it sets the key prefixes and fills every value compared below.
        RegistrationLoadRegistry()

        ' Name, company and licence key must all be non-empty; expiration may be empty, since it
        ' is only part of the data string.
        If (lRegName = "" Or lRegCompany = "" Or lRegRunnable = "") Then
            lDBunlocked = False
        Else
            ' For example, machine PC1, name N, company C and expiration E give the data string
            ' "PC1_N_C_E", which is encrypted with the database prefix plus "PC1".
            lDBunlocked = Calculate(MachineInfo & "_" & lRegName & "_" & lRegCompany & "_" & lRegExpiration, lRegRunnable, DB_KEY_COMMON & MachineInfo)
        End If

        ' The database check above has already run, so dbUnlocked is updated even when the tool
        ' licence is missing.
        If (regName = "" Or regCompany = "" Or gRunnable = "") Then
            ' Falls through to Exit Function, so the result is False.
            CheckLicense = False
        Else
            Return Calculate(MachineInfo & "_" & regName & "_" & regCompany & "_" & regExpiration, gRunnable, TOOL_KEY_COMMON & MachineInfo)
        End If

        Exit Function
ErrorHandler:
        ' Any exception counts as no licence.
        Return False
    End Function

    '******************************************************
    Private Function DoDecrypt(ByRef Data As String, ByVal strKey As String) As String
        ' Hex-decodes Data, then subtracts from each character the key character at position (i
        ' Mod keyLength) + 1 and keeps the low byte. With a four-character key, data position 1
        ' uses key position 2, and position 4 wraps to key position 1. For example, character code
        ' 65 minus key code 66 gives -1, and -1 And &HFF gives 255.
        Dim tmpLong As Short
        Dim tmpDecrypt As String
        Dim tmpCounter As Short
        Dim lWachtwoord As String
        On Error GoTo ErrorHandler

        ' Data is ByRef, so a variable passed in is overwritten with its hex-decoded text.
        Data = ConvertStringFromHex(Data)
        lWachtwoord = strKey

        tmpDecrypt = Nothing
        ' With an empty key, the hex-decoded text is returned unchanged.
        If Not (Len(lWachtwoord) = 0) Then
            For tmpCounter = 1 To Len(Data)
                tmpLong = Asc(Mid(Data, tmpCounter, 1))
                ' Short holds the difference without overflow, because both codes come from Asc
                ' and the mask below brings the result back into 0 to 255.
                tmpLong = tmpLong - Asc(Mid(lWachtwoord, (tmpCounter Mod Len(lWachtwoord)) + 1, 1))
                tmpDecrypt = tmpDecrypt & Chr(tmpLong And &HFF)
            Next
        Else
            tmpDecrypt = Data
        End If

        Return tmpDecrypt
' After an error, the function ends without a value and returns Nothing.
ErrorHandler:
    End Function

    '******************************************************
    Private Function Calculate(ByVal strData As String, ByVal strReg As String, ByVal strKey As String) As Boolean
        ' Returns True only when psEncrypt applied to strData with strKey equals the hex-decoded
        ' licence key; any error returns False.
        On Error GoTo ErrorHandler

        ' The licence key has already been through DoDecrypt and is hex-decoded again here, so its
        ' decrypted form must itself be pairs of hex digits.
        If (psEncrypt(strData, strKey) = ConvertStringFromHex(strReg)) Then
            Return True
        Else
            Return False
        End If

        Exit Function
ErrorHandler:
        Return False
    End Function

    '******************************************************
    Private Function ConvertStringFromHex(ByVal strHex As String) As String
        ' Turns each pair of hex digits into one character, so "4142" becomes "AB".
        Dim i, j As Integer
        Dim strhexText As String = Nothing
        On Error GoTo ErrorHandler

        j = Len(strHex)             ' Get string length
        '
        '    // must always have an even # of characters to be translated
        '
        If (j Mod 2 <> 0) Then
            ' The function's return value is still unset at this point, so an odd length returns
            ' Nothing.
            Return ConvertStringFromHex
        End If
        For i = 1 To j Step 2
            ' Val reads the "&H" prefix as hexadecimal, and Chr maps the resulting number to its
            ' character.
            strhexText = strhexText & Chr(Val("&H" & Mid(strHex, i, 2)))
        Next
        Return strhexText

ErrorHandler:
    End Function

End Class
