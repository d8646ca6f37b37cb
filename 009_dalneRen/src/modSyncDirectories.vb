''' <summary>
''' Mirrors a master directory tree into a slave directory. Both trees are first listed into
''' collections of clsFileList entries. Slave files with no master counterpart can then be deleted,
''' and master files that differ by CRC or by size and last write time are copied over, with missing
''' directories created. Afterwards, empty slave directories may be removed. The helpers share
''' module state: gSourceDir must hold the root being listed, because ListFiles derives relative
''' paths from it, and bUseCRC must be set before listing so that CRCs get computed.
''' </summary>
Module modSyncDirectories

    ''' <summary>
    ''' One entry per listed file or directory. FileSource is the full path, and FileSubdir is the
    ''' path relative to the listed root, or "." for the root itself. FileSubdir and Filename
    ''' together, compared case-insensitively, are the key that pairs master and slave entries.
    ''' FileCRC stays 0 when CRC is off.
    ''' </summary>
    Private Class clsFileList
        Public isFile As Boolean
        Public FileSource As String
        Public FileSubdir As String
        Public Filename As String
        Public Filesize As Long
        Public FileTimeStamp As Date
        Public FileCRC As Integer = 0
    End Class

    Private gMasterDir As Collection
    Private gSlaveDir As Collection
    Private gDirlist As Collection
    Private gSourceDir As String
    ''' <summary>
    ''' Read by ListFiles while listing, so it is set in RunSyncDirectories before either tree is
    ''' read.
    ''' </summary>
    Private bUseCRC As Boolean
    Private bContinueOnError As Boolean
    ''' <summary>
    ''' Set by CreateTreeList and ListFiles on any listing error and reset only before the master
    ''' listing, so only the master result is meaningful.
    ''' </summary>
    Private bListError As Boolean

    ''' <summary>
    ''' Options come by position: 1 master path, 2 include subdirectories, 3 include hidden, 4 slave
    ''' path, 5 "1" deletes surplus files, 6 "0" compares before copying, 7 "1" skips when the slave
    ''' is newer, 8 "1" removes empty directories, 9 continue on copy errors, 10 use CRC.
    ''' </summary>
    Friend Sub RunSyncDirectories(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo Err_

        ' CType from String to Boolean accepts "True"/"False" or numeric text; anything else
        ' raises an error that lands in Err_.
        bUseCRC = CType(Data(10), Boolean)
        bContinueOnError = CType(Data(9), Boolean)

        LogMessage("-- Reading contents of Master directory [" & Data(1) & "]...", LogMessageEnum.eNormal, gAutoLog)
        gSourceDir = Data(1)
        gMasterDir = New Collection
        bListError = False
        CreateTreeList(Data(1), CType(Data(2), Boolean), CType(Data(3), Boolean), gMasterDir)
        ' Captured before the slave is listed. Surplus deletion then runs only if the master was
        ' read without error, so a failed master listing cannot make every slave file look
        ' surplus.
        Dim fMasterListed As Boolean = Not bListError

        LogMessage("-- Reading contents of Slave directory [" & Data(4) & "]...", LogMessageEnum.eNormal, gAutoLog)
        gSourceDir = Data(4)
        gSlaveDir = New Collection
        CreateTreeList(Data(4), CType(Data(2), Boolean), CType(Data(3), Boolean), gSlaveDir)

        Dim fCanBeCopied As Boolean
        Dim fIsDeleted As Boolean
        Dim strDirName As String
        Dim Master As clsFileList
        Dim Slave As clsFileList
        Dim masterItem As clsFileList
        Dim slaveItem As clsFileList
        LogMessage(" • masterDirectory [" & Data(1) & "] contains " & gMasterDir.Count.ToString & " item(s)", LogMessageEnum.eNormal, gAutoLog)
        ' The slave count is logged only when it is used, either for comparison or for deletion.
        If Data(6) = "0" Or Data(5) = "1" Then LogMessage(" • slaveDirectory [" & Data(4) & "] contains " & gSlaveDir.Count.ToString & " item(s)", LogMessageEnum.eNormal, gAutoLog)

        'delete surplus files
        If Data(5) = "1" AndAlso fMasterListed Then
            LogMessage("-- Checking if surplus files need to be deleted from [" & Data(4) & "]...", LogMessageEnum.eNormal, gAutoLog)
            ' Each slave entry is checked against every master entry. fIsDeleted ends up True when
            ' a master entry with the same name and relative subdirectory exists.
            For Each slaveItem In gSlaveDir
                fIsDeleted = False
                For Each masterItem In gMasterDir
                    If slaveItem.Filename.ToUpper = masterItem.Filename.ToUpper And slaveItem.FileSubdir.ToUpper = masterItem.FileSubdir.ToUpper Then
                        'oke, file is not surplus
                        fIsDeleted = True
                    End If
                Next
                'surplus, then delete from slave directory
                If Not fIsDeleted AndAlso slaveItem.isFile Then
                    ' Only files are deleted here; slave-only directories are left for
                    ' RemoveDirectory when option 8 is set.
                    If IO.File.Exists(slaveItem.FileSource) Then
                        IO.File.Delete(slaveItem.FileSource)
                        LogMessage(" • deleted surplus file [" & slaveItem.FileSource & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            Next
        End If

        'make copies of files
        If Data(6) = "0" Then LogMessage("-- Comparing contents of [" & Data(1) & "] with [" & Data(4) & "]...", LogMessageEnum.eNormal, gAutoLog)
        'run through master dir
        For Each Master In gMasterDir
            'determine if file needs to replaced
            fCanBeCopied = True
            ' When option 6 is not "0", no comparison happens and every master file is copied over
            ' its slave counterpart.
            If Data(6) = "0" Then
                For Each Slave In gSlaveDir
                    ' Master directory entries never enter this block. The loop does not stop at
                    ' the first match, so the last matching slave entry decides.
                    If Master.isFile AndAlso (Master.Filename.ToUpper = Slave.Filename.ToUpper And Master.FileSubdir.ToUpper = Slave.FileSubdir.ToUpper) Then
                        'file has same name in subdir
                        'now check if file has same size or same date
                        If bUseCRC Then
                            'use CRC method
                            If Master.FileCRC <> Slave.FileCRC Then
                                'different files
                                If Data(7) = "1" Then
                                    ' DateDiff is positive when the slave's write time is later.
                                    ' For example, master 10:00:00 and slave 10:00:05 give 5, so
                                    ' the copy is skipped.
                                    If DateDiff(DateInterval.Second, Master.FileTimeStamp, Slave.FileTimeStamp) > 0 Then
                                        LogMessage(" • slave file [" & Slave.Filename & "] is newer then master file, skipping...", LogMessageEnum.eNormal, gAutoLog)
                                        fCanBeCopied = False
                                    End If
                                End If
                            Else
                                ' Equal CRCs count as identical content, whatever the timestamps
                                ' say.
                                fCanBeCopied = False
                            End If
                        Else
                            ' Without CRC, any size difference or any inequality of last write
                            ' times counts as a change.
                            If Master.Filesize <> Slave.Filesize Or Master.FileTimeStamp <> Slave.FileTimeStamp Then
                                fCanBeCopied = True
                                If Data(7) = "1" Then
                                    If DateDiff(DateInterval.Second, Master.FileTimeStamp, Slave.FileTimeStamp) > 0 Then
                                        LogMessage(" • slave file [" & Slave.Filename & "] is newer then master file, skipping...", LogMessageEnum.eNormal, gAutoLog)
                                        fCanBeCopied = False
                                    End If
                                End If
                            Else
                                'same files
                                fCanBeCopied = False
                            End If
                        End If
                    End If   'If Master.isFile
                Next   'For Each Slave In gSlaveDir
            End If   'If Data(6) = "0" Then
            'check if directory
            strDirName = ""
            ' For directory entries, fCanBeCopied is replaced by "does not yet exist in the
            ' slave", discarding the comparison result.
            If Not Master.isFile Then
                ' A directory's FileSubdir already includes its own name, so it maps directly to
                ' the target directory.
                If Master.FileSubdir = "." Then
                    strDirName = Data(4)
                Else
                    strDirName = Data(4) & "\" & Master.FileSubdir
                End If
                ' Trims a trailing "\.", so that for example "D:\slave\." becomes "D:\slave".
                If Right(strDirName, 2) = "\." Then strDirName = Left(strDirName, strDirName.Length - 2)
                fCanBeCopied = (Not IO.Directory.Exists(strDirName))
            End If

            If fCanBeCopied Then
                If Master.isFile Then LogMessage(" • copying file [" & Master.FileSource & "] to [" & Data(4) & "\" & Master.FileSubdir & "]...", LogMessageEnum.eNormal, gAutoLog)
                ' strDirName is empty only for files. The file's target directory is created
                ' before copying, and CreateDirectory returns False when it already exists, so
                ' nothing is logged then.
                If strDirName = "" Then
                    'create first
                    If CreateDirectory(Data(4) & "\" & Master.FileSubdir) Then LogMessage(" • created directory [" & Data(4) & "\" & Master.FileSubdir & "]", LogMessageEnum.eNormal, gAutoLog)
                Else
                    If CreateDirectory(strDirName) Then LogMessage(" • created directory [" & strDirName & "]", LogMessageEnum.eNormal, gAutoLog)
                End If
                ' For root files FileSubdir is ".", giving "slave\.\name", which the Windows path
                ' APIs resolve to the slave root.
                If Master.isFile Then DoCopyFile(Master.FileSource, Data(4) & "\" & Master.FileSubdir & "\" & Master.Filename)

            End If

        Next   'Foreach Master in gMasterDir

        ' The include-subdirectories option is passed on as the recursion flag for the directory
        ' listing.
        If Data(8) = "1" Then RemoveDirectory(Data(4), False, CType(Data(2), Boolean))

        LogMessage("-- [" & Data(1) & "] and [" & Data(4) & "] are now synchronized [" & gMasterDir.Count.ToString & " item(s)]", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

Err_:
        ' Reached by any unhandled error, including copy failures rethrown by DoCopyFile. The sync
        ' stops here without the final summary message.
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Sub DoCopyFile(ByVal strSource As String, ByVal strDestination As String)
        Try
            IO.File.Copy(strSource, strDestination, True)
        Catch ex As Exception
            ' The error is logged in both cases. When bContinueOnError is False it is rethrown,
            ' which stops the sync; otherwise the sync moves on.
            If bContinueOnError Then
                LogMessage(">>> WARNING copying file: " & ex.Message, LogMessageEnum.eWarning, True)
            Else
                LogMessage(">>> ERROR copying file: " & ex.Message, LogMessageEnum.eError, True)
                Throw
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the directory was newly created. An existing directory and a failed
    ''' creation both return False, so callers log only real creations.
    ''' </summary>
    Private Function CreateDirectory(ByVal strDir As String) As Boolean
        Try
            If Not IO.Directory.Exists(strDir) Then
                IO.Directory.CreateDirectory(strDir)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lists all directories below the root and tries a non-recursive Directory.Delete on each,
    ''' which succeeds only for empty ones. After each removal it relists from scratch via Continue
    ''' Do, since the list is stale and a parent may now be empty. It stops once a full pass removes
    ''' nothing. The root is never listed, so it is never removed.
    ''' </summary>
    Private Sub RemoveDirectory(ByVal strDirectory As String, ByVal Silent As Boolean, ByVal Subdir As Boolean)
        Dim dirItem As clsFileList

        Do
            gDirlist = New Collection
            CreateTreeListDir(strDirectory, Subdir, gDirlist)
            If gDirlist.Count = 0 Then Exit Do

            For Each dirItem In gDirlist
                If IO.Directory.Exists(dirItem.FileSource) Then
                    Try
                        IO.Directory.Delete(dirItem.FileSource)
                        LogMessage(" • removed directory [" & dirItem.FileSource & "]", LogMessageEnum.eNormal, gAutoLog)
                        Continue Do
                    Catch ex As Exception
                        'ignore errors
                    End Try
                End If
            Next
            Exit Do
        Loop
    End Sub

    'recursieve procedure to make a tree list of the specified directory
    Private Sub CreateTreeList(ByVal strDirectory As String, ByVal IncludeSubdir As Boolean, ByVal IncludeHidden As Boolean, ByRef colResult As Collection)
        On Error GoTo Err_

        ' Errors here set bListError and are logged. ListFiles handles its own errors, and entries
        ' already added remain in colResult.
        Dim dir_info As New IO.DirectoryInfo(strDirectory)
        ListFiles(dir_info, IncludeSubdir, IncludeHidden, colResult)
        Exit Sub
Err_:
        bListError = True
        LogMessage(">>> ERROR in CreateTreeList: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Sub ListFiles(ByVal dir_info As System.IO.DirectoryInfo, ByVal IncludeSubdir As Boolean, ByVal IncludeHidden As Boolean, ByRef colResult As Collection)
        On Error GoTo Err_

        Dim file_info As System.IO.FileInfo
        For Each file_info In dir_info.GetFiles("*")
            ' Hidden files are kept only when IncludeHidden is set; directories are not filtered
            ' by attribute.
            If IncludeHidden Or (Not IncludeHidden And Not (file_info.Attributes And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden) Then
                Dim objFile As New CRC32
                Dim newItem As New clsFileList
                newItem.FileSource = file_info.FullName
                'only when in other location then the source directory, fill the file subdir
                If Not file_info.DirectoryName = gSourceDir Then
                    ' The arithmetic assumes gSourceDir has no trailing separator. With "C:\m" and
                    ' "C:\m\a\b\f.txt": start 4+1=5, length 14-4-5-2=3, giving "a\b".
                    newItem.FileSubdir = file_info.FullName.Substring(gSourceDir.Length + 1, file_info.FullName.Length - gSourceDir.Length - file_info.Name.Length - 2)
                Else
                    newItem.FileSubdir = "."
                End If
                newItem.Filename = file_info.Name
                newItem.Filesize = file_info.Length
                ' Date comparisons during sync use the last write time, not the creation time.
                newItem.FileTimeStamp = file_info.LastWriteTime
                If bUseCRC Then
                    ' Reads the whole file. A failure, such as a file another process holds for
                    ' writing, jumps to Err_ and ends the listing of this directory.
                    newItem.FileCRC = GetFileCrc(objFile, file_info.FullName)
                End If
                newItem.isFile = True
                colResult.Add(newItem)
            End If
        Next file_info
        file_info = Nothing

        'list all subdirectories
        If IncludeSubdir Then
            Dim sub_dir_info As IO.DirectoryInfo
            For Each sub_dir_info In dir_info.GetDirectories()
                If IncludeSubdir Then
                    Dim newItem As New clsFileList
                    newItem.FileSource = sub_dir_info.FullName
                    newItem.Filename = sub_dir_info.Name
                    If Not sub_dir_info.FullName = gSourceDir Then
                        ' Mid is 1-based. With "C:\m" and "C:\m\a\b": start 6, length 8-4-1=3,
                        ' giving "a\b", which includes the directory's own name.
                        newItem.FileSubdir = Mid(sub_dir_info.FullName, gSourceDir.Length + 2, sub_dir_info.FullName.Length - gSourceDir.Length - 1)
                    Else
                        newItem.FileSubdir = "."
                    End If
                    newItem.isFile = False
                    colResult.Add(newItem)
                    ' Depth-first, with each directory added before its contents, so the copy loop
                    ' meets a parent before its children.
                    ListFiles(sub_dir_info, IncludeSubdir, IncludeHidden, colResult)
                End If
            Next sub_dir_info
        End If
        Exit Sub

Err_:
        bListError = True
        ' An error abandons the rest of this directory and its subdirectories; entries added so
        ' far stay in colResult.
        LogMessage(">>> ERROR in ListFiles: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Function GetFileCrc(ByVal objFile As CRC32, ByVal strFile As String) As Integer
        ' FileShare.Read lets other readers share the file but fails if it is already open for
        ' writing elsewhere; exceptions propagate to ListFiles.
        Using fs As New IO.FileStream(strFile, IO.FileMode.Open, _
                                      IO.FileAccess.Read, IO.FileShare.Read, 8192)
            Return objFile.GetCrc32(fs)
        End Using
    End Function

    'recursieve procedure to make a tree list of the specified subdirectories
    Private Sub CreateTreeListDir(ByVal strDirectory As String, ByVal IncludeSubdir As Boolean, ByRef colResult As Collection)
        ' Without its own handler, an invalid path raises the error through RemoveDirectory to
        ' RunSyncDirectories' handler.
        Dim dir_info As New IO.DirectoryInfo(strDirectory)
        ListDirectories(dir_info, IncludeSubdir, colResult)
    End Sub

    Private Sub ListDirectories(ByVal dir_info As System.IO.DirectoryInfo, ByVal IncludeSubdir As Boolean, ByRef colResult As Collection)
        On Error GoTo Err_

        Dim NewItem As New clsFileList
        'list all subdirectories
        If IncludeSubdir Then
            'always true in this module
            Dim sub_dir_info As IO.DirectoryInfo
            ' Collects directories only, parents before children. An unreadable directory is
            ' logged and stops the listing at that level.
            For Each sub_dir_info In dir_info.GetDirectories()
                If IncludeSubdir Then
                    'always true in this module
                    NewItem = New clsFileList
                    NewItem.FileSource = sub_dir_info.FullName
                    NewItem.isFile = False
                    colResult.Add(NewItem)
                    ListDirectories(sub_dir_info, IncludeSubdir, colResult)
                End If
            Next sub_dir_info
        End If
        Exit Sub

Err_:
        LogMessage(">>> ERROR in ListDirectories: " & Err.Description, LogMessageEnum.eError, True)
    End Sub


End Module
