Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' The file rules CopyFile, DeleteFile and MoveFile share. A source is one file, or a mask on its
''' name part (C:\in\*.txt takes every match in C:\in). A destination is a folder, or the new file
''' name when one named file is copied or moved.
''' </summary>
Module modFileList

    ''' <summary>
    ''' The files a source names: the file itself when it exists, or every match of the mask in its
    ''' folder. Nothing found gives an empty list.
    ''' </summary>
    Friend Function GetFileList(ByVal strSource As String) As String()
        Dim iPos As Integer = strSource.LastIndexOfAny(New Char() {"\"c, "/"c})
        Dim strMask As String = strSource.Substring(iPos + 1)

        If strMask.IndexOfAny(New Char() {"*"c, "?"c}) < 0 Then
            If File.Exists(strSource) Then Return New String() {strSource}
            Return New String() {}
        End If
        If iPos < 0 OrElse Not Directory.Exists(strSource.Substring(0, iPos + 1)) Then Return New String() {}
        Return Directory.GetFiles(strSource.Substring(0, iPos + 1), strMask)
    End Function

    ''' <summary>
    ''' The target of one source file: inside the destination when the source is a mask or the
    ''' destination is a folder (it exists or ends with "\"), else the destination itself.
    ''' </summary>
    Friend Function GetTargetFile(ByVal strFile As String, ByVal strSource As String, ByVal strDestination As String) As String
        If strSource.IndexOfAny(New Char() {"*"c, "?"c}) >= 0 Or Directory.Exists(strDestination) Or strDestination.EndsWith("\") Or strDestination.EndsWith("/") Then
            Return Path.Combine(strDestination, strFile.Substring(strFile.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1))
        End If
        Return strDestination
    End Function

    ''' <summary>
    ''' Creates the folder of a target file when it is missing (the "create missing directories"
    ''' option).
    ''' </summary>
    Friend Sub CreateTargetDirectory(ByVal strTarget As String)
        Dim strDir As String = strTarget.Substring(0, Math.Max(strTarget.LastIndexOfAny(New Char() {"\"c, "/"c}), 0))
        If strDir <> "" AndAlso Not Directory.Exists(strDir) Then
            Directory.CreateDirectory(strDir)
            Call LogMessage("Created directory [" & strDir & "]", LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Module
