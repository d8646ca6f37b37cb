Imports System.Runtime.CompilerServices

Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Every helper below takes Object and narrows it with DirectCast. A value of the wrong type
    ''' throws InvalidCastException instead of being converted. A Nothing target throws
    ''' NullReferenceException at the member access. NoInlining keeps each helper a separate call
    ''' that the JIT will not fold into its caller.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlText(ByVal d As Object, ByVal e As Object)
        ' DirectCast to String lets Nothing through unchanged. Any non-String e, such as a number,
        ' throws instead of being converted.
        DirectCast(d, System.Windows.Forms.Control).Text = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageFTPserver(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).pageFTPserver
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicHostname(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picHostname
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageSize(ByVal d As Object, ByVal e As System.Drawing.Size)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonPage).Size = e
    End Sub

    ''' <summary>
    ''' Both PictureBox helpers cast to PictureBox, so they throw for other controls even though
    ''' TabStop and TabIndex exist on every Control; SetControlTabIndex covers the general case.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabStop(ByVal d As Object, ByVal e As Boolean)
        DirectCast(d, System.Windows.Forms.PictureBox).TabStop = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMargin(ByVal d As Object, ByVal e As System.Windows.Forms.Padding)
        DirectCast(d, System.Windows.Forms.Control).Margin = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel3(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel3
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicPassword(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel2(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtUsername(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtUsername
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPinBlueImage() As Object
        Return My.Resources.pin_blue
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlTabIndex(ByVal d As Object, ByVal e As Integer)
        DirectCast(d, System.Windows.Forms.Control).TabIndex = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(ByVal d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonLabel).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtHostname(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtHostname
    End Function

    ''' <summary>
    ''' This assignment replaces every page flag at once, so the Integer has to carry the full
    ''' combination, built from KryptonPageFlags values joined with Or.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageFlags(ByVal d As Object, ByVal e As Integer)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonPage).Flags = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSource(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).pageSource
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageUniqueName(ByVal d As Object, ByVal e As Object)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonPage).UniqueName = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIncludeSubdir(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkIncludeSubdir
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxValues(ByVal d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Values
    End Function

    ''' <summary>
    ''' Expects a LabelValues object and throws InvalidCastException for anything else. Text for a
    ''' ButtonValues object goes through SetButtonValuesText instead.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelValuesText(ByVal d As Object, ByVal e As Object)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.LabelValues).Text = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSearchPattern(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtSearchPattern
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxStateCommon(ByVal d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonTextBox).StateCommon
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlBackColor(ByVal d As Object, ByVal e As System.Drawing.Color)
        DirectCast(d, System.Windows.Forms.Control).BackColor = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSearchPattern(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picSearchPattern
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel11(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel11
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRootPath(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picRootPath
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSourceUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).pageSourceUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSourceUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtSourceUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageToolTipTitle(ByVal d As Object, ByVal e As Object)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonPage).ToolTipTitle = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonValuesImage(ByVal d As Object, ByVal e As Object)
        ' A non-Image e throws InvalidCastException, while Nothing passes the cast unchanged.
        DirectCast(d, ComponentFactory.Krypton.Toolkit.ButtonValues).Image = DirectCast(e, System.Drawing.Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel19(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel19
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSourceUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picSourceUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageAutoHiddenSlideSize(ByVal d As Object, ByVal e As System.Drawing.Size)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonPage).AutoHiddenSlideSize = e
    End Sub

    ''' <summary>
    ''' GetObject returns Nothing when the key is absent. A mistyped resource name therefore does
    ''' not fail here, only where the returned value is first used.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetResourceObject(ByVal d As Object, ByVal e As Object) As Object
        Return DirectCast(d, System.Resources.ResourceManager).GetObject(DirectCast(e, String))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel22(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel22
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRenameSource(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picRenameSource
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavOverwrite(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).navOverwrite
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageDestination(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).pageDestination
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavigatorGroup(ByVal d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonNavigator).Group
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNavigatorMode(ByVal d As Object, ByVal e As ComponentFactory.Krypton.Navigator.NavigatorMode)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonNavigator).NavigatorMode = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPage1(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonPage1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptOverwriteOverwrite(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).optOverwriteOverwrite
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptOverwriteSkip(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).optOverwriteSkip
    End Function

    ''' <summary>
    ''' A later Size smaller than MinimumSize is raised to it in each dimension separately. For
    ''' example, MinimumSize 200x50 with Size 150x80 ends as 200x80.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMinimumSize(ByVal d As Object, ByVal e As System.Drawing.Size)
        DirectCast(d, System.Windows.Forms.Control).MinimumSize = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPage2(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonPage2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOpen2XpImage() As Object
        Return My.Resources.open2_xp
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel14(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel14
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationFolder(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picDestinationFolder
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabIndex(ByVal d As Object, ByVal e As Integer)
        DirectCast(d, System.Windows.Forms.PictureBox).TabIndex = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageDestinationUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).pageDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtDestinationUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picDestinationUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtTempfile(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtTempfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel21
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtDestinationFilename(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtDestinationFilename
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicDestinationFilename(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picDestinationFilename
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateDirUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkCreateDirUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveDir(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkRemoveDir
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblStableTime(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblStableTime
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateLogfile(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkCreateLogfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblThrottle(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblThrottle
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicBlocksize(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picBlocksize
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCheckStableTime(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkCheckStableTime
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonValuesText(ByVal d As Object, ByVal e As Object)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.ButtonValues).Text = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblThrottle2(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblThrottle2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtThrottle(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtThrottle
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlEnabled(ByVal d As Object, ByVal e As Boolean)
        DirectCast(d, System.Windows.Forms.Control).Enabled = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkKeepDirs(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkKeepDirs
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel13(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel13
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRetries(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtRetries
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRetries(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picRetries
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel8(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel8
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtTimeout(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtTimeout
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxTextAlign(ByVal d As Object, ByVal e As System.Windows.Forms.HorizontalAlignment)
        ' Only a KryptonTextBox is accepted; the combo boxes named txt above and the plain
        ' txtStableTime throw here.
        DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonTextBox).TextAlign = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicTimeout(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picTimeout
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtBlocksize(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtBlocksize
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkPassive(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkPassive
    End Function

    ''' <summary>
    ''' DropDownList limits the box to its listed items and blocks typed text. DropDown allows free
    ''' entry, so a timeout, block size or throttle read back from such a box may hold any text.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetComboBoxDropDownStyle(ByVal d As Object, ByVal e As System.Windows.Forms.ComboBoxStyle)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonComboBox).DropDownStyle = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreName(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkIgnoreName
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelSecurity(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).panelSecurity
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPanelBackStyle(ByVal d As Object, ByVal e As ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonPanel).PanelBackStyle = e
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel10(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel10
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreCA(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkIgnoreCA
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtCertificate(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtCertificate
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel16(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel16
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbSecurity(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).cmbSecurity
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyPort(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel15(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonLabel15
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyPassword(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtProxyPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyPassword(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picProxyPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyUsername(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblProxyUsername
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxText(ByVal d As Object, ByVal e As Object)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyHost(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picProxyHost
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPictureBox1(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).PictureBox1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdOk(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).cmdOk
    End Function

    ''' <summary>
    ''' Requires a Form; for any other control SetControlText sets the same Text property.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetFormText(ByVal d As Object, ByVal e As Object)
        DirectCast(d, System.Windows.Forms.Form).Text = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).KryptonPanel
    End Function

    ''' <summary>
    ''' With e True, layout queued while layout was suspended runs immediately. With e False it
    ''' waits for the next layout pass, which PerformControlLayout forces.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ResumeControlLayout(ByVal d As Object, ByVal e As Boolean)
        DirectCast(d, System.Windows.Forms.Control).ResumeLayout(e)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub PerformControlLayout(ByVal d As Object)
        DirectCast(d, System.Windows.Forms.Control).PerformLayout()
    End Sub

    ''' <summary>
    ''' EndInit closes a BeginInit on the same component, and property values set between the two
    ''' are applied together here. It therefore belongs after all property assignments for that
    ''' component. The cast throws for a component that does not implement ISupportInitialize.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub EndInitComponent(ByVal d As Object)
        DirectCast(d, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetErrorProvider1(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).ErrorProvider1
    End Function

    ''' <summary>
    ''' Load fires once, before the form is first shown, so the handler has to be attached before
    ''' Show or ShowDialog to run at all.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddFormLoadHandler(ByVal d As Object, ByVal e As Object)
        AddHandler DirectCast(d, System.Windows.Forms.Form).Load, DirectCast(e, System.EventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddMouseDownHandler(ByVal d As Object, ByVal e As Object)
        AddHandler DirectCast(d, System.Windows.Forms.Control).MouseDown, DirectCast(e, System.Windows.Forms.MouseEventHandler)
    End Sub

    ''' <summary>
    ''' RemoveHandler with a delegate that was never added leaves the event unchanged and does not
    ''' throw. Removal only takes effect for a delegate equal to the one added, meaning the same
    ''' method on the same target.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveMouseDownHandler(ByVal d As Object, ByVal e As Object)
        RemoveHandler DirectCast(d, System.Windows.Forms.Control).MouseDown, DirectCast(e, System.Windows.Forms.MouseEventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveClickHandler(ByVal d As Object, ByVal e As Object)
        RemoveHandler DirectCast(d, System.Windows.Forms.Control).Click, DirectCast(e, System.EventHandler)
    End Sub

    ''' <summary>
    ''' Adding the same delegate twice makes it run twice per change; nothing here checks for an
    ''' existing subscription.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddCheckedChangedHandler(ByVal d As Object, ByVal e As Object)
        AddHandler DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).CheckedChanged, DirectCast(e, System.EventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkUseControlAddress(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkUseControlAddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtStableTime(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtStableTime
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSecureUpload(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picSecureUpload
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblTransferMode(ByVal d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblTransferMode
    End Function

    ''' <summary>
    ''' CBool on a string accepts "True" or "False" in any letter case, and numeric text. "0" gives
    ''' False and any other number, such as "1" or "-1", gives True. Any other text, including an
    ''' empty string, throws InvalidCastException, so a malformed stored setting fails here rather
    ''' than falling back to a default.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function StringToBoolean(ByVal d As Object) As Boolean
        Return CBool(DirectCast(d, String))
    End Function

    ''' <summary>
    ''' Setting Checked to a different value raises CheckedChanged. A handler added through
    ''' AddCheckedChangedHandler before this call therefore also runs for the value loaded here.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCheckBoxChecked(ByVal d As Object, ByVal e As Boolean)
        DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked = e
    End Sub

    ''' <summary>
    ''' Returns -1, 0 or 1 as StrComp does. With o True the comparison ignores case under the
    ''' current culture, so "abc" against "ABC" gives 0. With o False it compares character codes,
    ''' so "abc" against "ABC" gives 1 because 'a' (97) sorts after 'A' (65). Nothing is compared as
    ''' an empty string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function CompareStrings(ByVal d As Object, ByVal e As Object, ByVal o As Boolean) As Integer
        ' The third argument is a plain Boolean rather than a CompareMethod, so callers select
        ' ignore-case with True and exact character codes with False.
        Return StrComp(DirectCast(d, String), DirectCast(e, String), If(o, CompareMethod.Text, CompareMethod.Binary))
    End Function

End Class
