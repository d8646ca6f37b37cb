Imports System.text.RegularExpressions
Imports SBSSHKeyStorage
Imports SBUtils
Imports System.Text

''' <summary>
''' Runs one SFTP job against a server described by the positional string array Data: an upload, a
''' download with optional recursion and cleanup, or a rename. A Retry routine first calls sFTPinit
''' to build a fresh client and reset the shared counters. It then calls a RunsFTP function
''' repeatedly; each call stores the array in Data and runs Connect, until Connect returns True or
''' the attempts run out. Connect configures the client, opens it, branches on gCommandName and
''' disconnects. Downloads go through RetrieveFilelist and GetListing, which fill the shared
''' gFilelist, then through GetFile for each entry. The client, key storage, currentDir and counters
''' are module fields shared with the event handlers, so sFTPinit must run before Connect.
''' </summary>
Module modsFTPcommon

  ''' <summary>
  ''' Positional job settings read by index everywhere. The RunsFTP functions set this just before
  ''' Connect, so Connect, GetListing and GetSubdir all read the array of the current attempt.
  ''' </summary>
  Private Data() As String
  ''' <summary>
  ''' Download candidates as clsFileInfo entries, indexed from 1. RetrieveFilelist replaces this
  ''' collection and GetListing appends to it, including subfolder entries when recursion is on.
  ''' </summary>
  Private gFilelist As Collection = New Collection
  ''' <summary>
  ''' Number of files GetFile finished, used in the final summary. It is reset only in sFTPinit,
  ''' which the Retry routines call once before all attempts, so it keeps counting across retries of
  ''' one job.
  ''' </summary>
  Private lFilecounter As Integer = 0
  ''' <summary>
  ''' Controls the optional log lines in the event handlers; Connect sets it from Data(18).
  ''' </summary>
  Private lVerboseLogging As Boolean
  Private sFTPclient As SBSimpleSftp.TElSimpleSFTPClient
  ''' <summary>
  ''' Remote folder being worked on. Connect, RetrieveFilelist and GetListing overwrite it as they
  ''' move between folders.
  ''' </summary>
  Private currentDir As String
  Private KeyStorage As TElSSHMemoryKeyStorage
  ''' <summary>
  ''' Sum of local file sizes reported by OnFileOperationResult; used for the transfer rate of
  ''' multi-file uploads.
  ''' </summary>
  Private iTotalSize As Integer = 0

  ''' <summary>
  ''' Replaces the client with a new instance, attaches every handler to it and resets the shared
  ''' state. Any exception is only logged, so the fields keep whatever values were set before the
  ''' failing step.
  ''' </summary>
  Friend Sub sFTPinit()

    Try

      ' The library key is registered before the client object is created.
      SBUtils.__Global.SetLicenseKey(SBUtils.__Global.BytesOfString("<SECUREBLACKBOX_LICENSE_KEY>"))

      sFTPclient = New SBSimpleSftp.TElSimpleSFTPClient
      ' Handlers are attached to the new instance only, so each sFTPinit call produces a client
      ' with exactly one set of handlers.
      AddHandler sFTPclient.MessageLoop, AddressOf sFTPclient_MessageLoop
      AddHandler sFTPclient.OnAuthenticationStart, AddressOf sFTPClient_OnAuthenticationStart
      AddHandler sFTPclient.OnAuthenticationAttempt, AddressOf sFTPClient_OnAuthenticationAttempt
      AddHandler sFTPclient.OnAuthenticationFailed, AddressOf sFTPclient_OnAuthenticationFailed
      AddHandler sFTPclient.OnAuthenticationSuccess, AddressOf sFTPclient_OnAuthenticationSuccess
      AddHandler sFTPclient.OnCloseConnection, AddressOf sFTPclient_OnCloseConnection
      AddHandler sFTPclient.OnError, AddressOf sFTPclient_OnError
      AddHandler sFTPclient.OnKeyValidate, AddressOf sFTPclient_OnKeyValidate


      AddHandler sFTPclient.OnBanner, AddressOf sFTPClient_OnBanner
      AddHandler sFTPclient.OnFileOperationResult, AddressOf sFTPClient_OnFileOperationResult

      ' One storage object per client is enough, because Connect clears and refills it on every
      ' attempt.
      KeyStorage = New TElSSHMemoryKeyStorage
      sFTPclient.KeyStorage = KeyStorage


      ' Resetting here means a retry sequence starts with an empty list, a zero file counter and a
      ' zero upload total.
      gFilelist = New Collection
      lFilecounter = 0
      lVerboseLogging = False
      currentDir = ""
      iTotalSize = 0


    Catch ex As Exception
      LogMessage("Error initializing sFTPclient: " & ex.Message, LogMessageEnum.eError, True, False)
    End Try

  End Sub

  ''' <summary>
  ''' Performs the whole job for the current Data. Returns False when Open fails or an exception
  ''' escapes. Otherwise it returns True, including when the upload branch stops early on a missing
  ''' remote folder.
  ''' </summary>
  Friend Function Connect() As Boolean

    Try

      Dim lRemoved As Boolean = False
      Dim lLast As String = ""
      Dim lDone As String = ""

      sFTPclient.UseInternalSocket = True
      sFTPclient.AutoAdjustTransferBlock = True

      sFTPclient.CertAuthMode = SBSSHClient.TSBSSHCertAuthMode.camAuto
      sFTPclient.AutoAdjustCiphers = False
      sFTPclient.ThreadSafe = True
      sFTPclient.TreatZeroSizeAsUndefined = True

      sFTPclient.DownloadBlockSize = 8192
      sFTPclient.UploadBlockSize = 32768

      'now set versions
      If Data(20) <> "" Then
        sFTPclient.Versions = 0
        If DirectCast(Data(20).Substring(0, 1), String) = "1" Then
          sFTPclient.Versions += 8
        End If
        If DirectCast(Data(20).Substring(1, 1), String) = "1" Then
          sFTPclient.Versions += 16
        End If
        If DirectCast(Data(20).Substring(2, 1), String) = "1" Then
          sFTPclient.Versions += 32
        End If
        If DirectCast(Data(20).Substring(3, 1), String) = "1" Then
          sFTPclient.Versions += 64
        End If
      Else
        sFTPclient.Versions = 127
      End If

      ' An open session from an earlier attempt is closed before this attempt opens a new one.
      If (sFTPclient.Active = True) Then
        Disconnect()
      End If


      If Data(18) <> "" Then
        ' Data(18) must be numeric: "1" turns verbose logging on, "0" turns it off, and anything
        ' else throws.
        lVerboseLogging = CBool(CInt(Data(18)))
      End If

      sFTPclient.SoftwareName = gInfo.Company & "_" & gInfo.LicenseHive

      sFTPclient.Username = Data(2)
      sFTPclient.Password = Data(3)

      sFTPclient.Address = Data(1)
      ' An empty Data(24) means the standard SSH port 22; otherwise the value must parse as an
      ' integer.
      If Data(24) = "" Then
        sFTPclient.Port = 22
      Else
        sFTPclient.Port = Integer.Parse(Data(24))
        LogMessage("Setting SSH port to " & Data(24), LogMessageEnum.eNormal, gAutoLog, False)
      End If

      If Data(19) = "ASCII" Then
        sFTPclient.ASCIIMode = True
      End If

      LogMessage("Connecting to " & Data(1) & ":", LogMessageEnum.eNormal, gAutoLog, False)

      ' Speed limits are given in kilobytes: Data(15) = "50" for a download becomes 50 * 1024 =
      ' 51,200. Each command reads its own field.
      Select Case gCommandName.ToUpper

        Case "FTPSDOWNLOAD"
          If Data(15) <> "" Then
            sFTPclient.IncomingSpeedLimit = CInt(Data(15)) * 1024
          End If


        Case "FTPSUPLOAD"
          If Data(11) <> "" Then
            sFTPclient.OutgoingSpeedLimit = CInt(Data(11)) * 1024
          End If

      End Select

      Dim key As SBSSHKeyStorage.TElSSHKey
      '1. Log on and retrieve directory listing
      KeyStorage.Clear()

      key = New SBSSHKeyStorage.TElSSHKey

      Dim bKey As Boolean = False
      ' loading PuTTY-style private key
      If Data(4) = "SSH Key" Then
        If System.IO.File.Exists(Data(5)) Then
          Dim lResult As Integer = key.LoadPrivateKey(
                        Data(5),
                        Data(6))

          If lResult = 0 Then
            ' adding the key to key storage
            KeyStorage.Add(key)
            ' Bit 2 of AuthenticationTypes is set only when a key was actually stored. A missing
            ' file or a nonzero load result leaves it cleared by the step below.
            sFTPclient.AuthenticationTypes = sFTPclient.AuthenticationTypes Or 2
            bKey = True
          Else
            ' an error occured during private key loading
            LogMessage("Error loading private key: " & lResult.ToString, LogMessageEnum.eError, True, False)
          End If
        End If
      End If
      If Not bKey Then
        sFTPclient.AuthenticationTypes = sFTPclient.AuthenticationTypes And Not 2
      End If

      Try
        ' Any Open failure is logged together with the server software name when known, the client
        ' is force-closed, and False is returned so the Retry loop can try again.
        sFTPclient.Open()
      Catch ex As Exception
        If ex.Message.Trim <> "" Then LogMessage("Error connecting: " & ex.Message, LogMessageEnum.eError, True, False)
        If sFTPclient.ServerSoftwareName.Length > 0 Then LogMessage("Error connecting. Server Type: " & sFTPclient.ServerSoftwareName, LogMessageEnum.eError, True, False)
        Try
          ' Errors from the forced close are ignored so the False result still gets back to the
          ' caller.
          sFTPclient.Close(True)
        Catch
        End Try
        Return False
      End Try

      LogMessage("Connected to server: " & sFTPclient.Address, LogMessageEnum.eNormal, gAutoLog, False)
      LogMessage("Logged in", LogMessageEnum.eNormal, gAutoLog, False)
      If sFTPclient.SoftwareName <> "" Then LogMessage("Connected to: " & sFTPclient.ServerSoftwareName, LogMessageEnum.eNormal, gAutoLog, False)

      Select Case gCommandName.ToUpper

        ' The rename branch moves remote path Data(7) to Data(8).
        Case "FTPSSDOWNLOAD"
          LogMessage("Renaming: " & Data(7) & " => " & Data(8), LogMessageEnum.eNormal, gAutoLog, False)
          sFTPclient.RenameFile(Data(7), Data(8))
          LogMessage("Renamed : " & Data(7) & " => " & Data(8), LogMessageEnum.eNormal, gAutoLog, False)

        Case "FTPSDOWNLOAD"

          ' Download fields: Data(7) is the remote root, Data(10) = "Y" turns on recursion,
          ' Data(9) is the local folder, Data(14) keeps the folder structure, Data(12) allows
          ' overwriting, and Data(13) deletes remote files after download.
          currentDir = Data(7)
          RetrieveFilelist(Data(10))

          ' Counting pass only; folder entries are left out of the number that is logged.
          Dim iCounter As Integer = 0
          For Each lFile As clsFileInfo In gFilelist
            If lFile.isDirectory Then Continue For
            iCounter += 1

          Next
          LogMessage(iCounter.ToString & " files in ", LogMessageEnum.eNormal, gAutoLog, False)

          For Each lFile As clsFileInfo In gFilelist

            If Not lFile.isDirectory Then

              GetFile(lFile, Data(9), Data(14), Data(12), Data(13))

              ' gAbort is checked after each file, so an abort takes effect between files, not
              ' during a transfer.
              If gAbort Then
                LogMessage("Download aborted...", LogMessageEnum.eNormal, gAutoLog, False)
                Exit For
              End If

            End If

            'only do first file if a filename is given
            If Data(11) <> "" Then
              If Data(13) = "Y" Then
                If Data(25) <> "Y" AndAlso lFile.Directory <> Data(7) Then
                  sFTPclient.RequestAbsolutePath(".")
                  RemoveDirectory(lFile.Directory)
                End If
              End If
              Exit For
            End If

          Next

          ' Folder cleanup runs only after the full list was processed, with auto-delete on and
          ' Data(25) = "Y".
          If Data(11) = "" Then
            If Data(13) = "Y" Then
              If Data(25) = "Y" Then
                sFTPclient.RequestAbsolutePath(".")
                Dim x As Integer
                Dim lDir As String
                ' Scans the list from the end and removes every folder that can be removed,
                ' repeating while a pass removed anything. Removing a child such as /r/a/b on one
                ' pass can let its parent /r/a succeed on a later pass. The root Data(7) is never
                ' removed.
                Do
                  lRemoved = False
                  For x = gFilelist.Count To 1 Step -1
                    Dim lFile As clsFileInfo = CType(gFilelist(x), clsFileInfo)
                    lDir = lFile.Directory
                    If lFile.isDirectory = True Then
                      ' A folder entry stands for its own path, while a file entry stands for the
                      ' folder that contains it.
                      lDir = lFile.Directory & "/" & lFile.FileName
                    End If
                    ' lLast skips the same folder when it repeats in consecutive entries, and
                    ' lDone records folders already removed.
                    If lDir <> lLast And Not lDone.Contains("|" & lDir & "|") Then
                      If lDir <> Data(7) Then
                        ' RemoveDirectory returns False when the server call throws. Those folders
                        ' are simply tried again on the next pass.
                        If RemoveDirectory(lDir) Then
                          lRemoved = True
                          lDone &= lDir & "|"
                        End If
                      End If
                      lLast = lDir
                    End If
                    ' Pumping messages keeps the UI and gAbort responsive. Exit For ends only the
                    ' current pass; the Do loop still repeats when that pass removed something.
                    Application.DoEvents()
                    If gAbort = True Then
                      LogMessage("Folder removal aborted.", LogMessageEnum.eNormal, gAutoLog, False)
                      Exit For
                    End If
                  Next
                Loop While lRemoved

              End If
            End If
          End If

          If lFilecounter = 1 Then
            LogMessage("Download complete: " & lFilecounter.ToString & " file", LogMessageEnum.eNormal, gAutoLog, False)
          Else
            LogMessage("Download complete: " & lFilecounter.ToString & " files", LogMessageEnum.eNormal, gAutoLog, False)
          End If

        ' Upload fields: Data(7) is the local file, Data(8) is the remote folder, Data(12) = "Y"
        ' overwrites, and Data(14) = "X" switches to multi-file mode with mask Data(15) and the
        ' recursion flag from Data(13).
        Case "FTPSUPLOAD"

          Dim lBackupFile As String = ""
          Dim lBackupTempFile As String = ""
          Dim lUploadTempFile As String = ""
          Dim sTransferSpeed As String = ""
          Dim lUploadTime As Long = 0
          currentDir = Data(8)
          Dim fh As Byte()
          Try
            ' Opening and closing a directory handle serves as the existence check for the remote
            ' folder.
            fh = sFTPclient.OpenDirectory(currentDir)
            sFTPclient.CloseHandle(fh)
          Catch ex As Exception
            ' When the folder is missing outside multi-file mode and Data(9) = "Y", the folder
            ' tree is created. Otherwise, unless Data(14) = "N", the error is logged and Exit
            ' Select leaves the command branch, so Connect disconnects and returns True.
            If Not Data(14) = "X" And Data(9) = "Y" Then
              If Not CreateDirectoryTree(currentDir, Data(2)) Then
                Exit Select
              End If
            ElseIf Not Data(14) = "N" Then
              LogMessage("Error changing directory to " & currentDir, LogMessageEnum.eError, True, False)
              Exit Select
            End If
          End Try

          ' The path is made absolute and a trailing slash is dropped. A root of "/" becomes "",
          ' so joined names come out as "/name".
          currentDir = sFTPclient.RequestAbsolutePath(currentDir)

          If Right(currentDir, 1) = "/" Then
            currentDir = Left(currentDir, currentDir.Length - 1)
          End If

          LogMessage("Changed to directory: " & currentDir, LogMessageEnum.eNormal, gAutoLog, False)


          If (Data(10) <> "") And (Data(21) = "Y") Then
            LogMessage("Creating backup file", LogMessageEnum.eNormal, gAutoLog, False)
          End If

          If Data(23) = "SN" Then
            LogMessage("Creating temporary file", LogMessageEnum.eNormal, gAutoLog, False)
          End If

          ' The final remote name defaults to the remote folder plus the local file name. For
          ' example, folder "/in" and local "C:\out\a.txt" give "/in/a.txt"; with Data(10) =
          ' "b.txt" the alternative target is "/in/b.txt".
          lBackupFile = currentDir & "/" & System.IO.Path.GetFileName(Data(7))
          ' Collapses the doubled slash that joining produces when a name part already starts with
          ' "/".
          lBackupFile = Replace(lBackupFile, "//", "/")
          If Data(10) <> "" Then
            lBackupTempFile = currentDir & "/" & Data(10)
            lBackupTempFile = Replace(lBackupTempFile, "//", "/")
          End If
          ' A fixed temporary name in Data(22) is used unless Data(23) = "SN". That value always
          ' asks for a random 20-letter temporary name instead.
          If (Data(22) <> "") And (Data(23) <> "SN") Then
            lUploadTempFile = currentDir & "/" & Data(22)
            lUploadTempFile = Replace(lUploadTempFile, "//", "/")
          ElseIf Data(23) = "SN" Then
            lUploadTempFile = currentDir & "/" & RandomFilename()
            lUploadTempFile = Replace(lUploadTempFile, "//", "/")
          End If


          Dim sNow As Date = Date.Now
          Dim fi As New System.IO.FileInfo(Data(7))

          If Data(14) <> "X" Then
            ' The size is logged only from 1 KB upward: 1,536 bytes shows "1Kb", and 900 bytes is
            ' not logged.
            If Int(fi.Length / 1024) > 0 Then
              LogMessage("File size: " & Int(fi.Length / 1024).ToString & "Kb", LogMessageEnum.eNormal, gAutoLog, False)
            End If
          End If

          ' Data(12) = "Y" uploads with ftmOverwrite and deletes an existing rename target first.
          ' Any other value uses ftmSkip and renames without deleting. In both cases, when a
          ' temporary name exists the file goes there first and is then renamed to its final name.
          Select Case Data(12)
            Case "Y"
              If Data(14) = "X" Then
                LogMessage("Uploading: " & Data(7) & " to: " & Data(15) & " in directory: " & currentDir, LogMessageEnum.eNormal, gAutoLog, False)
                sFTPclient.UploadFiles(Data(7), Data(15), currentDir, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite, False, SBSftpCommon.TSBSFTPCaseConversion.sccNone, CBool(CInt(Data(13))))
              Else
                If lUploadTempFile <> "" Then
                  LogMessage("Uploading: " & Data(7) & " to: " & lUploadTempFile & " (" & (fi.Length / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
                Else
                  LogMessage("Uploading: " & Data(7) & " to: " & lBackupFile & " (" & (fi.Length / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
                End If
                ' With Data(10) set and Data(21) = "Y" but no temporary name, the file is uploaded
                ' under its local name and then renamed to Data(10). With Data(21) not "Y", it is
                ' uploaded straight to the Data(10) name.
                If Data(10) <> "" Then
                  If Data(21) = "Y" Then
                    If lUploadTempFile <> "" Then
                      sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                      LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      If sFTPclient.FileExists(lBackupTempFile) Then sFTPclient.RemoveFile(lBackupTempFile)
                      sFTPclient.RenameFile(lUploadTempFile, lBackupTempFile)
                    Else
                      sFTPclient.UploadFile(Data(7), lBackupFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                      LogMessage("Renaming: " & lBackupFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      If sFTPclient.FileExists(lBackupTempFile) Then sFTPclient.RemoveFile(lBackupTempFile)
                      sFTPclient.RenameFile(lBackupFile, lBackupTempFile)
                    End If
                  Else
                    If lUploadTempFile <> "" Then
                      sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                      LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      If sFTPclient.FileExists(lBackupTempFile) Then sFTPclient.RemoveFile(lBackupTempFile)
                      sFTPclient.RenameFile(lUploadTempFile, lBackupTempFile)
                    Else
                      sFTPclient.UploadFile(Data(7), lBackupTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                    End If
                  End If
                Else
                  If lUploadTempFile <> "" Then
                    sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                    LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupFile, LogMessageEnum.eNormal, gAutoLog, False)
                    If sFTPclient.FileExists(lBackupFile) Then sFTPclient.RemoveFile(lBackupFile)
                    sFTPclient.RenameFile(lUploadTempFile, lBackupFile)
                  Else
                    sFTPclient.UploadFile(Data(7), lBackupFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmOverwrite)
                  End If
                End If
              End If

            ' Same target selection as the overwrite case, but existing remote files are skipped
            ' and rename targets are not removed in advance.
            Case Else
              If Data(14) = "X" Then
                LogMessage("Uploading: " & Data(7) & " to: " & Data(15) & " in directory: " & currentDir, LogMessageEnum.eNormal, gAutoLog, False)
                sFTPclient.UploadFiles(Data(7), Data(15), currentDir, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip, False, SBSftpCommon.TSBSFTPCaseConversion.sccNone, CBool(CInt(Data(13))))
              Else
                If lUploadTempFile <> "" Then
                  LogMessage("Uploading: " & Data(7) & " to: " & lUploadTempFile & " (" & (fi.Length / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
                Else
                  LogMessage("Uploading: " & Data(7) & " to: " & lBackupFile & " (" & (fi.Length / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
                End If
                If Data(10) <> "" Then
                  If Data(21) = "Y" Then
                    If lUploadTempFile <> "" Then
                      sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                      LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      sFTPclient.RenameFile(lUploadTempFile, lBackupTempFile)
                    Else
                      sFTPclient.UploadFile(Data(7), lBackupFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                      LogMessage("Renaming: " & lBackupFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      sFTPclient.RenameFile(lBackupFile, lBackupTempFile)
                    End If
                  Else
                    If lUploadTempFile <> "" Then
                      sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                      LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupTempFile, LogMessageEnum.eNormal, gAutoLog, False)
                      sFTPclient.RenameFile(lUploadTempFile, lBackupTempFile)
                    Else
                      sFTPclient.UploadFile(Data(7), lBackupTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                    End If
                  End If
                Else
                  If lUploadTempFile <> "" Then
                    sFTPclient.UploadFile(Data(7), lUploadTempFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                    LogMessage("Renaming: " & lUploadTempFile & " to: " & lBackupFile, LogMessageEnum.eNormal, gAutoLog, False)
                    sFTPclient.RenameFile(lUploadTempFile, lBackupFile)
                  Else
                    sFTPclient.UploadFile(Data(7), lBackupFile, SBSftpCommon.TSBSFTPFileTransferMode.ftmSkip)
                  End If
                End If
              End If

          End Select
          ' Elapsed time is counted in whole seconds. For example, 1,048,576 bytes in 4 seconds
          ' gives 262,144 / 1024 = 256, shown as "256Kb/sec". Under one second, or a rate that
          ' rounds down to 0, no rate is shown.
          lUploadTime = DateDiff(DateInterval.Second, sNow, Date.Now)
          sTransferSpeed = ""
          If lUploadTime > 0 Then
            If Data(14) = "X" Then
              sTransferSpeed = Int((iTotalSize / lUploadTime) / 1024).ToString
            Else
              sTransferSpeed = Int((fi.Length / lUploadTime) / 1024).ToString
            End If
            If sTransferSpeed = "0" Then
              sTransferSpeed = ""
            Else
              sTransferSpeed &= "Kb/sec"
            End If
          Else
            sTransferSpeed = ""
          End If

          If sTransferSpeed <> "" Then sTransferSpeed = "; transfer rate: " & sTransferSpeed

          ' Multi-file mode reports the iTotalSize collected by OnFileOperationResult, since the
          ' single FileInfo does not describe the transferred set.
          If Data(14) = "X" Then
            LogMessage("Upload complete: " & Data(7) & " to: " & Data(15) & "; " & (iTotalSize / 1024).ToString & "Kb" & sTransferSpeed, LogMessageEnum.eNormal, gAutoLog, False)
          ElseIf Data(10) <> "" Then
            LogMessage("Upload complete: " & lBackupTempFile & " (" & sTransferSpeed, LogMessageEnum.eNormal, gAutoLog, False)
          Else
            LogMessage("Upload complete: " & lBackupFile & " (" & sTransferSpeed, LogMessageEnum.eNormal, gAutoLog, False)
          End If
      End Select

      ' Reached only on the normal path. After an exception, the client may stay open until the
      ' next Connect closes it through Disconnect.
      Disconnect()


    Catch ex As Exception
      If ex.Message.Trim <> "" Then LogMessage("Error running SFTP " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try

    Return True

  End Function

  ''' <summary>
  ''' Builds a 20-character name from a pool of 28 characters: 11 consonants, the same 11
  ''' upper-cased, and 6 vowels, so "B" appears twice. Next(1, 29) returns 1 to 28, and subtracting
  ''' 1 gives a valid index from 0 to 27.
  ''' </summary>
  Private Function RandomFilename() As String

    Try

      Dim sTemp As String = ""
      Dim sRandomChars As String = "Bcdfghjklmn"
      Dim sChars As String = "Aeiouy"
      Dim sRC As String = ""
      Dim iLen As Integer = 0
      sRC &= sRandomChars
      sRC = sRC & sRandomChars.ToUpper
      sRC &= sChars
      Dim oRandom As New Random
      For iLen = 1 To 20
        sTemp &= sRC.Substring(oRandom.Next(1, sRC.Length + 1) - 1, 1)
      Next

      Return sTemp

    Catch ex As Exception
      LogMessage("Error returning autogenerated filename: " & ex.Message, LogMessageEnum.eError, True, False)
      Return ""
    End Try

  End Function

  ''' <summary>
  ''' Data(17) is the retry count: "2" allows attempts x = 1, 2 and 3, and stops at the first
  ''' success. A value below 1 makes exactly one attempt. Each retry clears gError before it runs. A
  ''' non-numeric count throws before any attempt and is only logged.
  ''' </summary>
  Friend Sub RetrySFTPupload(Data As String(), DataOrg As String())
    Try
      LogMessage("Retrying connection to " & Data(1) & " for SFTP upload", LogMessageEnum.eNormal, gAutoLog, False)
      sFTPinit()
      Dim x As Integer = 0
      If CInt(Data(17)) < 1 Then
        RunsFTPupload(Data, DataOrg)
        Exit Sub
      End If
      For x = 1 To CInt(Data(17)) + 1
        If x > 1 Then
          LogMessage("SFTP upload retry " & ((x - 1).ToString) & " of " & Data(17), LogMessageEnum.eNormal, gAutoLog, False)
          gError = False
        End If
        If RunsFTPupload(Data, DataOrg) Then
          Exit For
        End If
      Next
    Catch ex As Exception
      LogMessage("Error on retry SFTP upload " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
    End Try
  End Sub

  ''' <summary>
  ''' Same retry pattern as the upload routine. The work actually done is chosen inside Connect by
  ''' gCommandName, not by which Retry routine was called.
  ''' </summary>
  Friend Sub RetrySFTPrename(Data As String(), DataOrg As String())
    Try
      LogMessage("Retrying connection to " & Data(1) & " for SFTP rename", LogMessageEnum.eNormal, gAutoLog, False)
      sFTPinit()
      Dim x As Integer = 0
      If CInt(Data(17)) < 1 Then
        RunsFTPrename(Data, DataOrg)
        Exit Sub
      End If
      For x = 1 To CInt(Data(17)) + 1
        If x > 1 Then
          LogMessage("SFTP rename retry " & ((x - 1).ToString) & " of " & Data(17), LogMessageEnum.eNormal, gAutoLog, False)
          gError = False
        End If
        If RunsFTPrename(Data, DataOrg) Then
          Exit For
        End If
      Next
    Catch ex As Exception
      LogMessage("Error on retry SFTP rename " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
    End Try
  End Sub

  Private Function RunsFTPrename(Data As String(), orgData As String()) As Boolean

    Try
      ' Publishes the array to the module field so Connect and the listing helpers read this
      ' attempt's settings.
      modsFTPcommon.Data = Data
      Return Connect()
    Catch ex As Exception
      LogMessage("Error on SFtp rename" & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try


  End Function

  Private Function RunsFTPupload(Data As String(), orgData As String()) As Boolean

    Try
      ' Same hand-off as the rename runner: stores the array, then returns Connect's result.
      modsFTPcommon.Data = Data
      Return Connect()
    Catch ex As Exception
      LogMessage("Error on SFtp upload" & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try

  End Function

  Friend Sub RetrySFTPdownload(Data As String(), DataOrg As String())
    Try
      LogMessage("Retrying connection to " & Data(1) & " for SFTP download", LogMessageEnum.eNormal, gAutoLog, False)
      ' sFTPinit runs once before the attempt loop, so all retries share one client and one file
      ' counter.
      sFTPinit()
      Dim x As Integer = 0
      If CInt(Data(17)) < 1 Then
        RunsFTPdownload(Data, DataOrg)
        Exit Sub
      End If
      For x = 1 To CInt(Data(17)) + 1
        If x > 1 Then
          LogMessage("SFTP download retry " & ((x - 1).ToString) & " of " & Data(17), LogMessageEnum.eNormal, gAutoLog, False)
          gError = False
        End If
        If RunsFTPdownload(Data, DataOrg) Then
          Exit For
        End If
      Next

    Catch ex As Exception
      LogMessage("Error on retry SFTP download " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
    End Try

  End Sub

  Private Function RunsFTPdownload(Data As String(), orgData As String()) As Boolean

    Try
      ' Same hand-off: stores the array, then returns Connect's result.
      modsFTPcommon.Data = Data
      Return Connect()
    Catch ex As Exception
      LogMessage("Error on SFTP download" & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try

  End Function

  Private Sub Disconnect()

    Try
      LogMessage("Disconnecting from host", LogMessageEnum.eNormal, gAutoLog, False)
      ' Does nothing when the client is not active. Errors from the forced close are ignored.
      If (sFTPclient.Active) Then
        sFTPclient.Close(True)
      End If
    Catch
    End Try

  End Sub

  ' ------------------------------------------------------------------------------------------
  ' Function to create the remote directory tree
  ' ------------------------------------------------------------------------------------------
  Private Function CreateDirectoryTree(strDirectory As String, strUsername As String) As Boolean
    Try
      ' The starting folder is remembered and reopened at the end. If that final open fails, the
      ' function returns False.
      Dim strRoot As String = sFTPclient.RequestAbsolutePath(".")

      Dim fh As Byte()
      Dim strCurrentDirectory As String = ""

      ' Backslashes become slashes and empty segments are skipped, so "/in\sub" is checked as "in"
      ' and then "in/sub". Each level is created when opening it fails.
      strDirectory = strDirectory.Replace("\", "/")

      Dim arrFolders As String() = strDirectory.Split("/"c)
      Dim x As Integer
      For x = 0 To arrFolders.Length - 1

        If arrFolders(x) <> "" Then

          strCurrentDirectory += arrFolders(x)

          Try
            fh = sFTPclient.OpenDirectory(strCurrentDirectory)
            sFTPclient.CloseHandle(fh)
          Catch ex As Exception
            ' An open failure while the client is inactive is passed over without creating
            ' anything.
            If sFTPclient.Active Then
              Try
                sFTPclient.MakeDirectory(strCurrentDirectory, Nothing)
                LogMessage("Created directory: " & strCurrentDirectory, LogMessageEnum.eNormal, gAutoLog, False)
                fh = sFTPclient.OpenDirectory(strCurrentDirectory)
                sFTPclient.CloseHandle(fh)
              Catch ex2 As Exception
                ' A failed MakeDirectory stops the walk and returns False, which makes the upload
                ' branch give up.
                LogMessage("Error creating directory: " & strCurrentDirectory & ": " & ex2.Message, LogMessageEnum.eNormal, gAutoLog, False)
                Return False
              End Try
            End If
          End Try

          strCurrentDirectory &= "/"
        End If

      Next

      fh = sFTPclient.OpenDirectory(strRoot)
      sFTPclient.CloseHandle(fh)
    Catch ex As Exception
      LogMessage("Error creating directory tree: " & ex.Message, LogMessageEnum.eNormal, gAutoLog, False)
      Return False
    End Try

    Return True

  End Function

  ''' <summary>
  ''' Downloads one entry to the local folder, optionally under its remote subfolder. Errors are
  ''' only logged, and a failed file is not counted.
  ''' </summary>
  Private Sub GetFile(lFile As clsFileInfo, LocalDir As String, KeepDir As String, Overwrite As String, AutoDelete As String)

    Try
      Dim sPathname As String = ""
      Dim sLocalPath As String = ""
      Dim sFiletime As String
      Dim lCurLocalSize As Long

      Dim sLdir As String = LocalDir
      sFiletime = ""
      sPathname = (lFile.Directory & "/" & lFile.FileName).Replace("\", "/")


      If KeepDir = "Y" Then
        ' Keeps the structure relative to the remote root. For example, local "C:/dl" with
        ' subfolder "a/b" gives "C:/dl/a/b", and the file lands at "C:/dl/a/b/name".
        LocalDir = Replace(sLdir & "/" & GetSubdir(lFile.Directory), "//", "/")
      End If

      If Right(LocalDir, 1) = "/" Then
        LocalDir = Left(LocalDir, LocalDir.Length - 1)
      End If

      sLocalPath = LocalDir & "/" & lFile.FileName

      If System.IO.File.Exists(sLocalPath) Then
        Dim fi As New System.IO.FileInfo(sLocalPath)
        lCurLocalSize = fi.Length
      Else
        lCurLocalSize = 0
        ' The local folder is created only when the file itself is absent, because an existing
        ' file implies an existing folder.
        If (System.IO.Directory.Exists(LocalDir) = False) Then
          System.IO.Directory.CreateDirectory(LocalDir)
          LogMessage("Created directory: " & LocalDir, LogMessageEnum.eNormal, gAutoLog, False)
        End If
      End If


      ' "Y" deletes an existing local copy before downloading; any other value skips files that
      ' already exist.
      If Overwrite = "Y" Then
        If System.IO.File.Exists(sLocalPath) Then
          System.IO.File.Delete(sLocalPath)
        End If
      Else
        If System.IO.File.Exists(sLocalPath) = True Then
          LogMessage("File exists, skipped: " & sPathname, LogMessageEnum.eNormal, gAutoLog, False)
          Exit Sub
        End If
      End If

      If lFile.isLink Then
        LogMessage("Downloading link: " & sPathname & " to: " & sLocalPath & " (" & (lFile.FileSize / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
      Else
        LogMessage("Downloading: " & sPathname & " to: " & sLocalPath & " (" & (lFile.FileSize / 1024).ToString & "Kb)", LogMessageEnum.eNormal, gAutoLog, False)
      End If

      Dim sNow As Date = Date.Now
      sFTPclient.DownloadFile(sPathname, sLocalPath)
      Dim sLater As Date = Date.Now
      ' The rate works as in upload: 2,097,152 bytes in 2 seconds gives "1024Kb/sec". Below one
      ' second no rate is logged.
      Dim lDlTime As Long = DateDiff(DateInterval.Second, sNow, sLater)
      If lDlTime > 0 Then
        sFiletime = Int(lFile.FileSize / lDlTime / 1024).ToString()
      Else
        sFiletime = ""
      End If

      If sFiletime <> "X" And sFiletime <> "" Then
        sFiletime &= "Kb/sec"
      End If

      lFilecounter += 1
      If sFiletime <> "" Then
        sFiletime = " (" & sFiletime & ")"
      End If
      LogMessage("Download complete" & sFiletime, LogMessageEnum.eNormal, gAutoLog, False)

      ' The remote file is removed only after DownloadFile returned without an exception.
      If AutoDelete = "Y" Then
        sFTPclient.RemoveFile(sPathname)
        LogMessage("Removed remote file: " & sPathname, LogMessageEnum.eNormal, gAutoLog, False)
      End If
    Catch ex As Exception
      LogMessage("Error getting file: " & ex.Message, LogMessageEnum.eError, True, False)
    End Try

  End Sub

  ''' <summary>
  ''' Reports success as True and any server error as False; the folder-cleanup loop in Connect
  ''' depends on this.
  ''' </summary>
  Private Function RemoveDirectory(strDirectory As String) As Boolean

    Try
      sFTPclient.RemoveDirectory(strDirectory)
      LogMessage("Removed remote folder: " & strDirectory, LogMessageEnum.eNormal, gAutoLog, False)
      Return True
    Catch
      Return False
    End Try

  End Function

  ' -----------------------------------------------------------------------------------
  ' Returns subdir suffix of path
  ' or blank if same directory
  ' -----------------------------------------------------------------------------------
  Private Function GetSubdir(strDir As String) As String

    Dim strRoot As String

    Try

      ' A trailing separator is stripped from the folder, and a lone separator becomes "".
      If Right(strDir, 1) = "/" _
      Or Right(strDir, 1) = "\" Then
        If strDir.Length > 1 Then
          strDir = Left(strDir, strDir.Length - 1)
        Else
          strDir = ""
        End If
      End If

      ' The root is resolved by the server from Data(7), so it matches the absolute paths stored
      ' in clsFileInfo.Directory.
      strRoot = sFTPclient.RequestAbsolutePath(Data(7))

      If Right(strRoot, 1) = "/" _
      Or Right(strRoot, 1) = "\" Then
        If strRoot.Length > 1 Then
          strRoot = Left(strRoot, strRoot.Length - 1)
        Else
          strRoot = "/"
        End If
      End If

      ' With root "/", folder "/a/b" gives Right of length 4 - 1 = 3, which is "a/b".
      If strRoot = "/" Then
        If strDir = "" Then
          GetSubdir = ""
        Else
          GetSubdir = Right(strDir, strDir.Length - strRoot.Length)
        End If
      Else
        If strDir <> "" Then
          If strDir <> strRoot Then
            ' With root "/home/u/in" (10 characters), folder "/home/u/in/a/b" (14 characters)
            ' gives Right of length 14 - 10 - 1 = 3, which is "a/b".
            GetSubdir = Right(strDir, strDir.Length - strRoot.Length - 1)
          Else
            GetSubdir = ""
          End If
        Else
          GetSubdir = ""
          Exit Function
        End If
      End If

    Catch ex As Exception
      LogMessage("Error getting subdirectory of path: " & ex.Message, LogMessageEnum.eError, True, False)
      GetSubdir = ""
    End Try

  End Function

  ''' <summary>
  ''' Lists the root. With Subdir = "Y", it then keeps scanning the collection for unvisited folders
  ''' and lists each one, until a full pass finds none.
  ''' </summary>
  Private Function RetrieveFilelist(Subdir As String) As Boolean

    Try

      LogMessage("Retrieving file list", LogMessageEnum.eNormal, gAutoLog, False)

      gFilelist = New Collection
      If GetListing(currentDir) = False Then
        Return False
      Else
        If Subdir = "Y" Then
          If gFilelist.Count > 0 Then
            Dim lFolderFound As Boolean = True
            Do While lFolderFound

              lFolderFound = False
              ' The For bound is evaluated once, so entries GetListing appends during a pass are
              ' visited on the next Do pass.
              For intFolder As Integer = 1 To gFilelist.Count
                ' isFolderLink doubles as the visited flag. Symlinked folders arrive already
                ' flagged, so they are never descended into.
                If gFilelist(intFolder).isDirectory And Not gFilelist(intFolder).isFolderLink Then
                  gFilelist(intFolder).isFolderLink = True
                  lFolderFound = True
                  currentDir = sFTPclient.RequestAbsolutePath(gFilelist(intFolder).Directory & "/" & gFilelist(intFolder).FileName)
                  If GetListing(currentDir) = False Then
                    Return False
                  End If
                End If
              Next
            Loop
          End If
        End If
      End If
      Return True

    Catch ex As Exception
      LogMessage("Error obtaining file list: " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Appends one folder's entries to gFilelist without clearing it, and returns False when the
  ''' client is inactive or listing fails.
  ''' </summary>
  Private Function GetListing(strDir As String) As Boolean
    Dim i As Integer

    currentDir = Data(7)

    If sFTPclient.Active = False Then
      Return False
    End If

    'if run for a specific directory in the retrieve file list loop, request it.
    Try
      ' If the server cannot resolve the path, the given string is used as it is.
      currentDir = sFTPclient.RequestAbsolutePath(strDir)
    Catch ex As Exception
      currentDir = strDir
    End Try


    Try

      Dim l_FileList As New ArrayList
      sFTPclient.ListDirectory(currentDir, l_FileList)

      Dim listItem1 As clsFileInfo

      Dim cdi As New FileInfoComparer()
      ' Sorted with FileInfoComparer before entries are built, so entries are appended in the
      ' comparer's order.
      l_FileList.Sort(cdi)

      For i = 0 To l_FileList.Count - 1

        Dim sfi As New SBSftpCommon.TElSftpFileInfo
        l_FileList(i).GetItem(sfi)

        If sfi.Name <> "." And sfi.Name <> ".." Then

          listItem1 = New clsFileInfo
          listItem1.FileName = sfi.Name

          listItem1.FileSize = sfi.Attributes.Size
          listItem1.Timestamp = sfi.Attributes.MTime

          listItem1.isDirectory = sfi.Attributes.Directory
          ' A symlink sets isFolderLink when it points at a folder and isLink otherwise.
          If sfi.Attributes.FileType = SBSftpCommon.TSBSftpFileType.ftSymblink Then
            If listItem1.isDirectory Then
              listItem1.isFolderLink = True
            Else
              listItem1.isLink = True
            End If
          End If

          listItem1.Directory = currentDir

          'add if not excluded from list
          If (listItem1.isDirectory = True) Or (listItem1.isDirectory = False And System.Text.RegularExpressions.Regex.IsMatch(listItem1.FileName, Data(8)) = True) Then
            gFilelist.Add(listItem1, Nothing, Nothing, Nothing)
          End If

        End If

      Next

    Catch ex As Exception
      If ex.Message.Trim <> "" Then LogMessage("Error getting filelist: " & ex.Message, LogMessageEnum.eError, True, False)
      Return False
    End Try

    Return True

  End Function

  ' ------------------------------------------------------------------------------------------
  ' SBSftp event handlers
  ' ------------------------------------------------------------------------------------------
  Private Function sFTPclient_MessageLoop() As Boolean
    ' Pumps Windows messages on each library callback, so the UI keeps responding during blocking
    ' calls.
    System.Windows.Forms.Application.DoEvents()
    Return True
  End Function

  Private Sub sFTPclient_OnAuthenticationFailed(Sender As Object, AuthenticationType As Integer)

    ' Logs the numeric authentication type that failed.
    LogMessage("Error authenticating " & AuthenticationType.ToString & ". Check username & password.", LogMessageEnum.eError, True, False)

  End Sub

  Private Sub sFTPclient_OnAuthenticationSuccess(Sender As Object)
    If lVerboseLogging Then LogMessage("Successful authentication ", LogMessageEnum.eNormal, gAutoLog, False)
  End Sub

  Private Sub sFTPclient_OnCloseConnection(Sender As Object)
    If lVerboseLogging Then
      LogMessage("Connection closed.", LogMessageEnum.eNormal, gAutoLog, False)
      ' The server's close reason is logged only when verbose logging is on and a reason was sent.
      If sFTPclient.ServerCloseReason <> "" Then
        LogMessage("Close connection reason: " & sFTPclient.ServerCloseReason, LogMessageEnum.eWarning, gAutoLog, False)
      End If
    End If
  End Sub

  Private Sub sFTPclient_OnError(Sender As Object, ErrorCode As Integer)

    LogMessage("Error: " & ErrorCode.ToString, LogMessageEnum.eError, True, False)

  End Sub

  Private Sub sFTPclient_OnKeyValidate(Sender As Object, ServerKey As SBSSHKeyStorage.TElSSHKey, ByRef Validate As Boolean)

    If lVerboseLogging Then
      LogMessage("Server key: ", LogMessageEnum.eNormal, gAutoLog, False)
    End If
    ' Validate is set to True on every call; no key comparison is made here.
    Validate = True

  End Sub

  Private Sub sFTPClient_OnBanner(Sender As Object, Text() As Byte, Language() As Byte)
    ' The banner is logged as dash-separated hex bytes; for example, bytes 72 and 105 print as
    ' "48-69".
    If lVerboseLogging Then LogMessage("Banner: " & System.BitConverter.ToString(Text), LogMessageEnum.eNormal, gAutoLog, False)
  End Sub

  Private Sub sFTPClient_OnFileOperationResult(Sender As Object, RemotePath As String, LocalPath As String, ErrorCode As Integer, Comment As String, ByRef Cancel As Boolean)

    Dim sMsg As String = ""

    ' A result whose local path exists adds that file's size to iTotalSize. CInt throws once the
    ' running total exceeds the Integer range.
    If System.IO.File.Exists(LocalPath) Then
      Dim fi As New System.IO.FileInfo(LocalPath)
      iTotalSize = CInt(iTotalSize + fi.Length)
      sMsg = "[Uploaded " & LocalPath & ": " & (fi.Length / 1024).ToString & "Kb]"
      If RemotePath <> "" Then sMsg &= "Remote file: " & RemotePath
      If Comment <> "" Then sMsg = sMsg & "; result: " & Comment
    Else
      If LocalPath <> "" Then sMsg &= "Local file: " & LocalPath
      If RemotePath <> "" Then sMsg &= "; Remote file: " & RemotePath
      If Comment <> "" Then
        sMsg &= "; result: " & Comment
      End If
    End If

    ' The message is built every time but logged only in verbose mode.
    If lVerboseLogging Then
      If sMsg <> "" Then
        LogMessage("File operation: " & sMsg, LogMessageEnum.eNormal, gAutoLog, False)
      End If
    End If

  End Sub

    Private Sub sFTPClient_OnAuthenticationStart(Sender As Object, SupportedAuths As Integer)

        Dim sAuths As String

        If lVerboseLogging = False Then Exit Sub

        sAuths = "Supported Auths:"
        ' Bits 1, 2, 4, 8 and 16 map to the names below; for example, SupportedAuths = 10 logs
        ' "Supported Auths: password public-key".
        If (SupportedAuths And 1) <> 0 Then
            sAuths &= " none"
        End If
        If (SupportedAuths And 2) <> 0 Then
            sAuths &= " password"
        End If
        If (SupportedAuths And 4) <> 0 Then
            sAuths &= " challenge"
        End If
        If (SupportedAuths And 8) <> 0 Then
            sAuths &= " public-key"
        End If
        If (SupportedAuths And 16) <> 0 Then
            sAuths &= " keyboard-interactive"
        End If
        If Right(sAuths, 2) = " ," Then
            sAuths = Left(sAuths, sAuths.Length - 2)
        End If
        LogMessage(sAuths, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub

    Private Sub sFTPClient_OnAuthenticationAttempt(Sender As Object, AuthType As Integer, AuthParam As Object)

        Dim sAuths As String

        If lVerboseLogging = False Then Exit Sub

        ' Uses the same bit-to-name mapping as the start handler, applied to the type of the
        ' current attempt.
        sAuths = "Auth attempt type:"
        ' Determine the type of authentication performed
        If (AuthType And 1) <> 0 Then
            ' case of no-authentication
            sAuths &= " none"
        End If
        If (AuthType And 2) <> 0 Then
            ' case of password protected authentication
            sAuths &= " password"
        End If
        If (AuthType And 4) <> 0 Then
            ' case of challenge-response authentication
            sAuths = sAuths & " challenge"
        End If
        If (AuthType And 8) <> 0 Then
            ' case of public key authentication
            sAuths = sAuths & " public-key"
        End If
        If (AuthType And 16) <> 0 Then
            sAuths &= " keyboard-interactive"
        End If
        If Right(sAuths, 2) = " ," Then
            sAuths = Left(sAuths, sAuths.Length - 2)
        End If
        LogMessage(sAuths, LogMessageEnum.eNormal, gAutoLog, False)

    End Sub

End Module
