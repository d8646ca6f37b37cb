' Removes the directory named in Data(1), either as a whole tree or by pruning empty folders one
' at a time. In pruning mode, RunRemoveDirectory calls ListDirs to rebuild gDirList. It then
' deletes the first empty folder it finds and starts over, so a folder emptied by an earlier
' deletion becomes a candidate on the next pass. Data(3) = "1" spares the top folder, or recreates
' it.
Imports System.IO
Imports VB = Microsoft.VisualBasic

Module modRemoveDirectory
    ''' <summary>
    ''' Shared between ListDirs, which only appends, and the pruning loop; it is replaced before
    ''' each listing so stale entries never carry over.
    ''' </summary>
    Private gDirList As New Collection

    Friend Sub RunRemoveDirectory(ByVal Data() As String, ByVal orgData() As String)

        Dim lCount As Integer

        On Error GoTo PROC_ERR

        'Does the directory exist
        If Not Directory.Exists(Data(1)) Then
            LogMessage(">>> WARNING in RemoveDirectory: directory [" & Data(1) & "] nout found!", LogMessageEnum.eWarning, True)
            Exit Sub
        End If

        ' Data(2) = "1" deletes every file and subfolder in one call; the pruning branch never
        ' deletes files.
        If Data(2) = "1" Then
            Directory.Delete(Data(1), True)
            LogMessage("Removed directory tree [" & Data(1) & "]", LogMessageEnum.eNormal, gAutoLog)
        Else
            Dim z As Boolean = True
            Dim dirInfo As DirectoryInfo
            Dim SubDirinfo As DirectoryInfo

            'Loop while there's work to do because removing one folder may result in new candidates for removal
            While z
                z = False
                If Directory.Exists(Data(1)) Then
                    Dim dirInf As New DirectoryInfo(Data(1))
                    gDirList = New Collection
                    ListDirs(dirInf)

                    ' Listing order is the folder, then its subfolders depth-first. Example with
                    ' Data(3) = "0" and root\a\b, where b is empty: the first three passes remove
                    ' b, then a, then root. A fourth pass finds no root and ends, so lCount is 3.
                    For Each dirInfo In gDirList
                        If Directory.Exists(dirInfo.FullName) Then
                            SubDirinfo = New DirectoryInfo(dirInfo.FullName)
                            If SubDirinfo.GetFiles("*").Length = 0 And _
                                    SubDirinfo.GetDirectories.Length = 0 Then
                                If Data(3) = "0" Or _
                                        (Data(3) = "1" And dirInfo.FullName <> Data(1)) Then
                                    Directory.Delete(dirInfo.FullName)
                                    LogMessage("Removed directory [" & dirInfo.FullName & "]", LogMessageEnum.eNormal, gAutoLog)
                                    z = True
                                    lCount += 1
                                    ' One deletion makes the listing stale, so the outer loop
                                    ' rescans from the top.
                                    Exit For
                                End If
                            End If
                        End If
                    Next
                End If
            End While
            If lCount = 1 Then
                LogMessage(lCount.ToString & " directory removed", LogMessageEnum.eNormal, gAutoLog)
            Else
                LogMessage(lCount.ToString & " directories removed", LogMessageEnum.eNormal, gAutoLog)
            End If
        End If

        'Recreate directory if it was only emtied (and did exist before)
        If Data(3) = "1" AndAlso Not Directory.Exists(Data(1)) Then
            Directory.CreateDirectory(Data(1))
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
        GoTo PROC_EXIT

    End Sub

    Private Sub ListDirs(ByVal dir_info As DirectoryInfo)

        ' Errors are ignored here so one unreadable folder does not stop the listing of the rest.
        On Error Resume Next

        'Get the SubDirectories
        Dim dirinfos() As DirectoryInfo = dir_info.GetDirectories
        'Process the directory itself
        gDirList.Add(item:=dir_info)

        Dim subdir_info As DirectoryInfo
        For Each subdir_info In dirinfos
            ListDirs(subdir_info)
        Next

    End Sub

End Module
