' Reads mail from an Outlook folder and, according to flags and patterns in the Data array, saves
' messages as text files, exports their attachments, forwards them, marks them read or deletes
' them. RunOutlookReceiveMail drives one run: OutlookLogon opens Outlook and a MAPI session, an
' OutlookSync pass pulls server changes, and then either the Inbox or a folder located by
' SearchFolders is scanned. Every exit path of a run ends in OutlookLogoff. The COM references
' live in module fields so that OutlookLogoff can release whatever a run left behind, and
' OutlookSync reads the shared namespace field. Message fields are read through Redemption
' SafeMailItem wrappers, which also save, export and send.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports caldaRel.Redemption
Imports Outlook = Microsoft.Office.Interop.Outlook

Module modOutlookReceiveMail
    '--------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------
    Private oOutlook As Outlook.Application
    Private oAttachments As Outlook.Attachments
    Private oAttachment As Outlook.Attachment
    ''' <summary>
    ''' The current loop item, kept at module level so OutlookLogoff can release whichever message
    ''' was visited last.
    ''' </summary>
    Private oMessage As Object
    ''' <summary>
    ''' Wrapper around the current message; ExportAttachments reads the attachments through this
    ''' field rather than taking a parameter.
    ''' </summary>
    Private safeMail As Global.Redemption.SafeMailItem
    Private Utils As Object
    ''' <summary>
    ''' Folder being scanned, set either from GetDefaultFolder or by SearchFolders, and later reused
    ''' for the Deleted Items folder.
    ''' </summary>
    Private oFldr As Outlook.MAPIFolder
    ''' <summary>
    ''' MAPI namespace opened by OutlookLogon; OutlookSync.DoSync reads its SyncObjects through this
    ''' field.
    ''' </summary>
    Private oNs As Outlook.NameSpace
    Private OutputFldr As Outlook.MAPIFolder
    ''' <summary>
    ''' Number of one-second timer ticks DoSync waits for each sync object before it gives up.
    ''' </summary>
    Friend maxSyncTimeout As Short = 60

    ''' <summary>
    ''' Data holds the settings by position: 1 output base path, 2 unread-only, 3 per-message
    ''' directory, 4 export attachments, 5 text file base name, 6 delete, 7 save text, 8 to 10
    ''' sender address, subject and sender name patterns, 11 mark read, 12 and 13 folder choice and
    ''' path, 14 empty Deleted Items, 15 profile, 18 and 19 forward flag and recipients. A flag
    ''' counts as set only when it equals "1".
    ''' </summary>
    Friend Sub RunOutlookReceiveMail(ByVal Data() As String, ByVal DataOrg() As String)
        Dim strOutputDir, strFName, strMailFName As String
        Dim lSaveCount, lFileCount, lCnt As Integer
        Dim pSafeMail As Global.Redemption.SafeMailItem

        Try
            strOutputDir = ""
            lSaveCount = 1
            lFileCount = 1
            strMailFName = ""
            lCnt = 0
            LogMessage("RunOutlookReceiveMail.", LogMessageEnum.eNormal, gAutoLog, False)
            ' Both DLL locations are set before OutlookLogon creates the first Redemption object,
            ' so the loader finds the library under the application's dll folder whichever bitness
            ' the process runs as.
            Redemption.RedemptionLoader.DllLocation32Bit = System.Windows.Forms.Application.StartupPath + "\dll\"
            Redemption.RedemptionLoader.DllLocation64Bit = System.Windows.Forms.Application.StartupPath + "\dll\"
            If OutlookLogon(Data) Then
                Dim oSyncing As New OutlookSync

                ' Download queues are flushed and every sync object is run before the folder is
                ' read, so that newly arrived server mail is present. A failed or timed-out sync
                ' ends the run without touching any message.
                Utils.FlushQueues(Global.Redemption.FlushQueuesEnum.fqDownload)
                If oSyncing.DoSync = False Then
                    LogMessage("Do Sync error.", LogMessageEnum.eError, True, False)
                    GoTo _lab_err
                End If

                Utils.CleanupLocalObjects()
                oSyncing = Nothing
                oFldr = Nothing
                ' Unless Data(12) names the assessing folder, the default Inbox is scanned.
                ' Otherwise Data(13) is a full folder path, SearchFolders sets oFldr from it, and
                ' the run ends if the path cannot be resolved.
                If Data(12) <> ASSESSING_FOLDER Then

                    '-------------------------------------------------------------------------------------
                    oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderInbox)
                    strFName = oFldr.FolderPath()

                Else
                    ' Locate folder specified by strFolderName.
                    strFName = Data(13)
                    If Not (SearchFolders(oNs.Folders, strFName, False)) Then
                        GoTo _lab_err
                    End If
                End If

                ' Listed first, so a message deleted below does not make the loop skip the next one.
                For Each oMessage In oFldr.Items.Cast(Of Object).ToList
                    ' Items of any other type in the folder are passed over and are not counted.
                    If TypeOf oMessage Is Outlook.MailItem Or TypeOf oMessage Is Outlook.ReportItem Then
                        ' Load properties of the message object
                        Dim bTest As Boolean

                        bTest = False
                        With oMessage
                            ' With Data(2) = "1" only unread messages are considered, and bTest
                            ' stays False for read ones. Each non-empty pattern is an unanchored
                            ' regular expression that must match somewhere in its field, and all
                            ' set patterns must match. For example, the subject pattern "invoice"
                            ' accepts "Your invoice 12".
                            If (Data(2) = "1" And .Unread) Or Not (Data(2) = "1") Then
                                safeMail = RedemptionLoader.new_SafeMailItem
                                safeMail.Item = oMessage
                                bTest = True
                                If (Not Data(8) = "") Then
                                    If Regex.Matches(safeMail.SenderEmailAddress, Data(8)).Count = 0 Then
                                        bTest = False
                                    End If
                                End If

                                If (Not Data(9) = "") Then
                                    ' The subject filter reads the subject through the Outlook object.
                                    If Regex.Matches(CType(oMessage.Subject, String), Data(9)).Count = 0 Then
                                        bTest = False
                                    End If
                                End If

                                If (Not Data(10) = "") Then
                                    If Regex.Matches(safeMail.SenderName, Data(10)).Count = 0 Then
                                        bTest = False
                                    End If
                                End If
                            End If

                            If bTest Then

                                ' lCnt counts only messages that passed the filters, so the
                                ' numbers in these log lines skip filtered-out items.
                                LogMessage("Message " + (lCnt + 1).ToString + " processing.", LogMessageEnum.eNormal, gAutoLog, False)
                                LogMessage("Sender name=" + safeMail.SenderName, LogMessageEnum.eNormal, gAutoLog, False)
                                LogMessage("E-mail=" + safeMail.SenderEmailAddress, LogMessageEnum.eNormal, gAutoLog, False)
                                LogMessage("Subject=" & oMessage.Subject, LogMessageEnum.eNormal, gAutoLog, False)
                                If TypeOf oMessage Is Outlook.MailItem Then LogMessage("Recived time=" + oMessage.ReceivedTime.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                                LogMessage("Attachments=" + safeMail.Attachments.Count.ToString, LogMessageEnum.eNormal, gAutoLog, False)

                                If Data(7) = "1" Then
                                    If Data(3) = "1" Then
                                        ' Data(1) is joined to "Message" with no separator added,
                                        ' so it must end in a backslash for the result to be a
                                        ' subdirectory. lFileCount is kept across messages and
                                        ' only grows: with Message1 and Message2 present, the
                                        ' first message gets Message3; the next search starts at
                                        ' 3, finds that directory and moves on to Message4.
                                        strOutputDir = Data(1) + "Message" + lFileCount.ToString
                                        Do While System.IO.Directory.Exists(strOutputDir)
                                            lFileCount += 1
                                            strOutputDir = Data(1) + "Message" + lFileCount.ToString
                                        Loop
                                    Else
                                        strOutputDir = Data(1)
                                    End If

                                    If Not System.IO.Directory.Exists(strOutputDir) Then
                                        System.IO.Directory.CreateDirectory(strOutputDir)
                                        LogMessage("Create directory: " + strOutputDir + ".", LogMessageEnum.eNormal, gAutoLog, False)
                                    End If

                                    If Data(4) = "1" Then
                                        ' Attachments are exported before the trailing backslash
                                        ' is added below, because ExportAttachments inserts its
                                        ' own separator.
                                        ExportAttachments(strOutputDir)
                                    End If

                                    If Right(strOutputDir, 1) <> "\" Then strOutputDir = strOutputDir + "\"
                                    If Data(5) = "" Then
                                        strMailFName = "Mail"
                                    Else
                                        strMailFName = Data(5)
                                    End If

                                    ' Finds the first free numbered name: with Mail1.txt and
                                    ' Mail2.txt already there, the message is saved as Mail3.txt.
                                    ' lSaveCount is not reset between messages, so later searches
                                    ' start from the last number used.
                                    While (System.IO.File.Exists(strOutputDir + strMailFName + lSaveCount.ToString + ".txt"))
                                        lSaveCount += 1
                                    End While

                                    strMailFName = strMailFName + lSaveCount.ToString + ".txt"
                                    LogMessage("Save to file: " + strOutputDir + strMailFName + ".", LogMessageEnum.eNormal, gAutoLog, False)

                                    ' Redemption writes the plain-text message first. The file is
                                    ' then read back and rewritten in full so the sender address
                                    ' can be appended to its first line, with every later line
                                    ' copied unchanged.
                                    safeMail.SaveAs(strOutputDir + strMailFName, Global.Redemption.rdoSaveAsType.olTXT)
                                    Dim strL() As String
                                    strL = System.IO.File.ReadAllLines(strOutputDir + strMailFName)

                                    ' Overwrites the file SaveAs produced, using the system's
                                    ' default ANSI code page.
                                    Using lWriter As New IO.StreamWriter(strOutputDir + strMailFName, False, System.Text.Encoding.Default)
                                        lWriter.WriteLine((strL(0) + "; e-mail=<" + safeMail.SenderEmailAddress + ">"))
                                        For Lc As Integer = 1 To strL.Length - 1
                                            lWriter.WriteLine(strL(Lc))
                                        Next

                                    End Using

                                    LogMessage("Saved.", LogMessageEnum.eNormal, gAutoLog, False)
                                Else
                                    ' Without the text save the same directory choice is made, so
                                    ' attachments still land in a numbered or a common directory.
                                    If Data(3) = "1" Then
                                        strOutputDir = Data(1) + "Message" + lFileCount.ToString
                                        Do While System.IO.Directory.Exists(strOutputDir)
                                            lFileCount += 1
                                            strOutputDir = Data(1) + "Message" + lFileCount.ToString
                                        Loop
                                    Else    ' Common for all
                                        strOutputDir = Data(1)
                                    End If

                                    If Not System.IO.Directory.Exists(strOutputDir) Then
                                        System.IO.Directory.CreateDirectory(strOutputDir)
                                        LogMessage("Create directory: " + strOutputDir + ".", LogMessageEnum.eNormal, gAutoLog, False)
                                    End If
                                    If Data(4) = "1" Then
                                        ExportAttachments(strOutputDir)
                                    End If
                                End If


                                ' The forward is a new item created by oMessage.Forward and
                                ' wrapped for sending. Data(19) is split on semicolons and empty
                                ' entries are dropped, so "one;;two;" adds two recipients. With no
                                ' recipient at all, the whole run ends at _lab_err and later
                                ' messages are left unprocessed.
                                If Data(18) = "1" Then
                                    LogMessage("Forward email to: " + Data(19) + ".", LogMessageEnum.eNormal, gAutoLog, False)
                                    Dim blSFound As Boolean
                                    Dim lRecipients() As String

                                    blSFound = False
                                    pSafeMail = RedemptionLoader.new_SafeMailItem
                                    pSafeMail.Item = oMessage.Forward
                                    lRecipients = Data(19).Split(";"c)
                                    For Lc As Integer = 0 To lRecipients.Length - 1
                                        If Not (lRecipients(Lc) = "") Then
                                            pSafeMail.Recipients.Add(lRecipients(Lc))
                                            blSFound = True
                                        End If
                                    Next

                                    If (blSFound) Then
                                        ' After sending, the upload queue is flushed and a fresh
                                        ' sync runs, so the forward leaves the outbox before the
                                        ' next message is handled. A sync failure ends the run.
                                        pSafeMail.Send()
                                        Utils.FlushQueues(Global.Redemption.FlushQueuesEnum.fqUpload)

                                        Dim oOSync As New OutlookSync

                                        If Not (oOSync.DoSync) Then
                                            LogMessage("Do Sync error.", LogMessageEnum.eError, True, False)
                                            GoTo _lab_err
                                        End If

                                        LogMessage("Forward email: - ok.", LogMessageEnum.eNormal, gAutoLog, False)
                                        oOSync = Nothing

                                    Else
                                        LogMessage("Not found reseption email address.", LogMessageEnum.eError, gAutoLog, False)
                                        GoTo _lab_err
                                    End If

                                End If

                                ' Marking read and deleting come last, after saving and
                                ' forwarding, so a deleted message has already been written out or
                                ' sent.
                                If (Data(11) = "1") Then
                                    .UnRead = False
                                    LogMessage("Marked as read.", LogMessageEnum.eNormal, gAutoLog, False)
                                End If

                                If (Data(6) = "1") Then
                                    oMessage.Delete()
                                    LogMessage("Deleted.", LogMessageEnum.eNormal, gAutoLog, False)
                                End If

                                LogMessage("Message " + (lCnt + 1).ToString + " processing - ok.", LogMessageEnum.eNormal, gAutoLog, False)

                                lCnt += 1
                            End If

                        End With
                    End If

                Next
                If lCnt = 0 Then
                    LogMessage("No messages.", LogMessageEnum.eNormal, gAutoLog, False)
                Else
                    LogMessage("Finded " + lCnt.ToString + " messages.", LogMessageEnum.eNormal, gAutoLog, False)
                End If

                If Data(14) = "1" Then
                    Dim llFileCount As Long = 0
                    ' ---------------------------------------------------------------------
                    'Empty the Deleted Items folder
                    Do While True
                        ' Each pass deletes only the first item and then restarts with a freshly
                        ' fetched folder and Items collection, so the enumeration never continues
                        ' over a collection its own deletion has changed. The first pass that
                        ' finds no item exits, and llFileCount then holds the number of items
                        ' removed.
                        oFldr = Nothing

                        '-------------------------------------------------------------------------------------
                        oFldr = oNs.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderDeletedItems)

                        For Each oItem As Object In oFldr.Items
                            oItem.Delete()
                            llFileCount += 1
                            Continue Do
                        Next
                        Exit Do
                    Loop

                    If llFileCount > 0 Then
                        LogMessage("Deleted " + llFileCount.ToString + " SendItems.", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                End If
            End If

            pSafeMail = Nothing

            OutlookLogoff()

        Catch ex As System.Exception
            ' Any unexpected exception is logged with the command name. The logoff attempt is
            ' wrapped so that a second failure while releasing COM objects is swallowed.
            LogMessage("Error RunOutlookReceiveMail: " + gCommandName + ": " + ex.Message, LogMessageEnum.eError, True, False)
            Try
                pSafeMail = Nothing
                OutlookLogoff()
            Catch ex2 As System.Exception
            End Try
        End Try
        ' Exit Sub keeps normal completion and the Catch path from falling into the label, which
        ' is reached only by GoTo from the error branches above.
        Exit Sub

_lab_err:
        pSafeMail = Nothing
        OutlookLogoff()

    End Sub

    'Export attachments
    ' strOutputDirectory = directory where to save files
    Private Sub ExportAttachments(ByVal strOutputDirectory As String)
        Try
            ' Indexes run from 1 to Count; a message without attachments skips the loop.
            For i As Integer = 1 To safeMail.Attachments.Count
                ' GetFileName keeps only the last path segment, so a name carrying directory parts
                ' is still saved directly inside strOutputDirectory. Names that are empty or made
                ' only of dots and spaces are skipped with a warning.
                Dim strAttName As String = System.IO.Path.GetFileName(CStr(safeMail.Attachments(i).FileName))
                If String.IsNullOrEmpty(strAttName) OrElse strAttName.Trim("."c, " "c) = "" Then
                    LogMessage("Warning ExportAttachments. Attachments[" + i.ToString + "] has an invalid file name and was not saved.", LogMessageEnum.eWarning, gAutoLog, False)
                    Continue For
                End If
                ' The logged size is FileSize divided by 1024 and truncated by Int, so 5000 logs
                ' as 4.
                LogMessage("Attachments[" + i.ToString + "] SaveAsFile " + strOutputDirectory + "\" + strAttName + ", FileSize " + Int(safeMail.Attachments(i).FileSize / 1024).ToString + " byte.", LogMessageEnum.eNormal, gAutoLog, False)
                safeMail.Attachments(i).SaveAsFile(strOutputDirectory + "\" + strAttName)
            Next

        Catch ex As System.Exception
            ' An exception on one attachment ends the loop, so the remaining attachments of that
            ' message are not saved, but the caller goes on with the message.
            LogMessage("Warning ExportAttachments. " + ex.Message, LogMessageEnum.eWarning, gAutoLog, False)
        End Try
    End Sub

    ' Procedure to search folder and its subfolders.
    'lFldr = Folders Collection to be searched
    'strFolderPath = name of the folder being serched for
    'bFolder = True then this is Output Folder otherwise Input folder
    'Returns True if successful
    Private Function SearchFolders(ByVal lFldr As Outlook.Folders, ByVal strFolderPath As String, ByVal bFolder As Boolean) As Boolean
        Dim Fldrs() As String
        Dim liFolderCnt As Short
        Dim liFolderLastCnt As Short
        Dim TempFolder As Outlook.MAPIFolder
        Dim bRet As Boolean

        Try
            Fldrs = strFolderPath.Split("\"c)
            ' First element in array will be blank because first folder name
            ' will start with "\\" (i.e. split will split on the first "\").
            TempFolder = lFldr.Item(Fldrs(2))

            ' A path such as \\Store\Inbox\Sub splits into "", "", "Store", "Inbox", "Sub".
            ' Element 2 is looked up in lFldr, and elements 3 to 4 are then walked down one level
            ' each.
            liFolderCnt = 3
            liFolderLastCnt = CShort(Fldrs.Length - 1)
            Do While liFolderCnt <= liFolderLastCnt
                TempFolder = TempFolder.Folders.Item(Fldrs(liFolderCnt))
                liFolderCnt = CShort(liFolderCnt + 1)
            Loop

            ' The result goes to OutputFldr or oFldr according to bFolder; the caller in this
            ' module passes False, so oFldr is set.
            If (bFolder) Then
                OutputFldr = TempFolder
            Else
                oFldr = TempFolder
            End If

            bRet = True

        Catch ex As System.Exception
            ' Any exception during the walk returns False, including a path with fewer than three
            ' segments, where Fldrs(2) is out of range. OutputFldr is cleared, but oFldr keeps its
            ' previous value.
            LogMessage("Error message selection procedure:" + ex.Message, LogMessageEnum.eError, True, False)
            OutputFldr = Nothing
            bRet = False
        End Try

        Return bRet

    End Function

    Private Function OutlookLogon(ByVal Data() As String) As Boolean
        Try
            ' When Data(15) names a profile, ProfileExists must confirm it before Outlook is
            ' started. An empty Data(15) means the default profile.
            If (Not (Data(15) = "")) Then
                LogMessage("Outlook profile=<" + Data(15) + ">.", LogMessageEnum.eNormal, gAutoLog, False)

                If (ProfileExists(Data(15)) = False) Then
                    LogMessage("Profile <" + Data(15) + "> no exists.", LogMessageEnum.eError, True, False)
                    Return (False)
                End If
            Else
                LogMessage("Use default Outlook profile.", LogMessageEnum.eNormal, gAutoLog, False)
            End If

            oOutlook = Nothing
            ' The Outlook application, the Redemption MAPIUtils object and the MAPI namespace go
            ' into module fields, where the rest of the run uses them and OutlookLogoff releases
            ' them.
            oOutlook = CType(CreateObject("Outlook.Application"), Outlook.Application)

            Utils = Nothing
            Utils = RedemptionLoader.new_MAPIUtils

            oNs = oOutlook.GetNamespace("MAPI")

            If (Not (Data(15) = "")) Then
                ' Logon shows no dialog and asks for a new session; without a profile name the
                ' default profile is used.
                oNs.Logon(Data(15), Showdialog:=False, NewSession:=True)
            Else
                oNs.Logon(Showdialog:=False, NewSession:=True)
            End If

            LogMessage("Logon OK.", LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("Use Outlook version " + oOutlook.Version, LogMessageEnum.eNormal, gAutoLog, False)

            Return True
        Catch ex As System.Exception
            LogMessage("Error OutlookLogon. " + ex.Message, LogMessageEnum.eError, True, False)
            ' A failure partway through releases whatever was already created before returning
            ' False.
            Call OutlookLogoff()
            Return False
        End Try


    End Function

    Private Sub OutlookLogoff()

        LogMessage("#OutlookLogouf.", LogMessageEnum.eNormal, gAutoLog, False)

        ' The first attempt calls both objects unguarded. If either is Nothing or throws, the
        ' Catch repeats each call only for objects that are set.
        Try
            Utils.CleanupLocalObjects()
            oNs.Logoff()
        Catch ex As System.Exception
            If Not (Utils Is Nothing) Then Utils.CleanupLocalObjects()
            If Not (oNs Is Nothing) Then oNs.Logoff()
        Finally

            ' Every module-level COM reference is released with FinalReleaseComObject and cleared,
            ' whether or not logoff succeeded.
            If Not (Utils Is Nothing) Then
                FinalReleaseComObject(Utils)
                Utils = Nothing
            End If

            If Not (oMessage Is Nothing) Then
                FinalReleaseComObject(oMessage)
                oMessage = Nothing
            End If

            If Not (safeMail Is Nothing) Then
                FinalReleaseComObject(safeMail)
                safeMail = Nothing
            End If

            If Not (oAttachment Is Nothing) Then
                FinalReleaseComObject(oAttachment)
                oAttachment = Nothing
            End If

            If Not (oAttachments Is Nothing) Then
                FinalReleaseComObject(oAttachments)
                oAttachments = Nothing
            End If

            If Not (oFldr Is Nothing) Then
                FinalReleaseComObject(oFldr)
                oFldr = Nothing
            End If

            If Not (OutputFldr Is Nothing) Then
                FinalReleaseComObject(OutputFldr)
                OutputFldr = Nothing
            End If

            If Not (oNs Is Nothing) Then
                FinalReleaseComObject(oNs)
                oNs = Nothing
            End If

            If Not (oOutlook Is Nothing) Then
                ' Outlook is told to quit before its last reference is released. The collection
                ' and finalizer wait then let remaining runtime wrappers drop their COM
                ' references.
                oOutlook.Quit()
                FinalReleaseComObject(oOutlook)
                oOutlook = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            ' Give Outlook time to close
            System.Threading.Thread.Sleep(250)

        End Try
    End Sub

    ''' <summary>
    ''' Runs each sync object of the shared namespace in turn and waits for it to finish, with a
    ''' timeout counted in seconds by a timer.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisibleAttribute(False)> _
    Friend Class OutlookSync
        ''' <summary>
        ''' Declared WithEvents so the handlers below follow whichever sync object is assigned;
        ''' reassigning it moves them to the next one.
        ''' </summary>
        Private WithEvents oSync As Outlook.SyncObject
        Private oSyncReady As Boolean
        Private SyncTimeout As Integer
        ''' <summary>
        ''' Fires once a second, and each tick adds one to SyncTimeout, so maxSyncTimeout is the
        ''' wait in seconds.
        ''' </summary>
        Private lTimer As New System.Timers.Timer(1000)

        Private Sub TimerElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
            SyncTimeout += 1
        End Sub

        Public Function DoSync() As Boolean
            Dim lSync As Outlook.SyncObject

            Try
                AddHandler lTimer.Elapsed, AddressOf TimerElapsed

                For Each lSync In modOutlookReceiveMail.oNs.SyncObjects
                    ' Both counters are reset per sync object, so each one gets its own full
                    ' timeout.
                    SyncTimeout = 0
                    oSyncReady = False
                    oSync = lSync

                    oSync.Start()
                    lTimer.Start()

                    ' Polls every 100 ms and pumps the message queue with DoEvents, so Outlook's
                    ' SyncEnd event can be delivered and set oSyncReady while this thread waits.
                    Do While Not (oSyncReady Or SyncTimeout >= maxSyncTimeout)
                        System.Threading.Thread.Sleep(100)
                        System.Windows.Forms.Application.DoEvents()
                    Loop

                    lTimer.Stop()

                    ' A timeout on any sync object ends DoSync at once with False and leaves later
                    ' ones unstarted. An empty SyncObjects collection returns True without
                    ' waiting.
                    If SyncTimeout >= maxSyncTimeout Then
                        LogMessage("Error DoSync: Sync timeout.", LogMessageEnum.eError, True, False)
                        lSync = Nothing
                        oSync = Nothing
                        Return (False)
                    End If
                Next
                lSync = Nothing
                oSync = Nothing

                Return True
            Catch ex As System.Exception
                LogMessage("Error DoSync: " & ex.Message, LogMessageEnum.eError, True, False)
                lSync = Nothing
                oSync = Nothing
                Return (False)
            End Try
        End Function


        Private Sub oSync_OnError(ByVal Code As Integer, ByVal Description As String) Handles oSync.OnError
            ' An empty or blank description logs only the fixed text.
            If Description.Trim = "" Then
                LogMessage("OutlookSync: There was a synchronization issue with your Exchange folders.", LogMessageEnum.eError, True, False)
            Else
                LogMessage("OutlookSync: There was a synchronization issue with your Exchange folders." & "Description: " + Description, LogMessageEnum.eError, True, False)
            End If
        End Sub

        Private Sub oSync_Progress(ByVal State As Outlook.OlSyncState, ByVal Description As String, ByVal Value As Integer, ByVal Max As Integer) Handles oSync.Progress
            If Description.Length > 0 Then
                LogMessage("oSync: " + Description, LogMessageEnum.eNormal, gAutoLog, False)
            End If
        End Sub

        ''' <summary>
        ''' SyncEnd is the only signal that ends the wait early. OnError just logs, so an erroring
        ''' sync object waits for SyncEnd or the timeout.
        ''' </summary>
        Private Sub oSync_SyncEnd() Handles oSync.SyncEnd
            oSyncReady = True
        End Sub

    End Class

    ''' <summary>
    ''' Returns, as a Collection, the subkey names under the current user's Windows Messaging
    ''' Subsystem Profiles key. When the key is absent the collection is empty, and on a read
    ''' failure it holds whatever was added before the failure.
    ''' </summary>
    Private Function LoadOutlookProfiles() As Collection
        Dim lColl As Collection
        lColl = New Collection

        Try
            ' The first open only tests that the key exists; the second opens it again to
            ' enumerate its subkeys.
            Using lProfilesKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles")
            If Not (lProfilesKey Is Nothing) Then
                Using lKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Windows Messaging Subsystem\Profiles\")
                    For Each lKeyName As String In lKey.GetSubKeyNames
                        lColl.Add(lKeyName)
                    Next
                End Using
            End If
            End Using

        Catch ex As System.Exception
            ' Only exceptions with a non-blank message are logged.
            If Not (ex.Message.Trim = "") Then
                LogMessage("Error LoadOutlookProfiles. " + ex.Message, LogMessageEnum.eError, True, False)
            End If
        Finally
            My.Computer.Registry.CurrentUser.Close()
        End Try

        Return lColl
    End Function

End Module
