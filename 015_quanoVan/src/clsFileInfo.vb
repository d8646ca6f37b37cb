''' <summary>
''' Plain record of one file entry: name, folder, byte size, timestamp kept as text, and boolean
''' flags.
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

End Class
