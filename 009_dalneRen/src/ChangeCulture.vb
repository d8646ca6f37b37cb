' Changes the list separator of the system default locale through the Win32 SetLocaleInfo call,
' then broadcasts WM_SETTINGCHANGE to all top-level windows so running programs can pick up the
' new value.
Imports System.Runtime.InteropServices

Friend Class ChangeCulture
    <DllImport("kernel32.dll", EntryPoint:="SetLocaleInfo", SetLastError:=True)>
    Private Shared Function SetLocaleInfo(ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String) As Integer
    End Function
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal lParam As String) As IntPtr
    End Function
    Private Const LOCALE_SYSTEM_DEFAULT As Integer = &H800
    Private Const LOCALE_SLIST As Integer = 12
    Private Const WM_SETTINGCHANGE As UInteger = &H1A
    Private Shared HWND_BROADCAST As IntPtr = New IntPtr(&HFFFF)


    ''' <summary>
    ''' Both return values are ignored, so a rejected separator goes unreported; broadcasting after
    ''' the write lets listeners read the new value.
    ''' </summary>
    Public Shared Sub SetSystemListSepartor(ByVal separator As String)
        SetLocaleInfo(LOCALE_SYSTEM_DEFAULT, LOCALE_SLIST, separator)
        SendMessage(HWND_BROADCAST, WM_SETTINGCHANGE, IntPtr.Zero, "")
    End Sub
End Class
