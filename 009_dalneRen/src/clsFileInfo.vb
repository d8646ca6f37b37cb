''' <summary>
''' Holds one file's name, folder, full path and size, each as text.
''' </summary>
Public Class clsFileInfo
    Public FileName As String
    Public FilePath As String
    Public FileFullPath As String
    Public FileSize As String
End Class
