' Static helpers that each take their target as Object, cast it with DirectCast to one concrete
' type, and then read, write or invoke a single member. This lets callers set up and drive this
' form's controls without typed references. Getters for the form's fields, and for Krypton Values
' or palette objects, return Object so their result can be passed straight into a matching setter,
' for example GetButtonValues into SetButtonValuesText or GetInputContent into
' SetInputContentFont. A second group reads settings from a clsWorkflow object, compares, trims or
' joins strings, and shows message boxes or drop-downs. No helper keeps state; a target of the
' wrong type throws InvalidCastException, and a Nothing target throws NullReferenceException when
' its member is used.
Partial Public Class frmTriggerHotfolder
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' o must be a String or Nothing; DirectCast never calls ToString, so a boxed number or other
    ''' object fails the cast instead of being turned into text.
    ''' </summary>
    Friend Shared Sub SetControlName(ByVal e As Object, ByVal o As Object)
        DirectCast(e, System.Windows.Forms.Control).Name = DirectCast(o, String)
    End Sub

    ''' <summary>
    ''' WinForms rejects a negative TabIndex with ArgumentOutOfRangeException; among siblings, lower
    ''' values receive focus first when tabbing.
    ''' </summary>
    Friend Shared Sub SetControlTabIndex(ByVal e As Object, ByVal o As Integer)
        DirectCast(e, System.Windows.Forms.Control).TabIndex = o
    End Sub

    ''' <summary>
    ''' GetObject returns Nothing when no resource has the given name, so an image setter fed from
    ''' here receives Nothing rather than an exception; the key o must be a String.
    ''' </summary>
    Friend Shared Function GetResourceObject(ByVal e As Object, ByVal o As Object) As Object
        Return DirectCast(e, System.Resources.ResourceManager).GetObject(DirectCast(o, String))
    End Function

    ''' <summary>
    ''' Each form-field getter like this one hands back the control as Object, ready for the generic
    ''' Control setters below or for a type-specific getter such as GetButtonValues.
    ''' </summary>
    Friend Shared Function GetCmdREReject(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmdREReject
    End Function

    ''' <summary>
    ''' The target must be a KryptonButton itself; any other Control fails the cast even though it
    ''' has a similar style property.
    ''' </summary>
    Friend Shared Sub SetButtonStyle(ByVal e As Object, ByVal o As ComponentFactory.Krypton.Toolkit.ButtonStyle)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonButton).ButtonStyle = o
    End Sub

    Friend Shared Function GetKryptonNavigator6(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).KryptonNavigator6
    End Function

    ''' <summary>
    ''' Only a NavigatorGroup is accepted here, so passing the KryptonNavigator itself, rather than
    ''' its group object, fails the cast.
    ''' </summary>
    Friend Shared Sub SetGroupBorderStyle(ByVal e As Object, ByVal o As ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        DirectCast(e, ComponentFactory.Krypton.Navigator.NavigatorGroup).GroupBorderStyle = o
    End Sub

    ''' <summary>
    ''' Returns the navigator's header object untyped; the caller must cast it, or pass it to a
    ''' helper that casts it, before setting anything on it.
    ''' </summary>
    Friend Shared Function GetNavigatorHeader(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Navigator.KryptonNavigator).Header
    End Function

    ''' <summary>
    ''' If the control's current Size is smaller than the new MinimumSize, WinForms enlarges the
    ''' control to meet it.
    ''' </summary>
    Friend Shared Sub SetControlMinimumSize(ByVal e As Object, ByVal o As System.Drawing.Size)
        DirectCast(e, System.Windows.Forms.Control).MinimumSize = o
    End Sub

    ''' <summary>
    ''' Unlike SetControlSize, which accepts any Control, this helper only accepts a KryptonPage.
    ''' </summary>
    Friend Shared Sub SetPageSize(ByVal e As Object, ByVal o As System.Drawing.Size)
        DirectCast(e, ComponentFactory.Krypton.Navigator.KryptonPage).Size = o
    End Sub

    ''' <summary>
    ''' The returned object works with SetLabelValuesText only when it is a LabelValues, because
    ''' that setter casts to exactly that type.
    ''' </summary>
    Friend Shared Function GetRadioButtonValues(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Values
    End Function

    ''' <summary>
    ''' A Nothing o assigns Nothing as the text; any non-String value fails the cast.
    ''' </summary>
    Friend Shared Sub SetLabelValuesText(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.LabelValues).Text = DirectCast(o, String)
    End Sub

    ''' <summary>
    ''' This getter and the four that follow return the sort-order radio buttons, which
    ''' SetRadioButtonChecked and GetRadioButtonChecked then write and read.
    ''' </summary>
    Friend Shared Function GetOptSortZA(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optSortZA
    End Function

    Friend Shared Function GetOptSortAZ(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optSortAZ
    End Function

    Friend Shared Function GetOptSortSmallesFirst(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optSortSmallesFirst
    End Function

    Friend Shared Function GetOptSortNewestFirst(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optSortNewestFirst
    End Function

    Friend Shared Function GetOptSortOldestFirst(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optSortOldestFirst
    End Function

    Friend Shared Function GetGrReject(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).grReject
    End Function

    ''' <summary>
    ''' The returned object is what SetButtonValuesImage and SetButtonValuesText expect, since both
    ''' cast it to ButtonValues.
    ''' </summary>
    Friend Shared Function GetButtonValues(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonButton).Values
    End Function

    ''' <summary>
    ''' o usually comes from GetResourceObject; a resource that is not an Image fails the cast,
    ''' while a missing one arrives here as Nothing.
    ''' </summary>
    Friend Shared Sub SetButtonValuesImage(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.ButtonValues).Image = DirectCast(o, System.Drawing.Image)
    End Sub

    Friend Shared Function GetTxtRejectDir(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).txtRejectDir
    End Function

    ''' <summary>
    ''' Control.BackColor throws ArgumentException for Transparent unless the control supports
    ''' transparent backgrounds, so this value suits SetControlBackColor only on such controls.
    ''' </summary>
    Friend Shared Function GetTransparentColor() As System.Drawing.Color
        Return System.Drawing.Color.Transparent
    End Function

    Friend Shared Function GetPicRejectMove(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).picRejectMove
    End Function

    ''' <summary>
    ''' Location is measured in the parent's client coordinates, so (0, 0) is the parent's top-left
    ''' inner corner.
    ''' </summary>
    Friend Shared Sub SetControlLocation(ByVal e As Object, ByVal o As System.Drawing.Point)
        DirectCast(e, System.Windows.Forms.Control).Location = o
    End Sub

    ''' <summary>
    ''' Margin only changes placement inside layout containers that honour it, such as
    ''' FlowLayoutPanel or TableLayoutPanel.
    ''' </summary>
    Friend Shared Sub SetControlMargin(ByVal e As Object, ByVal o As System.Windows.Forms.Padding)
        DirectCast(e, System.Windows.Forms.Control).Margin = o
    End Sub

    Friend Shared Function GetKryptonLabel22(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).KryptonLabel22
    End Function

    Friend Shared Sub SetControlSize(ByVal e As Object, ByVal o As System.Drawing.Size)
        DirectCast(e, System.Windows.Forms.Control).Size = o
    End Sub

    Friend Shared Function GetOptRejectSkip(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optRejectSkip
    End Function

    Friend Shared Function GetTxtRejectFilter(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).txtRejectFilter
    End Function

    ''' <summary>
    ''' e must be the triple-redirect palette object; the returned content object is what
    ''' SetInputContentFont casts to PaletteInputControlContentStates.
    ''' </summary>
    Friend Shared Function GetInputContent(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.PaletteInputControlTripleRedirect).Content
    End Function

    Friend Shared Sub SetInputContentFont(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.PaletteInputControlContentStates).Font = DirectCast(o, System.Drawing.Font)
    End Sub

    Friend Shared Function GetPicFilterReject(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).picFilterReject
    End Function

    Friend Shared Sub SetPictureBoxTabStop(ByVal e As Object, ByVal o As Boolean)
        DirectCast(e, System.Windows.Forms.PictureBox).TabStop = o
    End Sub

    Friend Shared Function GetLabelValues(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonLabel).Values
    End Function

    ''' <summary>
    ''' Accepts the Object result of GetResourceObject directly; Nothing assigns no image, and any
    ''' non-Image object fails the cast.
    ''' </summary>
    Friend Shared Sub SetPictureBoxImage(ByVal e As Object, ByVal o As Object)
        DirectCast(e, System.Windows.Forms.PictureBox).Image = DirectCast(o, System.Drawing.Image)
    End Sub

    ''' <summary>
    ''' SizeMode decides how the image set through SetPictureBoxImage is fitted into the picture box
    ''' bounds.
    ''' </summary>
    Friend Shared Sub SetPictureBoxSizeMode(ByVal e As Object, ByVal o As System.Windows.Forms.PictureBoxSizeMode)
        DirectCast(e, System.Windows.Forms.PictureBox).SizeMode = o
    End Sub

    Friend Shared Sub SetPictureBoxTabIndex(ByVal e As Object, ByVal o As Integer)
        DirectCast(e, System.Windows.Forms.PictureBox).TabIndex = o
    End Sub

    Friend Shared Function GetKryptonLabel7(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).KryptonLabel7
    End Function

    Friend Shared Sub SetControlBackColor(ByVal e As Object, ByVal o As System.Drawing.Color)
        DirectCast(e, System.Windows.Forms.Control).BackColor = o
    End Sub

    Friend Shared Function GetOptArchiveOn(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).optArchiveOn
    End Function

    Friend Shared Function GetKryptonGroup2(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).KryptonGroup2
    End Function

    Friend Shared Function GetChkUseArchiveBit(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).chkUseArchiveBit
    End Function

    Friend Shared Function GetChkSingleFileHandling(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).chkSingleFileHandling
    End Function

    Friend Shared Function GetChkDirTrigger(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).chkDirTrigger
    End Function

    ''' <summary>
    ''' The returned object is the check box's Values, suitable for SetLabelValuesText only when it
    ''' is a LabelValues.
    ''' </summary>
    Friend Shared Function GetCheckBoxValues(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Values
    End Function

    Friend Shared Function GetCmdHotfolderRemove(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmdHotfolderRemove
    End Function

    Friend Shared Sub SetButtonValuesText(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.ButtonValues).Text = DirectCast(o, String)
    End Sub

    Friend Shared Function GetCmdHotfolderAdd(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmdHotfolderAdd
    End Function

    Friend Shared Sub SetButtonAutoSize(ByVal e As Object, ByVal o As Boolean)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonButton).AutoSize = o
    End Sub

    Friend Shared Function GetTxtStabletimer(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).txtStabletimer
    End Function

    Friend Shared Sub SetTextBoxTextAlign(ByVal e As Object, ByVal o As System.Windows.Forms.HorizontalAlignment)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).TextAlign = o
    End Sub

    Friend Shared Function GetPicPopupStabletimer(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).picPopupStabletimer
    End Function

    Friend Shared Function GetKryptonLabel5(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).KryptonLabel5
    End Function

    Friend Shared Function GetCmbHotfolder(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmbHotfolder
    End Function

    Friend Shared Function GetCmdCancel(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmdCancel
    End Function

    ''' <summary>
    ''' Anchored edges keep a fixed distance from the parent's matching edges on resize, so
    ''' anchoring both Left and Right stretches the control.
    ''' </summary>
    Friend Shared Sub SetControlAnchor(ByVal e As Object, ByVal o As System.Windows.Forms.AnchorStyles)
        DirectCast(e, System.Windows.Forms.Control).Anchor = o
    End Sub

    Friend Shared Function GetCmdOk(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmdOk
    End Function

    Friend Shared Function GetCmStabletimer(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).cmStabletimer
    End Function

    ''' <summary>
    ''' ToolStripItem does not derive from Control, so menu items need this helper and
    ''' SetToolStripItemSize instead of the Control setters.
    ''' </summary>
    Friend Shared Sub SetToolStripItemText(ByVal e As Object, ByVal o As Object)
        DirectCast(e, System.Windows.Forms.ToolStripItem).Text = DirectCast(o, String)
    End Sub

    Friend Shared Sub SetToolStripItemSize(ByVal e As Object, ByVal o As System.Drawing.Size)
        DirectCast(e, System.Windows.Forms.ToolStripItem).Size = o
    End Sub

    ''' <summary>
    ''' EndInit must follow a matching BeginInit on the same component to finish its batched
    ''' initialization; an object that does not implement ISupportInitialize fails the cast.
    ''' </summary>
    Friend Shared Sub EndInitialize(ByVal e As Object)
        DirectCast(e, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Must follow an earlier SuspendLayout; passing True runs the pending layout at once, while
    ''' False only lifts the suspension and leaves the layout for the next pass.
    ''' </summary>
    Friend Shared Sub ResumeControlLayout(ByVal e As Object, ByVal o As Boolean)
        DirectCast(e, System.Windows.Forms.Control).ResumeLayout(o)
    End Sub

    Friend Shared Function GetGrArchive(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).grArchive
    End Function

    ''' <summary>
    ''' RemoveHandler detaches only a delegate equal to one already attached, meaning the same
    ''' method on the same target; any other delegate is silently ignored.
    ''' </summary>
    Friend Shared Sub RemoveMouseDownHandler(ByVal e As Object, ByVal o As Object)
        RemoveHandler DirectCast(e, System.Windows.Forms.Control).MouseDown, DirectCast(o, System.Windows.Forms.MouseEventHandler)
    End Sub

    Friend Shared Sub RemoveClickHandler(ByVal e As Object, ByVal o As Object)
        RemoveHandler DirectCast(e, System.Windows.Forms.Control).Click, DirectCast(o, System.EventHandler)
    End Sub

    ''' <summary>
    ''' AddHandler does not check for duplicates, so attaching the same delegate twice runs the
    ''' handler twice per click; detach first with RemoveClickHandler when re-wiring.
    ''' </summary>
    Friend Shared Sub AddClickHandler(ByVal e As Object, ByVal o As Object)
        AddHandler DirectCast(e, System.Windows.Forms.Control).Click, DirectCast(o, System.EventHandler)
    End Sub

    ''' <summary>
    ''' A ToolStripItem has its own Click event, separate from Control.Click, so AddClickHandler
    ''' cannot be used for menu items.
    ''' </summary>
    Friend Shared Sub AddToolStripItemClickHandler(ByVal e As Object, ByVal o As Object)
        AddHandler DirectCast(e, System.Windows.Forms.ToolStripItem).Click, DirectCast(o, System.EventHandler)
    End Sub

    ''' <summary>
    ''' e must be a clsWorkflow; the setting comes back as a Long with no conversion applied.
    ''' </summary>
    Friend Shared Function GetStableTimer(ByVal e As Object) As Long
        Return DirectCast(e, clsWorkflow).StableTimer
    End Function

    ''' <summary>
    ''' s picks case-insensitive Text or ordinal Binary comparison; StrComp returns -1, 0 or 1 and
    ''' treats Nothing as an empty string. For example, "abc" against "ABC" gives 0 when s is True
    ''' but 1 when s is False, because 'a' (97) sorts after 'A' (65).
    ''' </summary>
    Friend Shared Function CompareStrings(ByVal e As Object, ByVal o As Object, ByVal s As Boolean) As Integer
        If s Then
            Return StrComp(DirectCast(e, String), DirectCast(o, String), CompareMethod.Text)
        Else
            Return StrComp(DirectCast(e, String), DirectCast(o, String), CompareMethod.Binary)
        End If
    End Function

    Friend Shared Sub SetComboBoxBackColor(ByVal e As Object, ByVal o As System.Drawing.Color)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonComboBox).BackColor = o
    End Sub

    Friend Shared Sub SetTextBoxText(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text = DirectCast(o, String)
    End Sub

    Friend Shared Sub SetRadioButtonChecked(ByVal e As Object, ByVal o As Boolean)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked = o
    End Sub

    ''' <summary>
    ''' Returns the workflow's sort setting as the modCommonAll.enumFileOrder type, ready for
    ''' choosing which sort radio button to check.
    ''' </summary>
    Friend Shared Function GetFileSortOrder(ByVal e As Object) As modCommonAll.enumFileOrder
        Return DirectCast(e, clsWorkflow).FileSortOrder
    End Function

    ''' <summary>
    ''' Both filter getters return Object, so callers must pass the result through String-casting
    ''' helpers such as TrimString or GetStringLength; a non-String value fails there.
    ''' </summary>
    Friend Shared Function GetDOSfilter(ByVal e As Object) As Object
        Return DirectCast(e, clsWorkflow).DOSfilter
    End Function

    Friend Shared Function GetInputFilter(ByVal e As Object) As Object
        Return DirectCast(e, clsWorkflow).InputFilter
    End Function

    ''' <summary>
    ''' e is the message text and o the caption; the call blocks until the box closes and returns
    ''' the pressed button, e.g. DialogResult.Yes for a YesNo box.
    ''' </summary>
    Friend Shared Function ShowMessageBox(ByVal e As Object, ByVal o As Object, ByVal s As System.Windows.Forms.MessageBoxButtons, ByVal w As System.Windows.Forms.MessageBoxIcon) As System.Windows.Forms.DialogResult
        Return System.Windows.Forms.MessageBox.Show(DirectCast(e, String), DirectCast(o, String), s, w)
    End Function

    ''' <summary>
    ''' Unlike VB's Len, this throws NullReferenceException for Nothing instead of returning 0.
    ''' </summary>
    Friend Shared Function GetStringLength(ByVal e As Object) As Integer
        Return DirectCast(e, String).Length
    End Function

    Friend Shared Function GetCheckBoxChecked(ByVal e As Object) As Boolean
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked
    End Function

    Friend Shared Function GetIncludeSubdir(ByVal e As Object) As Boolean
        Return DirectCast(e, clsWorkflow).IncludeSubdir
    End Function

    Friend Shared Function GetChkIncludeHidden(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).chkIncludeHidden
    End Function

    Friend Shared Function GetIncludeHiddenFiles(ByVal e As Object) As Boolean
        Return DirectCast(e, clsWorkflow).IncludeHiddenFiles
    End Function

    Friend Shared Sub SetUseArchiveBit(ByVal e As Object, ByVal value As Boolean)
        DirectCast(e, clsWorkflow).UseArchiveBit = value
    End Sub

    ''' <summary>
    ''' The &amp; operator treats Nothing as an empty string, so joining "ab" with Nothing yields
    ''' "ab" rather than an exception.
    ''' </summary>
    Friend Shared Function ConcatStrings(ByVal e As Object, ByVal o As Object) As Object
        Return DirectCast(e, String) & DirectCast(o, String)
    End Function

    Friend Shared Function GetDirectoryTrigger(ByVal e As Object) As Boolean
        Return DirectCast(e, clsWorkflow).DirectoryTrigger
    End Function

    Friend Shared Function GetTxtFilter(ByVal e As Object) As Object
        Return DirectCast(e, frmTriggerHotfolder).txtFilter
    End Function

    Friend Shared Function GetRadioButtonChecked(ByVal e As Object) As Boolean
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked
    End Function

    ''' <summary>
    ''' Removes leading and trailing whitespace, so "  *.pdf " becomes "*.pdf"; a Nothing string
    ''' throws NullReferenceException.
    ''' </summary>
    Friend Shared Function TrimString(ByVal e As Object) As Object
        Return DirectCast(e, String).Trim()
    End Function

    Friend Shared Function GetComboBoxItems(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Items
    End Function

    ''' <summary>
    ''' e must be the items collection returned by GetComboBoxItems; an index below 0 or at or above
    ''' Count throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend Shared Function GetComboBoxItem(ByVal e As Object, ByVal o As Integer) As Object
        Return DirectCast(e, System.Windows.Forms.ComboBox.ObjectCollection)(o)
    End Function

    ''' <summary>
    ''' Reads a field of a frmEditFilter instance, not of this form; such an instance can be taken
    ''' from the collection returned by GetMyForms.
    ''' </summary>
    Friend Shared Function GetEditFilterTextBox(ByVal e As Object) As Object
        Return DirectCast(e, frmEditFilter).txtFilter
    End Function

    ''' <summary>
    ''' My.Forms creates a form's default instance on first access and creates a new one if the
    ''' earlier instance was disposed.
    ''' </summary>
    Friend Shared Function GetMyForms() As Object
        Return My.Forms
    End Function

    Friend Shared Function GetTextBoxText(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    ''' <summary>
    ''' The point s is in the client coordinates of control o, so (0, 0) opens the drop-down at that
    ''' control's top-left corner.
    ''' </summary>
    Friend Shared Sub ShowDropDown(ByVal e As Object, ByVal o As Object, ByVal s As System.Drawing.Point)
        DirectCast(e, System.Windows.Forms.ToolStripDropDown).Show(DirectCast(o, System.Windows.Forms.Control), s)
    End Sub

    ''' <summary>
    ''' The menu comes back as Object; passing it to ShowDropDown works only if it is a
    ''' ToolStripDropDown.
    ''' </summary>
    Friend Shared Function GetManagerContextPopupMenu() As Object
        Return modManagerCommon.ManagerContextPopupMenu()
    End Function

End Class
