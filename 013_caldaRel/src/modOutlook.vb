Option Explicit On

''' <summary>
''' What the Outlook commands use and no file holds: the setup slots of Outlook Receive Mail, the
''' Outlook names and texts of its dialog, the profile look-up and the release of Outlook objects.
''' </summary>
Module modOutlook

    ' Setup slots (gData index) of Outlook Receive Mail; the command reads slot n as Data(n + 1).
    Friend Const LB_READMAIL_DIR As Integer = 0
    Friend Const LB_READMAIL_FETCH_UNREAD_ONLY As Integer = 1
    Friend Const LB_READMAIL_CREATE_SUB_DIR As Integer = 2
    Friend Const LB_READMAIL_SAVE_ATTACHMENT As Integer = 3
    Friend Const LB_READMAIL_MESSAGE_BODY_FILENAME As Integer = 4
    Friend Const LB_READMAIL_AUTO_DELETE_EMAIL As Integer = 5
    Friend Const LB_READMAIL_SAVEMESSAGE_TO_FILE As Integer = 6
    Friend Const LB_READMAIL_FILTER_SENDER_ADDR As Integer = 7
    Friend Const LB_READMAIL_FILTER_SUBJECT As Integer = 8
    Friend Const LB_READMAIL_FILTER_SENDER_NAME As Integer = 9
    Friend Const LB_READMAIL_FILTER_MARK_AS_READ As Integer = 10
    Friend Const LS_READMAIL_ACCESS As Integer = 11
    Friend Const LB_READMAIL_INBOX_FOLDER As Integer = 12
    Friend Const LB_READMAIL_EMPTY_DELETED_ITEMS As Integer = 13
    Friend Const LB_READMAIL_OUTLOOK_PROFILE As Integer = 14
    Friend Const LB_READMAIL_WAIT_FOR_OUTLOOK As Integer = 15
    Friend Const LB_READMAIL_WAIT_TIME As Integer = 16
    Friend Const LB_READMAIL_ENABLE_FORWARD As Integer = 17
    Friend Const LB_READMAIL_FORWARD_RECIPIENTS As Integer = 18

    ' The dialog stores the folder choice as "1" (a named folder) or "0" (the inbox).
    Friend Const ASSESSING_FOLDER As String = "1"

    Friend Const strInvalidDirectory As String = "The directory does not exist."

    ' Outlook's MAPI namespace and the registry keys (under HKEY_CURRENT_USER) that list its profiles.
    Friend Const gOutlook As String = "MAPI"
    Friend Const gCurrentUser As String = "Software\Microsoft\"
    Friend Const gOutlookProfilesNTKey As String = "Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles"
    Friend Const gOutlookProfilesNTOfficeKey As String = "Office\16.0\Outlook\Profiles"

    Friend Const gOutlookFolder As String = "Outlook folders"
    Friend Const gOutlookFolderError As String = "The Outlook folders could not be read: "
    Friend Const gFoldersListBox As String = "Reading the folders starts Outlook and logs on. Go on?"
    Friend Const gOutlookProfiles As String = "Outlook profiles"
    Friend Const gOutlookProfilesError As String = "The Outlook profiles could not be read: "

    Friend Sub SendToLogCommandOutlookProfilesError()
        LogMessage(gOutlookProfilesError & Err.Description, LogMessageEnum.eError, True, False)
    End Sub

    ''' <summary>True when the current user has an Outlook profile of that name.</summary>
    Friend Function ProfileExists(ByVal strProfile As String) As Boolean
        For Each key As String In {gOutlookProfilesNTOfficeKey, gOutlookProfilesNTKey}
            Using lKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(gCurrentUser & key & "\" & strProfile)
                If lKey IsNot Nothing Then Return True
            End Using
        Next
        Return False
    End Function

    Friend Sub ReleaseComObject(ByVal o As Object)
        If o IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(o) Then
            System.Runtime.InteropServices.Marshal.ReleaseComObject(o)
        End If
    End Sub

    ''' <summary>Releases a COM object entirely; Outlook's stand-in (stubs/OfficeInterop) is no COM object.</summary>
    Friend Sub FinalReleaseComObject(ByVal o As Object)
        If System.Runtime.InteropServices.Marshal.IsComObject(o) Then
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(o)
        End If
    End Sub

End Module
