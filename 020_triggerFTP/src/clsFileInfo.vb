''' <summary>
''' Plain data holder for one file or directory entry, with its name, location, size, timestamp text
''' and link flags, and no logic.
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
    ''' <summary>The directory's own entries have been listed.</summary>
    Public SubDirectory As Boolean
End Class
