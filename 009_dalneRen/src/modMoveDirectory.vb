' Moves a directory tree for a command whose arguments arrive in Data: Data(1) is the source,
' Data(2) the destination, Data(3) an overwrite flag and Data(4) an option. When both paths share
' a root, the tree is renamed in one step. Otherwise it is copied recursively and the source is
' then deleted. The module-level moveError flag, reset at each run, carries failures back and
' keeps the source from being deleted.
Imports System.IO

Module modMoveDirectory
    Dim moveError As Boolean = False
    Friend Sub RunMoveDirectory(ByVal Data() As String, ByVal orgData() As String)
        moveError = False
        Try
            ' Trailing backslashes are dropped so that the later split and joins work; for
            ' example, "C:\a\b\" becomes "C:\a\b". An empty path throws here, and the outer Catch
            ' reports it.
            If Data(1).Substring(Data(1).Length - 1, 1) = "\" Then Data(1) = Data(1).Substring(0, Data(1).Length - 1)
            If Data(2).Substring(Data(2).Length - 1, 1) = "\" Then Data(2) = Data(2).Substring(0, Data(2).Length - 1)

            ' !KEEPNAME places the tree under the destination instead of onto it. For example,
            ' source C:\a\b with destination D:\x ends up at D:\x\b.
            If Data(4) = "!KEEPNAME" Then
                Data(2) += "\" & Data(1).Split("\"c)(Data(1).Split("\"c).Length - 1)
            End If

            LogMessage("Moving directory tree from " & Data(1) & " to " & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)

            MoveDirectory(Data(1), Data(2), True, CBool(Data(3)))

            ' A source that does not exist is skipped without setting moveError, so this success
            ' message is still logged.
            If moveError = False Then LogMessage("Directory tree successfully copied.", LogMessageEnum.eNormal, gAutoLog, False)

            ' For an empty option or !REMOVESRC, an empty directory is created again at the source
            ' path, and any failure to create it is ignored.
            If Data(4) = "" Or Data(4) = "!REMOVESRC" Then
                Try
                    Directory.CreateDirectory(Data(1))
                Catch e As Exception
                End Try
            End If
        Catch ex As Exception
            LogMessage("Error encountered in " & gCommandName & " command: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub
    Private Sub MoveDirectory(ByVal strSourceDir As String, ByVal strDestDir As String, ByVal bDelSource As Boolean, ByVal bOverwrite As Boolean)
        Try
            If Directory.Exists(strSourceDir) Then
                ' A shared root, such as C:\ for both paths, allows a single Directory.Move. That
                ' call throws if the destination already exists, and the outer Catch logs the
                ' error.
                If Directory.GetDirectoryRoot(strSourceDir) = Directory.GetDirectoryRoot(strDestDir) Then
                    Directory.Move(strSourceDir, strDestDir)
                Else
                    Try
                        CopyDirectory(New DirectoryInfo(strSourceDir), New DirectoryInfo(strDestDir), bOverwrite)
                        ' A copy error anywhere, even in a single subfolder, leaves moveError set,
                        ' so the source is kept.
                        If bDelSource And moveError = False Then
                            Directory.Delete(strSourceDir, True)
                        End If
                    Catch ex As Exception
                        LogMessage("MoveDirectory Error: " & ex.Message, LogMessageEnum.eError, True, False)
                        moveError = True
                        Exit Sub
                    End Try
                End If
            End If
        Catch ex As Exception
            LogMessage("MoveDirectory Error: " & ex.Message, LogMessageEnum.eError, True, False)
            moveError = True
        End Try
    End Sub
    ''' <summary>
    ''' Copies the files at this level first, then recurses into each subfolder. Errors are caught
    ''' per level: a failing folder stops its own copy and sets moveError, while its parent carries
    ''' on with the remaining sibling folders.
    ''' </summary>
    Private Sub CopyDirectory(ByVal diSourceDir As DirectoryInfo, _
                           ByVal diDestDir As DirectoryInfo, _
                            ByVal bOverwrite As Boolean)
        'diSourceDir: directory to be copied
        'diDestDir: directory to be copied into
        '           (create if necessary).

        Try
            If Not diDestDir.Exists Then diDestDir.Create()
            Dim aFis() As System.IO.FileInfo
            Dim aFileInfo As System.IO.FileInfo
            aFis = diSourceDir.GetFiles()
            For Each aFileInfo In aFis
                ' When bOverwrite is False, an existing destination file makes CopyTo throw, which
                ' ends the copy at this level.
                aFileInfo.CopyTo(System.IO.Path.Combine(diDestDir.FullName, _
                        aFileInfo.Name), bOverwrite)
            Next ' aFileInfo 

            ' Copy subdirectories.
            Dim aDis() As DirectoryInfo = diSourceDir.GetDirectories()
            Dim aDiSub As DirectoryInfo
            For Each aDiSub In aDis
                CopyDirectory(aDiSub, New DirectoryInfo(System.IO.Path.Combine(diDestDir.FullName, aDiSub.Name)), bOverwrite)
            Next ' aDiSub 
        Catch ex As Exception
            LogMessage("CopyDirectory Error: " & ex.Message, LogMessageEnum.eError, True, False)
            moveError = True
            Exit Sub
        End Try
    End Sub
End Module
