' Holds the main window's shared helpers and small data types. CheckWebUpdate checks for a newer
' build at most once a week: it downloads a one-line version file to the temp folder, compares it
' with the running version and records the check time in the registry. UpdateVariables renames a
' <name> token across the diagram nodes on frmMain and every workflow in gWorkflows. The two menu
' routines enable menu items from the current selection and focus, and myDocument tracks unsaved
' edits with an asterisk in the status label and window title. The remaining classes hold values
' for categories, property grids and trigger plugins; clsTrigger's log properties read and write
' module-level globals.
Imports System.ComponentModel
Imports JalraTec.modCommonAll

Partial Module modManagerCommon

#Region "Enumerations"
    ''' <summary>
    ''' Values start at 1, so a zero (default) value is not a named member.
    ''' </summary>
    Friend Enum UserDefType
        optLocal = 1
        optShared = 2
    End Enum
#End Region

#Region "MainMenuEvents"
    ''' <summary>
    ''' With bForce False the check is throttled to one per 7 days using the registry value
    ''' LastCheck; with bForce True it always checks and also reports when no update exists.
    ''' </summary>
    Friend Sub CheckWebUpdate(Optional ByVal bForce As Boolean = False)

        On Error GoTo exit_Routine

        Dim sLastCheck As Date
        If Not bForce Then
            ' Resume Next lets a missing key or an unreadable value fall through, leaving
            ' sLastCheck at its default date, which is far enough back to allow a check.
            On Error Resume Next
            Dim keyManager As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Manager", True)
            Dim objLastTime As Object = keyManager.GetValue("LastCheck")
            If Not IsNothing(keyManager) Then keyManager.Close()
            If Not objLastTime Is Nothing Then
                sLastCheck = CDate(objLastTime)
            Else
                ' On the first run the current time is stored, and the last check is treated as 10
                ' days ago, so 10 ≥ 7 and the check goes ahead right away.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Manager", "LastCheck", Date.Now.ToString)
                sLastCheck = (DateAdd(DateInterval.Day, -10, Date.Now))
            End If
            On Error GoTo exit_Routine

            If DateDiff(DateInterval.Day, sLastCheck, Date.Now) < 7 Then Exit Sub

        End If

        ' The message form is polled until it reports being shown, and DoEvents lets it paint
        ' before the blocking download starts.
        frmMessage.lbMessage.Text = "Checking for update..."
        frmMessage.Show()
        Do Until frmMessage.isShown
            System.Threading.Thread.Sleep(50)
            System.Windows.Forms.Application.DoEvents()
        Loop
        System.Threading.Thread.Sleep(250)

        ' Any leftover file from an earlier run is removed first, so the file read below can only
        ' be the one just downloaded.
        If System.IO.File.Exists(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then System.IO.File.Delete(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")
        My.Computer.Network.DownloadFile(gInfo.WebUpdateCheck, System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")

        Dim sArr() As String
        If System.IO.File.Exists(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then
            sArr = System.IO.File.ReadAllLines(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")
            If sArr.Length > 0 Then
                ' hier wordt de webupdate.dat eruit gehaald, worin de versie en url van de laatste manager staat.
                Dim sArr2() As String = sArr(0).Split("|")
                Dim sArr3() As String = sArr2(0).Split(":")
                gInfo.WebUpdateVersion = sArr3(1)
                sArr3 = Split(sArr2(1), "url:", , CompareMethod.Text)
                gInfo.WebUpdateUrl = sArr3(1)
                frmMessage.Close()

                ' Each version becomes major*10000 + minor*1000 + build*100, and any fourth part
                ' is ignored. For example, a running 2.1.0 gives 21000 and a remote 2.1.5 gives
                ' 21500, so the update dialog opens.
                Dim sArrI() As String = Application.ProductVersion.Split(".")
                Dim sArrW() As String = gInfo.WebUpdateVersion.Split(".")
                Dim iApp As Integer = CInt(sArrI(0)) * 10000 + CInt(sArrI(1)) * 1000 + CInt(sArrI(2)) * 100
                Dim iWeb As Integer = CInt(sArrW(0)) * 10000 + CInt(sArrW(1)) * 1000 + CInt(sArrW(2)) * 100

                If iWeb > iApp Then
                    frmWebUpdate.ShowDialog()
                ElseIf bForce Then
                    MessageBox.Show("There is no update available!", "No Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' LastCheck is only refreshed after a file was read and parsed, so a failed
                ' download leaves the weekly timer unchanged.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Manager", "LastCheck", Date.Now.ToString)
            End If
        End If

' Reached both on errors and after normal completion. Resume Next lets the close and the temp-file
' delete run even if the form is already closed or the file is gone.
exit_Routine:
        On Error Resume Next
        frmMessage.Close()
        If System.IO.File.Exists(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate") Then System.IO.File.Delete(System.IO.Path.GetTempPath() & gInfo.Company & "_" & gInfo.ProductNameShort & ".webupdate")

    End Sub


    ''' <summary>
    ''' Rewrites every "&lt;strOldName&gt;" token to "&lt;strNewName&gt;", first in the CommandData
    ''' of the diagram's icon nodes and then in each stored workflow's command data and four
    ''' path/filter fields.
    ''' </summary>
    Friend Sub UpdateVariables(ByVal strOldName As String, ByVal strNewName As String, ByVal varType As UserDefType)
        On Error GoTo exit_Routine
        ' Empty names leave everything untouched.
        If strOldName = "" Or strNewName = "" Then
            Exit Sub
        End If
        ' Renaming to the same name would still match after each pass, so the Do Until loops below
        ' would never end; this exit prevents that.
        If strOldName = strNewName Then Exit Sub

        Dim i As Integer
        Dim oCommand As Object

        Dim oNewWorkflow As New clsWorkflow
        For Each oCommand In frmMain.diaWorkflow.Nodes
            If TypeOf oCommand Is IconNode Then
                ' The "root" node carries no command data to rewrite.
                If oCommand.Command <> "root" Then
                    ' The inner Replace cuts the whole text, over all its lines, down to the matched
                    ' "<old>" token. The outer Replace then uses that token as a pattern to swap
                    ' every occurrence.
                    ' The loop repeats until no match is left.
                    Do Until Not Text.RegularExpressions.Regex.IsMatch(oCommand.CommandData, ".*(<" & strOldName & ">).*")
                        oCommand.CommandData = System.Text.RegularExpressions.Regex.Replace(oCommand.CommandData, System.Text.RegularExpressions.Regex.Replace(oCommand.CommandData, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
                    Loop
                End If
            End If
        Next

        ' For example, renaming Cust to Client turns a ScanDirectory of "<Cust>\<Cust>.pdf" into
        ' "<Client>\<Client>.pdf" in a single pass, because the outer Replace swaps all
        ' occurrences of the extracted token.
        For Each oNewWorkflow In gWorkflows
            ' Commands is indexed from 1 to CommandsCounter inclusive.
            For i = 1 To oNewWorkflow.CommandsCounter
                Do Until Not Text.RegularExpressions.Regex.IsMatch(oNewWorkflow.Commands(i).Data, ".*(<" & strOldName & ">).*")
                    oNewWorkflow.Commands(i).Data = System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.Commands(i).Data, System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.Commands(i).Data, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
                Loop
            Next
            Do Until Not Text.RegularExpressions.Regex.IsMatch(oNewWorkflow.ScanDirectory, ".*(<" & strOldName & ">).*")
                oNewWorkflow.ScanDirectory = System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.ScanDirectory, System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.ScanDirectory, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
            Loop
            Do Until Not Text.RegularExpressions.Regex.IsMatch(oNewWorkflow.InputFilter, ".*(<" & strOldName & ">).*")
                oNewWorkflow.InputFilter = System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.InputFilter, System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.InputFilter, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
            Loop
            Do Until Not Text.RegularExpressions.Regex.IsMatch(oNewWorkflow.RejectFilter, ".*(<" & strOldName & ">).*")
                oNewWorkflow.RejectFilter = System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.RejectFilter, System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.RejectFilter, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
            Loop
            Do Until Not Text.RegularExpressions.Regex.IsMatch(oNewWorkflow.RejectedDirectory, ".*(<" & strOldName & ">).*")
                oNewWorkflow.RejectedDirectory = System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.RejectedDirectory, System.Text.RegularExpressions.Regex.Replace(oNewWorkflow.RejectedDirectory, ".*(<" & strOldName & ">).*", "$1", System.Text.RegularExpressions.RegexOptions.Singleline), "<" & strNewName & ">")
            Loop
        Next

        Exit Sub
' Any error stops the rename partway, so items processed before it keep the new name.
exit_Routine:
        MessageBox.Show(Err.Description, "UpdateVariables", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


    ''' <summary>
    ''' Zero selected workflows disables Delete, Duplicate and Rename. Several selected enables only
    ''' Delete. Exactly one enables all three.
    ''' </summary>
    Friend Sub UpdateWorkflowsMenu()
        On Error GoTo exit_Routine
        If frmMain.lbWorkflows.SelectedItems.Count = 0 Then
            frmMain.mnuWorkflowsDelete.Enabled = False
            frmMain.mnuWorkflowsDuplicate.Enabled = False
            frmMain.mnuWorkflowsRename.Enabled = False
        ElseIf frmMain.lbWorkflows.SelectedItems.Count > 1 Then
            frmMain.mnuWorkflowsDelete.Enabled = True
            frmMain.mnuWorkflowsDuplicate.Enabled = False
            frmMain.mnuWorkflowsRename.Enabled = False
        Else
            frmMain.mnuWorkflowsDelete.Enabled = True
            frmMain.mnuWorkflowsDuplicate.Enabled = True
            frmMain.mnuWorkflowsRename.Enabled = True
        End If
        ' An empty gWorkflows list overrides the selection result and turns off every workflow
        ' action, including Delete All.
        If gWorkflows.Count > 0 Then
            frmMain.mnuWorkflowsDeleteAllWorkflows.Enabled = True
        Else
            frmMain.mnuWorkflowsDeleteAllWorkflows.Enabled = False
            frmMain.mnuWorkflowsDelete.Enabled = False
            frmMain.mnuWorkflowsDuplicate.Enabled = False
            frmMain.mnuWorkflowsRename.Enabled = False
        End If
        Exit Sub
exit_Routine:
        MessageBox.Show(Err.Description, "UpdateWorkflowsMenu", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


    ''' <summary>
    ''' Edit actions apply only while the diagram view has focus; otherwise all five items are
    ''' disabled.
    ''' </summary>
    Friend Sub UpdateEditMenu()
        On Error GoTo exit_Routine
        If frmMain.dvWorkflow.Focused Then
            ' Redo is only switched off here. When the undo history has entries, Redo keeps
            ' whatever state it already had.
            If frmMain.diaWorkflow.UndoManager.History.Commands.Count > 0 Then
                frmMain.mnuEditUndo.Enabled = True
            Else
                frmMain.mnuEditUndo.Enabled = False
                frmMain.mnuEditRedo.Enabled = False
            End If
            If frmMain.diaWorkflow.Selection.Items.Count > 0 Then
                frmMain.mnuEditCopy.Enabled = True
                frmMain.mnuEditCut.Enabled = True
            Else
                frmMain.mnuEditCopy.Enabled = False
                frmMain.mnuEditCut.Enabled = False
            End If
            ' Paste follows the form's bPaste flag instead of the diagram selection.
            frmMain.mnuEditPaste.Enabled = frmMain.bPaste
        Else
            frmMain.mnuEditUndo.Enabled = False
            frmMain.mnuEditRedo.Enabled = False
            frmMain.mnuEditCopy.Enabled = False
            frmMain.mnuEditCut.Enabled = False
            frmMain.mnuEditPaste.Enabled = False
        End If
        Exit Sub
exit_Routine:
        MessageBox.Show(Err.Description, "UpdateEditMenu", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#End Region

    ''' <summary>
    ''' A plain value holder pairing a category key and display name with small and large icons.
    ''' </summary>
    Friend Class clsCategory
        Dim lCategoryName As String = ""
        Dim lIconSmall As System.Drawing.Image
        Dim lIconLarge As System.Drawing.Image
        Dim lMyKey As String = ""

        Property MyKey() As String
            Get
                Return lMyKey
            End Get
            Set(ByVal Value As String)
                lMyKey = Value
            End Set
        End Property

        Property IconSmall() As System.Drawing.Image
            Get
                Return lIconSmall
            End Get
            Set(ByVal Value As System.Drawing.Image)
                lIconSmall = Value
            End Set
        End Property

        Property IconLarge() As System.Drawing.Image
            Get
                Return lIconLarge
            End Get
            Set(ByVal Value As System.Drawing.Image)
                lIconLarge = Value
            End Set
        End Property

        Property CategoryName() As String
            Get
                Return lCategoryName
            End Get
            Set(ByVal Value As String)
                lCategoryName = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tracks unsaved changes by adding an asterisk to the status label and the main window title.
    ''' Both texts must be non-empty, because the checks read their last character with Substring.
    ''' </summary>
    Public Class myDocument
        Private lChanged As Boolean = False

        Friend Sub Changed()
            ' Changes are only marked while Save is enabled, so with Save disabled the flag stays
            ' False.
            If frmMain.mnuFileSave.Enabled = True Then
                ' The suffix checks stop repeated calls from stacking several asterisks.
                If Not frmMain.tsMainLabel.Text.Substring(frmMain.tsMainLabel.Text.Length - 1, 1) = "*" Then
                    frmMain.tsMainLabel.Text &= "*"
                End If
                If Not frmMain.Text.Substring(frmMain.Text.Length - 1, 1) = "*" Then
                    ' The title gets " *" (space plus asterisk), while the label gets only "*".
                    ' Reset relies on this difference.
                    frmMain.Text &= " *"
                End If
                lChanged = True
            End If
        End Sub
        Friend Sub Reset()
            If frmMain.tsMainLabel.Text.Substring(frmMain.tsMainLabel.Text.Length - 1, 1) = "*" Then
                ' Removes one character from the label, matching the single "*" added by Changed.
                frmMain.tsMainLabel.Text = frmMain.tsMainLabel.Text.Substring(0, frmMain.tsMainLabel.Text.Length - 1)
            End If
            If frmMain.Text.Substring(frmMain.Text.Length - 1, 1) = "*" Then
                ' Removes two characters from the title, dropping both the asterisk and the space
                ' before it.
                frmMain.Text = frmMain.Text.Substring(0, frmMain.Text.Length - 2)
            End If
            lChanged = False
        End Sub
        Friend ReadOnly Property isChanged() As Boolean
            Get
                Return lChanged
            End Get
        End Property
    End Class

#Region "Plugins"
    ''' <summary>
    ''' Wraps a command's settings for a property grid. The Category and Description attributes
    ''' group the entry under "Properties" and supply its help text.
    ''' </summary>
    Friend Class CommandProps
        Private _Settings As String()

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The settings of the command.")> _
        Property Settings() As String()
            Get
                Return _Settings
            End Get
            Set(ByVal Value As String())
                _Settings = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The trigger equivalent of CommandProps, with the same single Settings array and the same
    ''' grid attributes.
    ''' </summary>
    Friend Class TriggerProps
        Private _Settings As String()

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The settings of the trigger.")> _
        Property Settings() As String()
            Get
                Return _Settings
            End Get
            Set(ByVal Value As String())
                _Settings = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Property-grid model for a comment box. Unset enum fields start at their first members, Left,
    ''' Top and Blue, because those equal zero.
    ''' </summary>
    Friend Class CommentProps
        Private _Text As String()
        Private _Horizontal As enumHorizontal
        Private _Vertical As enumVertical
        Private _Color As enumColor

        ''' <summary>
        ''' Member order sets the underlying values: Top is 0, Bottom is 1 and Center is 2.
        ''' </summary>
        Friend Enum enumVertical
            Top
            Bottom
            Center
        End Enum
        Friend Enum enumHorizontal
            Left
            Right
            Center
        End Enum
        ''' <summary>
        ''' Blue through Yellow take the values 0 to 4 in the order listed.
        ''' </summary>
        Friend Enum enumColor
            Blue
            Gray
            Green
            Red
            Yellow
        End Enum

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The text of the commentbox.")> _
        Property Text() As String()
            Get
                Return _Text
            End Get
            Set(ByVal Value As String())
                _Text = Value
            End Set
        End Property

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The horizontal alignment of the text.")> _
        Property TextAlignHorizontal() As enumHorizontal
            Get
                Return _Horizontal
            End Get
            Set(ByVal Value As enumHorizontal)
                _Horizontal = Value
            End Set
        End Property

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The vertical alignment of the text.")> _
        Property TextAlignVertical() As enumVertical
            Get
                Return _Vertical
            End Get
            Set(ByVal Value As enumVertical)
                _Vertical = Value
            End Set
        End Property

        <CategoryAttribute("Properties"), _
        DescriptionAttribute("The color of the commentbox.")> _
        Property Color() As enumColor
            Get
                Return _Color
            End Get
            Set(ByVal Value As enumColor)
                _Color = Value
            End Set
        End Property

    End Class
#End Region

    ''' <summary>
    ''' ComVisible(False) keeps this class out of COM type exposure. Apart from the two log
    ''' properties, it holds one trigger plugin's metadata, images and loaded object.
    ''' </summary>
    <System.Runtime.InteropServices.ComVisible(False)> _
    Friend Class clsTrigger
        Dim lSource As String = ""
        Dim lName As String = ""
        Dim lcomClass As Object
        Dim lVersion As String = ""
        Dim lInfo As String = ""
        Dim lAuthor As String = ""
        Dim lImageSmall As System.Drawing.Image
        Dim lImageLarge As System.Drawing.Image
        Dim lRegistered As Boolean = False

        Property Registered() As Boolean
            Get
                Return lRegistered
            End Get
            Set(ByVal Value As Boolean)
                lRegistered = Value
            End Set
        End Property

        Property TriggerImageSmall() As System.Drawing.Image
            Get
                Return lImageSmall
            End Get
            Set(ByVal Value As System.Drawing.Image)
                lImageSmall = Value
            End Set
        End Property

        Property TriggerImageLarge() As System.Drawing.Image
            Get
                Return lImageLarge
            End Get
            Set(ByVal Value As System.Drawing.Image)
                lImageLarge = Value
            End Set
        End Property

        ''' <summary>
        ''' Reads and writes the global gLastLogString instead of a field, so every clsTrigger
        ''' instance sees the same last log string.
        ''' </summary>
        Property LastLogString() As String
            Get
                Return gLastLogString
            End Get
            Set(ByVal Value As String)
                gLastLogString = Value
            End Set
        End Property

        ''' <summary>
        ''' Backed by the global gLogTime, so setting it on one trigger changes the value seen by
        ''' all of them.
        ''' </summary>
        Property LastLogtime() As Integer
            Get
                Return gLogTime
            End Get
            Set(ByVal Value As Integer)
                gLogTime = Value
            End Set
        End Property

        Property Author() As String
            Get
                Return lAuthor
            End Get
            Set(ByVal Value As String)
                lAuthor = Value
            End Set
        End Property

        Property Info() As String
            Get
                Return lInfo
            End Get
            Set(ByVal Value As String)
                lInfo = Value
            End Set
        End Property

        Property Version() As String
            Get
                Return lVersion
            End Get
            Set(ByVal Value As String)
                lVersion = Value
            End Set
        End Property

        ''' <summary>
        ''' Typed as Object, so the plugin instance stored here is called late-bound by whoever
        ''' reads it.
        ''' </summary>
        Property Control() As Object
            Get
                Return lcomClass
            End Get
            Set(ByVal Value As Object)
                lcomClass = Value
            End Set
        End Property

        Property Name() As String
            Get
                Return lName
            End Get
            Set(ByVal value As String)
                lName = value
            End Set
        End Property
    End Class

End Module
