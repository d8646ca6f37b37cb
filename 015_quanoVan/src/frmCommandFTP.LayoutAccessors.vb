' Shared helpers on frmCommandFTP take loosely typed Object arguments and cast each one with
' DirectCast to a concrete Windows Forms or Krypton type. Each helper then does one thing: read
' one field of the form, set one property, attach or detach one event handler, or call one method.
' The getters return a control of the given form as Object, and a caller can pass that result to
' the setters, so one control moves through several setters without being typed at the call site.
' Every member carries NoInlining, which keeps each one a separate call instead of letting the JIT
' fold it into its callers. A wrong runtime type throws InvalidCastException at the cast, and a
' Nothing target throws NullReferenceException at the member access.
Imports System.Runtime.CompilerServices

Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Casts to Control rather than to a Krypton type, so any control, or the form itself, is
    ''' accepted as the target.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlText(ByVal ctl As Object, ByVal value As Object)
        ' DirectCast to String lets Nothing through unchanged. Any non-String value, such as a number,
        ' throws instead of being converted.
        DirectCast(ctl, System.Windows.Forms.Control).Text = DirectCast(value, String)
    End Sub

    ''' <summary>
    ''' Reads the field from the instance passed in rather than from a default form instance, so
    ''' with two of these dialogs open each call returns the control of the dialog it was given.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageFTPserver(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).pageFTPserver
    End Function

    ''' <summary>
    ''' The result is typed Object. To use it as a PictureBox, the caller casts it back or passes it
    ''' to a helper such as SetPictureBoxTabStop, which does the cast itself.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicHostname(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picHostname
    End Function

    ''' <summary>
    ''' Size is a structure, so the caller's value is copied into the page, and later changes to the
    ''' caller's variable do not reach the page.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageSize(ByVal page As Object, ByVal value As System.Drawing.Size)
        DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).Size = value
    End Sub

    ''' <summary>
    ''' Casts to PictureBox rather than Control, so any other control throws InvalidCastException
    ''' even though Control also has TabStop. False keeps the picture box out of the Tab-key focus
    ''' order.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabStop(ByVal pic As Object, ByVal value As Boolean)
        DirectCast(pic, System.Windows.Forms.PictureBox).TabStop = value
    End Sub

    ''' <summary>
    ''' Margin is the space that layout containers such as FlowLayoutPanel or TableLayoutPanel keep
    ''' around the control. A parent that places children by absolute Location does not use it.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMargin(ByVal ctl As Object, ByVal value As System.Windows.Forms.Padding)
        DirectCast(ctl, System.Windows.Forms.Control).Margin = value
    End Sub

    ''' <summary>
    ''' Returns whatever the KryptonLabel3 field holds at the time of the call, which is Nothing if
    ''' the form has not assigned it yet.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel3(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel3
    End Function

    ''' <summary>
    ''' DirectCast accepts only frmCommandFTP or a class derived from it, so a form of another class
    ''' with a field of the same name still throws InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicPassword(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel2(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel2
    End Function

    ''' <summary>
    ''' The text box comes back as Object, so reading its Text needs a cast by the caller, because
    ''' none of these helpers read Text.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtUsername(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtUsername
    End Function

    ''' <summary>
    ''' Reads the pin_blue entry through the generated My.Resources property, which looks it up in
    ''' the project's ResourceManager. If the entry is an Image, the Object result can go straight
    ''' to SetButtonValuesImage.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPinBlueImage() As Object
        Return My.Resources.pin_blue
    End Function

    ''' <summary>
    ''' TabIndex sets the focus order among controls that share a parent. A negative value throws
    ''' ArgumentOutOfRangeException from the Control setter.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlTabIndex(ByVal ctl As Object, ByVal value As Integer)
        DirectCast(ctl, System.Windows.Forms.Control).TabIndex = value
    End Sub

    ''' <summary>
    ''' Casts to KryptonLabel, and the Values object it returns is the input that SetLabelValuesText
    ''' expects.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(ByVal lbl As Object) As Object
        Return DirectCast(lbl, ComponentFactory.Krypton.Toolkit.KryptonLabel).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtHostname(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtHostname
    End Function

    ''' <summary>
    ''' The Integer is passed through unchanged, so the caller builds any bit combination itself,
    ''' for example with Or, before calling.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageFlags(ByVal page As Object, ByVal value As Integer)
        DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).Flags = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSource(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).pageSource
    End Function

    ''' <summary>
    ''' Only a String or Nothing is accepted. Any other type, even one whose ToString would give a
    ''' usable name, throws InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageUniqueName(ByVal page As Object, ByVal value As Object)
        DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).UniqueName = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIncludeSubdir(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkIncludeSubdir
    End Function

    ''' <summary>
    ''' Casts to KryptonCheckBox. The checked state is set on the check box itself through
    ''' SetCheckBoxChecked, not through this Values object.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxValues(ByVal chk As Object) As Object
        Return DirectCast(chk, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Values
    End Function

    ''' <summary>
    ''' Takes the LabelValues object returned by GetLabelValues, not the label; passing the label
    ''' itself throws InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelValuesText(ByVal labelValues As Object, ByVal value As Object)
        DirectCast(labelValues, ComponentFactory.Krypton.Toolkit.LabelValues).Text = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSearchPattern(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtSearchPattern
    End Function

    ''' <summary>
    ''' StateCommon comes back as Object, and no helper here casts it further, so the caller sets
    ''' its palette values directly.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxStateCommon(ByVal txt As Object) As Object
        Return DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon
    End Function

    ''' <summary>
    ''' Color is a structure, so Color.Empty is a real value rather than a missing one, and on a
    ''' Windows Forms control it makes BackColor fall back to the parent's color.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlBackColor(ByVal ctl As Object, ByVal value As System.Drawing.Color)
        DirectCast(ctl, System.Windows.Forms.Control).BackColor = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSearchPattern(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picSearchPattern
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel11(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel11
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRootPath(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picRootPath
    End Function

    ''' <summary>
    ''' If the field holds a KryptonPage, the result can go to SetPageSize, SetPageFlags,
    ''' SetPageUniqueName, SetPageToolTipTitle or SetPageAutoHiddenSlideSize, each of which casts to
    ''' KryptonPage.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSourceUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).pageSourceUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSourceUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtSourceUpload
    End Function

    ''' <summary>
    ''' Nothing passes the String cast and is assigned as is, so this helper does not stop a title
    ''' from being cleared.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageToolTipTitle(ByVal page As Object, ByVal value As Object)
        DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).ToolTipTitle = DirectCast(value, String)
    End Sub

    ''' <summary>
    ''' Takes a ButtonValues object rather than a button control, so passing the control itself
    ''' throws InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonValuesImage(ByVal buttonValues As Object, ByVal value As Object)
        ' A non-Image value throws InvalidCastException, while Nothing passes the cast unchanged.
        DirectCast(buttonValues, ComponentFactory.Krypton.Toolkit.ButtonValues).Image = DirectCast(value, System.Drawing.Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel19(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel19
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSourceUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picSourceUpload
    End Function

    ''' <summary>
    ''' Uses the same KryptonPage cast and Size copy as SetPageSize but sets a different property of
    ''' the page.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageAutoHiddenSlideSize(ByVal page As Object, ByVal value As System.Drawing.Size)
        DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).AutoHiddenSlideSize = value
    End Sub

    ''' <summary>
    ''' GetObject looks the name up for the current UI culture and falls back to the neutral
    ''' resources. An unknown name returns Nothing rather than throwing, while a Nothing name throws
    ''' ArgumentNullException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetResourceObject(ByVal resources As Object, ByVal name As Object) As Object
        Return DirectCast(resources, System.Resources.ResourceManager).GetObject(DirectCast(name, String))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel22(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel22
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRenameSource(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picRenameSource
    End Function

    ''' <summary>
    ''' If the field holds a KryptonNavigator, the result is the input that GetNavigatorGroup and
    ''' SetNavigatorMode expect.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavOverwrite(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).navOverwrite
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageDestination(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).pageDestination
    End Function

    ''' <summary>
    ''' The argument must be the KryptonNavigator itself, not a page inside it, or the cast throws
    ''' InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavigatorGroup(ByVal nav As Object) As Object
        Return DirectCast(nav, ComponentFactory.Krypton.Navigator.KryptonNavigator).Group
    End Function

    ''' <summary>
    ''' The mode parameter is already typed as the enum, so unlike the Object setters here there is
    ''' no value cast that could fail. Only the navigator cast can throw.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNavigatorMode(ByVal nav As Object, ByVal value As ComponentFactory.Krypton.Navigator.NavigatorMode)
        DirectCast(nav, ComponentFactory.Krypton.Navigator.KryptonNavigator).NavigatorMode = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPage1(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonPage1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptOverwriteOverwrite(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).optOverwriteOverwrite
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptOverwriteSkip(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).optOverwriteSkip
    End Function

    ''' <summary>
    ''' If the control is currently smaller than value in either dimension, Windows Forms enlarges
    ''' it to fit, so this call can change Size as well. A width or height of 0 leaves that
    ''' dimension without a minimum.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMinimumSize(ByVal ctl As Object, ByVal value As System.Drawing.Size)
        DirectCast(ctl, System.Windows.Forms.Control).MinimumSize = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPage2(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonPage2
    End Function

    ''' <summary>
    ''' Same My.Resources lookup as GetPinBlueImage, here for the open2_xp entry.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOpen2XpImage() As Object
        Return My.Resources.open2_xp
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel14(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel14
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationFolder(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picDestinationFolder
    End Function

    ''' <summary>
    ''' Casts to PictureBox like SetPictureBoxTabStop. A negative index throws
    ''' ArgumentOutOfRangeException from the Control setter.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabIndex(ByVal pic As Object, ByVal value As Integer)
        DirectCast(pic, System.Windows.Forms.PictureBox).TabIndex = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageDestinationUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).pageDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtDestinationUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtTempfile(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtTempfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel21
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtDestinationFilename(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtDestinationFilename
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationFilename(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picDestinationFilename
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateDirUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkCreateDirUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveDir(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkRemoveDir
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblStableTime(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblStableTime
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateLogfile(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkCreateLogfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblThrottle(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblThrottle
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicBlocksize(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picBlocksize
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCheckStableTime(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkCheckStableTime
    End Function

    ''' <summary>
    ''' A non-String value such as a number throws InvalidCastException instead of being shown as
    ''' text, while Nothing passes the cast.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonValuesText(ByVal buttonValues As Object, ByVal value As Object)
        DirectCast(buttonValues, ComponentFactory.Krypton.Toolkit.ButtonValues).Text = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblThrottle2(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblThrottle2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtThrottle(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtThrottle
    End Function

    ''' <summary>
    ''' Disabling a container also makes its child controls report Enabled as False without changing
    ''' their own setting, so enabling the container again restores them.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlEnabled(ByVal ctl As Object, ByVal value As Boolean)
        DirectCast(ctl, System.Windows.Forms.Control).Enabled = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkKeepDirs(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkKeepDirs
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel13(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel13
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRetries(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtRetries
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRetries(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picRetries
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel8(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel8
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtTimeout(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtTimeout
    End Function

    ''' <summary>
    ''' The alignment is passed straight through as the enum, so only the KryptonTextBox cast can
    ''' fail.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxTextAlign(ByVal txt As Object, ByVal value As System.Windows.Forms.HorizontalAlignment)
        DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).TextAlign = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicTimeout(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picTimeout
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtBlocksize(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtBlocksize
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkPassive(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkPassive
    End Function

    ''' <summary>
    ''' ComboBoxStyle.DropDownList lets the user only pick list items, while DropDown also allows
    ''' typed text. The cast requires a KryptonComboBox, so a standard ComboBox throws.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetComboBoxDropDownStyle(ByVal cmb As Object, ByVal value As System.Windows.Forms.ComboBoxStyle)
        DirectCast(cmb, ComponentFactory.Krypton.Toolkit.KryptonComboBox).DropDownStyle = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreName(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkIgnoreName
    End Function

    ''' <summary>
    ''' If the field holds a KryptonPanel, the result can be passed to SetPanelBackStyle.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelSecurity(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).panelSecurity
    End Function

    ''' <summary>
    ''' Cast requires a KryptonPanel. The style is an enum value passed through unchanged.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPanelBackStyle(ByVal pnl As Object, ByVal value As ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        DirectCast(pnl, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel10(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel10
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreCA(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkIgnoreCA
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtCertificate(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtCertificate
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel16(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel16
    End Function

    ''' <summary>
    ''' If the field holds a KryptonComboBox, the result can be passed to SetComboBoxDropDownStyle.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbSecurity(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).cmbSecurity
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyPort(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel15(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonLabel15
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyPassword(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtProxyPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyPassword(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picProxyPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyUsername(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblProxyUsername
    End Function

    ''' <summary>
    ''' Casts to KryptonTextBox, unlike SetControlText, which accepts any Control. Both take only a
    ''' String or Nothing as the value.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxText(ByVal txt As Object, ByVal value As Object)
        DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyHost(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picProxyHost
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPictureBox1(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).PictureBox1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdOk(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).cmdOk
    End Function

    ''' <summary>
    ''' Casts to Form, so it accepts frmCommandFTP itself, and the string becomes the window
    ''' caption.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetFormText(ByVal frm As Object, ByVal value As Object)
        DirectCast(frm, System.Windows.Forms.Form).Text = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).KryptonPanel
    End Function

    ''' <summary>
    ''' With performLayout True, layout queued while layout was suspended runs immediately. With performLayout False it
    ''' waits for the next layout pass, which PerformControlLayout forces.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ResumeControlLayout(ByVal ctl As Object, ByVal performLayout As Boolean)
        ' SuspendLayout calls on a control are counted, so layout stays deferred until the number
        ' of ResumeLayout calls matches them.
        DirectCast(ctl, System.Windows.Forms.Control).ResumeLayout(performLayout)
    End Sub

    ''' <summary>
    ''' Forces a layout pass now, even after ResumeControlLayout was given False. While layout is
    ''' still suspended on the control, the pass is deferred instead.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub PerformControlLayout(ByVal ctl As Object)
        DirectCast(ctl, System.Windows.Forms.Control).PerformLayout()
    End Sub

    ''' <summary>
    ''' The target must implement ISupportInitialize or the cast throws. That interface expects
    ''' EndInit to follow a BeginInit call on the same component.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub EndInitComponent(ByVal component As Object)
        DirectCast(component, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetErrorProvider1(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).ErrorProvider1
    End Function

    ''' <summary>
    ''' Load is raised once, before the form is first shown, so a handler added after that never
    ''' runs for this form. Adding the same delegate twice makes it run twice.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddFormLoadHandler(ByVal frm As Object, ByVal handler As Object)
        AddHandler DirectCast(frm, System.Windows.Forms.Form).Load, DirectCast(handler, System.EventHandler)
    End Sub

    ''' <summary>
    ''' handler must be a MouseEventHandler delegate. A plain EventHandler throws
    ''' InvalidCastException, because one delegate type does not convert to another.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddMouseDownHandler(ByVal ctl As Object, ByVal handler As Object)
        AddHandler DirectCast(ctl, System.Windows.Forms.Control).MouseDown, DirectCast(handler, System.Windows.Forms.MouseEventHandler)
    End Sub

    ''' <summary>
    ''' Removal matches delegates by target and method, so a delegate equal to the one added
    ''' detaches it. A delegate that was never added leaves the event unchanged.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveMouseDownHandler(ByVal ctl As Object, ByVal handler As Object)
        RemoveHandler DirectCast(ctl, System.Windows.Forms.Control).MouseDown, DirectCast(handler, System.Windows.Forms.MouseEventHandler)
    End Sub

    ''' <summary>
    ''' Same removal rule for Click, but here the handler must be an EventHandler rather than a
    ''' MouseEventHandler.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveClickHandler(ByVal ctl As Object, ByVal handler As Object)
        RemoveHandler DirectCast(ctl, System.Windows.Forms.Control).Click, DirectCast(handler, System.EventHandler)
    End Sub

    ''' <summary>
    ''' A handler attached here can run during a later SetCheckBoxChecked call whenever that call
    ''' changes the checked state.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddCheckedChangedHandler(ByVal chk As Object, ByVal handler As Object)
        AddHandler DirectCast(chk, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).CheckedChanged, DirectCast(handler, System.EventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkUseControlAddress(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).chkUseControlAddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtStableTime(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtStableTime
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSecureUpload(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picSecureUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblTransferMode(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblTransferMode
    End Function

    ''' <summary>
    ''' CBool accepts "True" or "False" in any case and also numeric text, where 0 gives False and
    ''' any other number gives True, so "2" is True and "0" is False. Text that is neither throws
    ''' InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function StringToBoolean(ByVal text As Object) As Boolean
        Return CBool(DirectCast(text, String))
    End Function

    ''' <summary>
    ''' The Boolean parameter is already typed, so only the KryptonCheckBox cast can fail here.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCheckBoxChecked(ByVal chk As Object, ByVal value As Boolean)
        DirectCast(chk, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked = value
    End Sub

    ''' <summary>
    ''' Returns -1, 0 or 1 as StrComp does. With ignoreCase True the comparison ignores case under the
    ''' current culture, so "abc" against "ABC" gives 0. With ignoreCase False it compares character codes,
    ''' so "abc" against "ABC" gives 1 because 'a' (97) sorts after 'A' (65). Nothing is compared as
    ''' an empty string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function CompareStrings(ByVal text1 As Object, ByVal text2 As Object, ByVal ignoreCase As Boolean) As Integer
        ' The compare method is passed explicitly, so the file's Option Compare setting has no
        ' effect on the result.
        Return StrComp(DirectCast(text1, String), DirectCast(text2, String), If(ignoreCase, CompareMethod.Text, CompareMethod.Binary))
    End Function

End Class
