' Sends one mail through Outlook by wrapping a new Outlook mail item in a Redemption SafeMailItem,
' then flushes the outbox and runs every Outlook sync object so the message is uploaded before
' Outlook is shut down. RunOutlookSendMail drives the sequence: OutlookLogon, then building and
' sending the item, then FlushOutbox, then OutlookSync.DoSync, then OutlookLogoff. The
' module-level oOutlook, oNs and Utils are set by OutlookLogon, read by the send code and by
' OutlookSync through oNs, and released by OutlookLogoff. LoadOutlookProfiles separately reads
' profile names from the current user's registry.
#Region "References"
Imports Microsoft.Office.Interop
#End Region

Partial Module modOutlookSendMail

#Region "OutlookSendMail"


    ''' <summary>
    ''' OutlookLogon assigns these COM references and OutlookLogoff releases and clears each one, so
    ''' they hold live objects only between those two calls.
    ''' </summary>
    Private oOutlook As Outlook.Application
    Private oAttachments As Outlook.Attachments
    Private oAttachment As Outlook.Attachment
    ''' <summary>
    ''' Declared as Object, so the Redemption calls made on it (FlushOutbox, QuitOutlook) are
    ''' late-bound and resolved at run time.
    ''' </summary>
    Private Utils As Object
    Private oFldr As Outlook.MAPIFolder
    Private oNs As Outlook.NameSpace
    ''' <summary>
    ''' Counted in ticks of the one-second OutlookSync timer, so 60 allows about 60 seconds for each
    ''' sync object.
    ''' </summary>
    Friend maxSyncTimeout As Short = 60


    ''' <summary>
    ''' Data must have at least 16 elements: index 1 holds To, 2 the subject, 3 the body, 4
    ''' attachments, 6 CC, 7 BCC, 8 priority, 9 the read-receipt flag and 15 the profile name. A
    ''' shorter array fails in OutlookLogon, which logs the error and returns False.
    ''' </summary>
    Friend Sub RunOutlookSendMail(ByVal Data() As String, ByVal orgData() As String)
        Dim oItem As Outlook.MailItem = Nothing
        Dim oSafeItem As Global.Redemption.SafeMailItem = Nothing
        Try
            LogMessage(SR.GetString(MsgSendMailStart), LogMessageEnum.eNormal, gAutoLog, False)
            Const RedemptionPath32 = "x86\Redemption.dll"
            Const RedemptionPath64 = "x64\Redemption.dll"
            ' The loader locations must be set before any new_ call creates a Redemption object,
            ' which first happens in OutlookLogon.
            Redemption.RedemptionLoader.DllLocation32Bit = Application.StartupPath & RedemptionPath32
            Redemption.RedemptionLoader.DllLocation64Bit = Application.StartupPath & RedemptionPath64

            If True = OutlookLogon(Data) Then

                oSafeItem = Redemption.RedemptionLoader.new_SafeMailItem()
                oItem = oOutlook.CreateItem(Outlook.OlItemType.olMailItem)
                ' Every later property is set through oSafeItem, which works on the wrapped
                ' Outlook item.
                oSafeItem.Item = oItem

                'Add recipient
                Dim tmpAdd() As String
                ' "a@x;b@y;" splits into three entries, and the trailing empty one is skipped, so
                ' only two recipients are added.
                tmpAdd = Data(1).Split(";")
                Dim i As Integer
                For i = 0 To tmpAdd.Length - 1
                    If tmpAdd(i) <> "" Then
                        With oSafeItem.Recipients.Add(tmpAdd(i))
                            .Type = 1 'To
                            LogMessage(SR.GetString(MsgRecipientTo) & tmpAdd(i), LogMessageEnum.eNormal, gAutoLog, False)
                        End With
                    End If
                Next i

                'Add CC
                tmpAdd = Data(6).Split(";")
                For i = 0 To tmpAdd.Length - 1
                    If tmpAdd(i) <> "" Then
                        With oSafeItem.Recipients.Add(tmpAdd(i))
                            .Type = 2 'CC
                            LogMessage(SR.GetString(MsgRecipientCc) & tmpAdd(i), LogMessageEnum.eNormal, gAutoLog, False)
                        End With
                    End If
                Next i

                'Add BCC
                tmpAdd = Data(7).Split(";")
                For i = 0 To tmpAdd.Length - 1
                    If tmpAdd(i) <> "" Then
                        With oSafeItem.Recipients.Add(tmpAdd(i))
                            .Type = 3 'BCC
                            LogMessage(SR.GetString(MsgRecipientBcc) & tmpAdd(i), LogMessageEnum.eNormal, gAutoLog, False)
                        End With
                    End If
                Next i

                ' Runs once, after all To, CC and BCC entries are added and before subject and
                ' send.
                oSafeItem.Recipients.ResolveAll()

                oSafeItem.Subject = Data(2)
                LogMessage(SR.GetString(MsgSubject) & Data(2), LogMessageEnum.eNormal, gAutoLog, False)

                'Add Body
                oSafeItem.Body = Replace(Data(3), SR.GetString(BodyLineBreakSearch), SR.GetString(BodyLineBreakReplace))

                'Add Mailpriority
                Select Case Data(8)
                    ' Data(8) must exactly match one of the priority resource strings; anything
                    ' else, including an empty string, falls through to Normal.
                    Case SR.GetString(PriorityLow)
                        oSafeItem.Importance = Outlook.OlImportance.olImportanceLow
                    Case SR.GetString(PriorityNormal)
                        oSafeItem.Importance = Outlook.OlImportance.olImportanceNormal
                    Case SR.GetString(PriorityHigh)
                        oSafeItem.Importance = Outlook.OlImportance.olImportanceHigh
                    Case Else
                        oSafeItem.Importance = Outlook.OlImportance.olImportanceNormal
                End Select

                'Add Read Receipt
                oSafeItem.ReadReceiptRequested = CBool(Data(9))

                'Add Attachement
                Dim tmpAtt() As String
                ' Paths that do not exist on disk are skipped without a log entry.
                tmpAtt = Split(Data(4), ";", , CompareMethod.Text)
                Dim j As Integer
                For j = 0 To UBound(tmpAtt)
                    If tmpAtt(j) <> "" Then
                        If System.IO.File.Exists(tmpAtt(j)) Then
                            ' Position is the entry's index in the split array, so skipped entries
                            ' leave gaps in the positions; the full path is passed as the display
                            ' name.
                            oSafeItem.Attachments.Add(tmpAtt(j), , j, tmpAtt(j))
                            LogMessage(SR.GetString(MsgAttachment) & tmpAtt(j) & SR.GetString(MsgAttachmentSuffix), LogMessageEnum.eNormal, gAutoLog, False)
                        End If
                    End If
                Next j

                oSafeItem.Send()
                ' Pushes the sent item out of the outbox immediately instead of leaving it for
                ' Outlook's own schedule.
                Utils.FlushOutbox(Global.Redemption.FlushQueuesEnum.fqUpload)

                Dim Sync As OutlookSync = New OutlookSync
                If Not Sync.DoSync Then
                    LogMessage(SR.GetString(MsgSyncFailed), LogMessageEnum.eError, True, False)
                    ' Jumps past the Exit Sub to cpcSend, which does the same cleanup as the
                    ' normal path.
                    GoTo cpcSend
                Else
                    LogMessage(SR.GetString(MsgSyncDone), LogMessageEnum.eNormal, gAutoLog, False)
                End If
                Sync = Nothing
            End If
            oItem = Nothing
            oSafeItem = Nothing
            OutlookLogoff()
        Catch ex As Exception
            LogMessage(SR.GetString(MsgErrorPrefix) & gCommandName & SR.GetString(MsgErrorSeparator) & ex.Message, LogMessageEnum.eError, True, False)
            ' Nested so that a failure during cleanup cannot escape the error handler.
            Try
                oItem = Nothing : oSafeItem = Nothing
                OutlookLogoff()
            Catch exx As Exception
            End Try
        End Try
        ' Keeps the normal and error paths from falling into the cpcSend cleanup a second time.
        Exit Sub
cpcSend:
        oItem = Nothing
        oSafeItem = Nothing
        OutlookLogoff()
    End Sub

    Private Function OutlookLogon(ByVal Data() As String) As Boolean
        Try
            ' An empty profile name means Outlook's default profile is used.
            If Data(15) <> "" Then
                'Profilname zum Einloggen
                LogMessage(SR.GetString(MsgProfilePrefix) & Data(15) & SR.GetString(MsgProfileSuffix), LogMessageEnum.eNormal, gAutoLog, False)
                If Not ProfileExists(Data(15)) Then
                    LogMessage(SR.GetString(MsgProfileNotFoundPrefix) & Data(15) & SR.GetString(MsgProfileNotFoundSuffix), LogMessageEnum.eError, True, False)
                    Return False
                End If
            Else
                LogMessage(SR.GetString(MsgDefaultProfile), LogMessageEnum.eNormal, gAutoLog, False)
            End If
            oOutlook = Nothing
            ' The ProgID comes from resources, and the empty server name starts Outlook on the
            ' local machine.
            oOutlook = CreateObject(SR.GetString(OutlookProgId), "")

            Utils = Nothing : Utils = Redemption.RedemptionLoader.new_MAPIUtils
            oNs = oOutlook.GetNamespace(SR.GetString(MapiNamespace))
            If Data(15) <> "" Then 'Bestimmtes Profil geöffnet
                ' The arguments are: no password, no logon dialog (False), and a new session
                ' (True).
                oNs.Logon(Data(15), , False, True)
            Else 'Default profile verwenden
                oNs.Logon(, , False, True)
            End If
            LogMessage(SR.GetString(MsgLogonDone), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage(SR.GetString(MsgOutlookVersion) & oOutlook.Version, LogMessageEnum.eNormal, gAutoLog, False)
            Return True
        Catch exx As Exception
            LogMessage(SR.GetString(MsgLogonError) & exx.Message, LogMessageEnum.eError, True, False)

            ' The caller then skips sending and calls OutlookLogoff again, so logoff runs twice on
            ' this path.
            OutlookLogoff()
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Tolerates repeated calls: once Utils is Nothing, the QuitOutlook call throws, the Catch
    ''' skips the retry because Utils is Nothing, and Finally finds the references already cleared.
    ''' </summary>
    Private Sub OutlookLogoff()
        LogMessage(SR.GetString(MsgLogoff), LogMessageEnum.eNormal, gAutoLog, False)
        Try
            Utils.QuitOutlook()
            Utils = Nothing
            oNs.Logoff()
        Catch ex As Exception
            ' Tried again only while Outlook was not yet quit: with no Utils it never started or is gone.
            If Not (Utils Is Nothing) Then
                Utils.QuitOutlook()
                Utils = Nothing
                oNs.Logoff()
            End If
        Finally
            'Careful here.  Release each COM object
            'reference that was used, or it will keep
            'the Outlook.Application process running.

            If Not (oAttachment Is Nothing) Then _
                     FinalReleaseComObject(oAttachment)
            oAttachment = Nothing

            If Not (oAttachments Is Nothing) Then _
                     FinalReleaseComObject(oAttachments)
            oAttachments = Nothing

            If Not (oFldr Is Nothing) Then _
                     FinalReleaseComObject(oFldr)
            oFldr = Nothing

            If Not (oNs Is Nothing) Then _
                     FinalReleaseComObject(oNs)
            oNs = Nothing

            ' Outlook is told to quit before its last reference is released. The forced collection
            ' and the wait for pending finalizers then free any runtime wrappers still holding the
            ' process.
            If Not (oOutlook Is Nothing) Then
                oOutlook.Quit()
                FinalReleaseComObject(oOutlook)
                oOutlook = Nothing
                System.GC.Collect()
                System.GC.WaitForPendingFinalizers()
            End If

            ' A fixed 250 ms pause before returning, applied on every logoff.
            System.Threading.Thread.Sleep(250)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the subkey names under the current user's messaging profiles key. The collection is
    ''' empty if the key is missing or reading fails.
    ''' </summary>
    Private Function LoadOutlookProfiles() As Collection
        Dim Profile As String
        Dim lOutlookProfilesCollection As New Collection
        Try
            Using lProfilesKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Messaging Subsystem\Profiles")
            If Not lProfilesKey Is Nothing Then
                Using profileKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows Messaging Subsystem\Profiles")
                    Dim subkeyNames As Array = profileKey.GetSubKeyNames()

                    For Each Profile In subkeyNames
                        lOutlookProfilesCollection.Add(Item:=Profile)
                    Next
                End Using
            End If
            End Using
        Catch ex As Exception
            ' Errors are logged only when their message is not blank; the empty collection is
            ' returned either way.
            If ex.Message.Trim <> "" Then
                LogMessage(SR.GetString(MsgProfilesError) & ex.Message, LogMessageEnum.eError, True, False)
            End If
        Finally
            My.Computer.Registry.CurrentUser.Close()
        End Try
        Return lOutlookProfilesCollection
    End Function

#End Region

#Region "ClassOutlookSync"

    ''' <summary>
    ''' OutlookSync runs each sync object of the current namespace in turn. It waits for that
    ''' object's SyncEnd event or for a timeout of about maxSyncTimeout seconds.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)>
    Friend Class OutlookSync
        Private WithEvents oSync As Outlook.SyncObject
        Private oSyncReady As Boolean
        Private SyncTimeout As Integer
        ''' <summary>
        ''' Its Elapsed event is raised once per second, and each tick moves SyncTimeout forward by
        ''' one.
        ''' </summary>
        Dim lTimer As New Timers.Timer(1000)
        ''' <summary>
        ''' Only logs the error; it does not set oSyncReady, so the wait still ends only on SyncEnd
        ''' or on timeout.
        ''' </summary>
        Private Sub oSync_OnError(ByVal Code As Integer, ByVal Description As String) Handles oSync.OnError
            If Description.Trim = "" Then
                LogMessage(SR.GetString(MsgSyncErrorNoDescription), LogMessageEnum.eError, True, False)
            Else
                LogMessage(SR.GetString(MsgSyncError) & Description, LogMessageEnum.eError, True, False)
            End If
        End Sub

        Private Sub oSync_Progress(ByVal State As Outlook.OlSyncState, ByVal Description As String, ByVal Value As Integer, ByVal Max As Integer) Handles oSync.Progress
            If Description.Length > 0 Then
                LogMessage(SR.GetString(MsgSyncProgress) & Description, LogMessageEnum.eNormal, gAutoLog, False)
            End If
        End Sub

        ''' <summary>
        ''' Runs on the timer's own thread while DoSync polls on the calling thread.
        ''' </summary>
        Private Sub TimerElapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
            SyncTimeout = SyncTimeout + 1
        End Sub

        ''' <summary>
        ''' Returns True when every sync object ends in time, including when oNs has none. It
        ''' returns False on the first timeout, without starting the remaining objects, or on any
        ''' exception.
        ''' </summary>
        Public Function DoSync() As Boolean
            Dim osy As Outlook.SyncObject
            Try
                AddHandler lTimer.Elapsed, AddressOf TimerElapsed
                For Each osy In oNs.SyncObjects
                    SyncTimeout = 0
                    oSyncReady = False
                    ' Assigning to the WithEvents field hooks SyncEnd, OnError and Progress to
                    ' this object before Start is called.
                    oSync = osy
                    oSync.Start()
                    lTimer.Start()
                    ' Each pass sleeps 100 ms and pumps messages with DoEvents so the COM events
                    ' can be delivered. Without the pumping, SyncEnd might not arrive until the
                    ' timeout.
                    While oSyncReady = False And SyncTimeout < maxSyncTimeout
                        System.Threading.Thread.Sleep(100)
                        Application.DoEvents()
                    End While
                    lTimer.Stop()
                    ' With the default of 60, a sync still running after the 60th tick ends here
                    ' with False, about a minute after Start.
                    If SyncTimeout >= maxSyncTimeout Then
                        LogMessage(SR.GetString(MsgSyncTimeout), LogMessageEnum.eError, True, False)
                        osy = Nothing
                        oSync = Nothing
                        Return False
                    End If
                Next
                osy = Nothing
                oSync = Nothing
                Return True
            Catch ex As Exception
                LogMessage(SR.GetString(MsgSyncException) & ex.Message, LogMessageEnum.eError, True, False)
                osy = Nothing
                oSync = Nothing
                Return False
            End Try
        End Function

        ''' <summary>
        ''' This is the only place oSyncReady becomes True, which ends the polling loop for the
        ''' current sync object.
        ''' </summary>
        Private Sub oSync_SyncEnd() Handles oSync.SyncEnd
            oSyncReady = True
        End Sub
    End Class

#End Region

End Module
