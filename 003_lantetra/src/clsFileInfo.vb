''' <summary>
''' One entry of an FTP listing (FTPlist, XMLimport): fields start unset, strings as Nothing, size
''' zero, flags False. Group, Owner and Permissions are the server's text for the entry.
''' </summary>
Public Class clsFileInfo

    Public FileName As String
    Public Directory As String
    Public FileSize As Long
    Public Timestamp As String
    Public isDirectory As Boolean
    Public isLink As Boolean
    Public isFolderLink As Boolean
    Public isRead As Boolean
    Public Group As String
    Public Owner As String
    Public Permissions As String

End Class
