Option Explicit On
Imports Microsoft.Win32

''' <summary>
''' The RegEdit command, which no file held, written from its setup dialog (frmCommandRegEdit). Data(n) is
''' the dialog's gData(n - 1): 1 the root key, stored as the value-type name of its radio button, 2 the key,
''' 3 the action (KEY_READ, KEY_WRITE, KEY_DELETE, KEY_DELETESUBKEY), 4 the value to read and 5 the variable
''' it goes to, 6 to 8 name, type and data of the value to write, 9 the value to delete, 10 the subkey to
''' delete and 11 "YES" to delete it with all it holds.
''' </summary>
Module modRegEdit

    ''' <summary>The root key of each radio button of the dialog, by the text it stores.</summary>
    Private Function RootKey(ByVal stored As String) As RegistryKey
        Select Case stored
            Case "REG_SZ" : Return Registry.CurrentConfig
            Case "REG_DWORD" : Return Registry.ClassesRoot
            Case "REG_MULTI_SZ" : Return Registry.LocalMachine
            Case "REG_NONE" : Return Registry.CurrentUser
            Case "REG_EXPAND_SZ" : Return Registry.Users
            Case Else : Throw New ArgumentException("Unknown root key: " & stored)
        End Select
    End Function

    Private Function ValueKind(ByVal type As String) As RegistryValueKind
        Select Case type
            Case "REG_DWORD" : Return RegistryValueKind.DWord
            Case "REG_MULTI_SZ" : Return RegistryValueKind.MultiString
            Case "REG_EXPAND_SZ" : Return RegistryValueKind.ExpandString
            Case "REG_BINARY" : Return RegistryValueKind.Binary
            Case "REG_QWORD" : Return RegistryValueKind.QWord
            Case "REG_NONE" : Return RegistryValueKind.None
            Case Else : Return RegistryValueKind.String
        End Select
    End Function

    Friend Sub RunRegEdit(ByVal Data() As String, ByVal orgData() As String)
        Try
            Dim root As RegistryKey = RootKey(Data(1))
            Dim keyName As String = Data(2).Trim("\"c)
            LogMessage("RegEdit " & Data(3) & " on " & root.Name & "\" & keyName, LogMessageEnum.eNormal, gAutoLog, False)
            Select Case Data(3)
                Case "KEY_READ"
                    Using key As RegistryKey = root.OpenSubKey(keyName)
                        If key Is Nothing Then Throw New ArgumentException("The key " & keyName & " does not exist.")
                        Dim value As Object = key.GetValue(Data(4))
                        If value Is Nothing Then Throw New ArgumentException("The value " & Data(4) & " does not exist.")
                        Dim text As String = If(TypeOf value Is String(), String.Join(vbCrLf, CType(value, String())), value.ToString)
                        Save2Variable(orgData(5), text)
                        LogMessage("Value " & Data(4) & " saved to variable " & orgData(5), LogMessageEnum.eNormal, gAutoLog, False)
                    End Using
                Case "KEY_WRITE"
                    Using key As RegistryKey = root.CreateSubKey(keyName)
                        Dim kind As RegistryValueKind = ValueKind(Data(7))
                        Dim value As Object = Data(8)
                        If kind = RegistryValueKind.DWord Then value = CInt(Data(8))
                        If kind = RegistryValueKind.QWord Then value = CLng(Data(8))
                        If kind = RegistryValueKind.MultiString Then value = Split(Data(8), vbCrLf)
                        key.SetValue(Data(6), value, kind)
                        LogMessage("Value " & Data(6) & " written", LogMessageEnum.eNormal, gAutoLog, False)
                    End Using
                Case "KEY_DELETE"
                    Using key As RegistryKey = root.OpenSubKey(keyName, True)
                        If key Is Nothing Then Throw New ArgumentException("The key " & keyName & " does not exist.")
                        key.DeleteValue(Data(9))
                        LogMessage("Value " & Data(9) & " deleted", LogMessageEnum.eNormal, gAutoLog, False)
                    End Using
                Case "KEY_DELETESUBKEY"
                    Using key As RegistryKey = root.OpenSubKey(keyName, True)
                        If key Is Nothing Then Throw New ArgumentException("The key " & keyName & " does not exist.")
                        If Data(11) = "YES" Then key.DeleteSubKeyTree(Data(10)) Else key.DeleteSubKey(Data(10))
                        LogMessage("Subkey " & Data(10) & " deleted", LogMessageEnum.eNormal, gAutoLog, False)
                    End Using
                Case Else
                    Throw New ArgumentException("Unknown action: " & Data(3))
            End Select
        Catch ex As Exception
            gError = True
            gErrorMessage = ex.Message
            LogMessage("Error in " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

End Module
