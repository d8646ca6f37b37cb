' Keeps rotating and protected backups of the program's configuration files, and lists them.
' AutoBackup copies the per-daemon ini files and the shared ini from the Config folder under the
' startup directory. They go into a numbered generation folder ("01", "02", ...) or a protected
' "#NN" folder, together with a Description.txt holding a description and a timestamp. Before an
' unprotected backup, older generations shift up by one, and DecryptFile decrypts any moved file
' that isEncrypted reports as encrypted. ListBackupFiles reads those Description.txt files back to
' build a tab-separated listing of one folder kind. EncryptFile is the inverse of DecryptFile and
' uses the same GetMachineID key.
Imports System.IO
Imports System.ServiceProcess
Imports System.Text
Imports System.Data.Odbc
Imports Oracle.DataAccess.Client

Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection

Partial Module modMain

#Region "Housekeeping"

    ''' <summary>
    ''' Returns True once Description.txt is written. Any exception is logged and returns False, and
    ''' so does finding all fifty protected slots taken. iGenerations sets how many numbered folders
    ''' exist, and bProtect chooses between the rotating generations and a new protected folder.
    ''' </summary>
    Friend Function AutoBackup(ByVal strBackupdir As String, ByVal iGenerations As Integer, ByVal bProtect As Boolean, Optional ByVal strDescription As String = "") As Boolean
        Const M_PROC As String = "AutoBackup"
        Try

            Dim objProductInfo As New ProductInfo
            objProductInfo.StartupDir = System.Windows.Forms.Application.StartupPath

            Dim strSourceDir As String
            Dim strDestinationDir As String
            Dim intDirectory As Integer
            Dim intGeneration As Integer
            Dim intKeep As Integer
            Dim streamWriter As System.IO.StreamWriter

            strSourceDir = ""
            strDestinationDir = ""

            ' make sure there is no backslash at the end
            If Right(strBackupdir, 1) = "\" Then
                strBackupdir = Left(strBackupdir, Len(strBackupdir) - 1)
            End If

            ' Creates the root, including missing parents, so the generation folders below can be
            ' created inside it.
            If Directory.Exists(strBackupdir) = False Then
                Directory.CreateDirectory(strBackupdir)
            End If

            ' create the generation directories
            For intDirectory = 1 To iGenerations
                ' Folder names have two digits for 1 to 9 and plain numbers from 10 on, so
                ' generation 3 is "03" and generation 12 is "12"; the rollover below builds its
                ' names the same way.
                If intDirectory < 10 Then
                    strSourceDir = "0" & intDirectory.ToString
                Else
                    strSourceDir = intDirectory.ToString
                End If

                If Not Directory.Exists(strBackupdir & "\" & strSourceDir) Then
                    Directory.CreateDirectory(strBackupdir & "\" & strSourceDir)
                End If
            Next

            ' move every generation one step up
            For intGeneration = iGenerations - 1 To 1 Step -1
                ' only for an unprotected backup: a protected one goes to its own "#NN" and leaves the generations as they are
                If bProtect Then Exit For

                ' Working from iGenerations-1 down to 1 frees each destination before it is
                ' refilled. With 3 generations, 02 moves into 03 first, deleting what 03 held, and
                ' then 01 moves into 02.
                If intGeneration < 10 Then
                    strSourceDir = "0" & intGeneration.ToString
                Else
                    strSourceDir = intGeneration.ToString
                End If

                If (intGeneration + 1) < 10 Then
                    strDestinationDir = "0" & (intGeneration + 1).ToString
                Else
                    strDestinationDir = (intGeneration + 1).ToString
                End If

                ' A generation is moved only when its first daemon file exists; a folder without
                ' ConfigIni1.ini keeps what it holds, and the folder above it is left untouched.
                If File.Exists(strBackupdir & "\" & strSourceDir & "\" & objProductInfo.ConfigIni & "1.ini") Then

                    For intConfig As Integer = 1 To objProductInfo.NumDaemons

                        ' The destination file is deleted first because File.Move fails when the
                        ' target exists. This runs for every daemon number, even when the source
                        ' lacks that file, so a stale file in the destination is dropped.
                        If File.Exists(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini") Then
                            File.Delete(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini")
                        End If

                        If File.Exists(strBackupdir & "\" & strSourceDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini") Then
                            File.Move(strBackupdir & "\" & strSourceDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini", strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini")

                            ' Moved files end up decrypted in their new generation; DecryptFile
                            ' checks isEncrypted again itself.
                            If isEncrypted(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini") Then
                                DecryptFile(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini")
                            End If
                        End If

                    Next intConfig

                    If File.Exists(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.SharedIni) Then
                        File.Delete(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.SharedIni)
                    End If

                    If File.Exists(strBackupdir & "\" & strSourceDir & "\" & objProductInfo.SharedIni) Then
                        File.Move(strBackupdir & "\" & strSourceDir & "\" & objProductInfo.SharedIni, strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.SharedIni)

                        If isEncrypted(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.SharedIni) Then
                            DecryptFile(strBackupdir & "\" & strDestinationDir & "\" & objProductInfo.SharedIni)
                        End If
                    End If

                    ' Description.txt moves along with its generation, so the listing shows the
                    ' text and time that belong to those files.
                    If File.Exists(strBackupdir & "\" & strDestinationDir & "\Description.txt") Then
                        File.Delete(strBackupdir & "\" & strDestinationDir & "\Description.txt")
                    End If

                    If File.Exists(strBackupdir & "\" & strSourceDir & "\Description.txt") Then
                        File.Move(strBackupdir & "\" & strSourceDir & "\Description.txt", strBackupdir & "\" & strDestinationDir & "\Description.txt")
                    End If

                End If

            Next intGeneration

            ' A protected backup takes the lowest free slot from #01 to #50. With #01 and #02
            ' present, the loop settles on #03; if #01 through #50 all exist, the function returns
            ' False without copying anything.
            If bProtect = True Then
                intKeep = 1
KeepLoop:
                If intKeep < 10 Then
                    strSourceDir = "#0" & intKeep.ToString
                Else
                    strSourceDir = "#" & intKeep.ToString
                End If

                If Directory.Exists(strBackupdir & "\" & strSourceDir) Then
                    intKeep = intKeep + 1
                    If intKeep > 50 Then
                        Return False
                    End If
                    GoTo KeepLoop
                Else
                    Directory.CreateDirectory(strBackupdir & "\" & strSourceDir)
                End If
            Else
                ' An unprotected backup writes the current files into folder "01", which the
                ' rollover above has just emptied.
                strSourceDir = "01"
            End If

            ' copy the configuration files into the backup
            For intConfig As Integer = 1 To objProductInfo.NumDaemons

                ' Daemon files are numbered 1 to NumDaemons, and a missing one is skipped.
                ' File.Copy is called without overwrite, so a file of the same name already in the
                ' target folder raises an exception, which the Catch turns into False.
                If File.Exists(objProductInfo.StartupDir & "\Config\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini") Then
                    File.Copy(objProductInfo.StartupDir & "\Config\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini", strBackupdir & "\" & strSourceDir & "\" & objProductInfo.ConfigIni & intConfig.ToString & ".ini")
                End If

            Next intConfig

            If File.Exists(objProductInfo.StartupDir & "\Config\" & objProductInfo.SharedIni) Then
                ' FileCopy overwrites an existing target, unlike the File.Copy calls above.
                Call FileCopy(objProductInfo.StartupDir & "\Config\" & objProductInfo.SharedIni, strBackupdir & "\" & strSourceDir & "\" & objProductInfo.SharedIni)
            End If

            ' write description
            streamWriter = New System.IO.StreamWriter(strBackupdir & "\" & strSourceDir & "\Description.txt", False, System.Text.Encoding.Default)
            ' Line one holds the caller's description (empty by default) and line two the current
            ' local time; ListBackupFiles reads them back in that order. The False passed to the
            ' constructor above replaces any older Description.txt.
            streamWriter.WriteLine(strDescription)
            streamWriter.WriteLine(Now.ToString)
            streamWriter.Close()
            streamWriter = Nothing
            Return True

        Catch ex As Exception
            ' The log text is the procedure name joined directly to the exception message, with no
            ' separator.
            LogMessage(M_PROC & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DecryptFile(): decrypt a files contents
    ''' </summary>
    ''' <param name="strFilename">file to decrypt</param>
    Private Sub DecryptFile(ByVal strFilename As String)
        Const M_PROC As String = "DecryptFile"
        Try

            ' The whole file is read into memory and then rewritten in place with the decrypted
            ' text, both in the system default encoding. Errors are logged and not rethrown, so
            ' AutoBackup carries on after a failed decryption.
            If isEncrypted(strFilename) Then
                Dim sr As StreamReader
                Dim sw As StreamWriter
                Dim strText As String

                strText = ""
                sr = New StreamReader(strFilename, System.Text.Encoding.Default)
                strText = sr.ReadToEnd
                sr.Close()
                sr = Nothing

                sw = New StreamWriter(strFilename, False, System.Text.Encoding.Default)
                sw.Write(DecryptString128Bit(strText, GetMachineID()))
                sw.Close()
                sw = Nothing

            End If

        Catch ex As Exception
            LogMessage(M_PROC & ex.Message, LogMessageEnum.eError, False)
        End Try
    End Sub

    ''' <summary>
    ''' encrypt a files contents
    ''' </summary>
    ''' <param name="strFilename">file to encrypt</param>
    Private Sub EncryptFile(ByVal strFilename As String)
        Const M_PROC As String = "EncryptFile"
        Try

            ' Skips files already encrypted, so a second call does not encrypt twice. Unlike
            ' DecryptFile, a failure here is shown to the user in a message box rather than
            ' logged.
            If Not isEncrypted(strFilename) Then
                Dim sr As StreamReader
                Dim sw As StreamWriter
                Dim strText As String

                strText = ""
                sr = New StreamReader(strFilename, System.Text.Encoding.Default)
                strText = sr.ReadToEnd
                sr.Close()
                sr = Nothing

                sw = New StreamWriter(strFilename, False, System.Text.Encoding.Default)
                sw.Write(EncryptString128Bit(strText, GetMachineID()))
                sw.Close()
                sw = Nothing

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed to encrypt backup file", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns one line per backup folder that holds Description.txt: only the "#" folders when
    ''' bProtected is set, otherwise only the others. Each line is a prefix ("DATA" for protected,
    ''' "00" otherwise), the description line, a tab, the timestamp line, a tab, the folder name and
    ''' CRLF. For example, folder "01" described as "weekly" gives "00weekly", tab, time, tab, "01".
    ''' An error yields an empty string, the same as having no backups.
    ''' </summary>
    Friend Function ListBackupFiles(ByVal strBackupdir As String, ByVal bProtected As Boolean) As String
        Const M_PROC As String = "ListBackupFiles"
        Dim strResult As String = ""
        Try
            Dim dir As New DirectoryInfo(strBackupdir)
            Dim fi As FileInfo
            Dim di As FileSystemInfo
            Dim objDirectory As clsDirectory
            Dim colDirs As Collection

            Dim sr As StreamReader = Nothing
            Dim strLine As String
            Dim strDescription As String

            strLine = ""
            strDescription = ""

            colDirs = New Collection
            For Each di In dir.GetDirectories
                ' And binds tighter than Or, so this reads as (bProtected and the name starts with
                ' "#") or (not bProtected and the name does not).
                If (bProtected And di.Name.Substring(0, 1) = "#" Or Not bProtected And Not di.Name.Substring(0, 1) = "#") Then
                    If File.Exists(di.FullName & "\Description.txt") Then
                        objDirectory = New clsDirectory()
                        objDirectory.strDirectory = di.FullName
                        colDirs.Add(Item:=objDirectory)
                    End If
                End If
            Next

            ' Passes strDirectory, the full path, as the key for SortCollection; all the paths
            ' share one parent and differ only in folder name.
            SortCollection(colDirs, "strDirectory", True, "strDirectory")

            For Each objDirectory In colDirs

                ' FileInfo is built on the folder path only for its Name and FullName; the name
                ' filter and the Description.txt check are repeated here.
                fi = New FileInfo(objDirectory.strDirectory)

                If (bProtected And fi.Name.Substring(0, 1) = "#" Or Not bProtected And Not fi.Name.Substring(0, 1) = "#") Then
                    If File.Exists(fi.FullName & "\Description.txt") Then
                        sr = New StreamReader(fi.FullName & "\Description.txt", System.Text.Encoding.Default)
                        If bProtected Then
                            strResult = strResult + "DATA"
                        Else
                            strResult = strResult + "00"
                        End If
                        ' Only the first two lines of Description.txt are read. A missing line
                        ' reads as Nothing and adds no text before its tab.
                        strResult = strResult & sr.ReadLine & vbTab
                        strResult = strResult & sr.ReadLine & vbTab

                        strResult = strResult & fi.Name & vbCrLf
                        sr.Close()
                        sr = Nothing

                    End If
                End If

            Next

            Return strResult

        Catch ex As Exception
            LogMessage(M_PROC & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
    End Function

#End Region

End Module
