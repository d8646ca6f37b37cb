Imports System.Runtime.CompilerServices
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Every helper in this class is marked NoInlining, so each call keeps its own frame. Every
    ''' helper takes Object and narrows it with DirectCast. A receiver of the wrong type throws
    ''' InvalidCastException, and a Nothing receiver throws NullReferenceException when its member
    ''' is used.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetKryptonLabel18(e As Object, o As Object)
        ' This overwrites the form's field with whatever control is passed. Getters read the field
        ' at call time, so they return Nothing until a setter like this has run.
        DirectCast(e, frmCommandPDFCompress).KryptonLabel18 = DirectCast(o, KryptonLabel)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetChkHideWindowControls(e As Object, o As Object)
        DirectCast(e, frmCommandPDFCompress).chkHideWindowControls = DirectCast(o, KryptonCheckBox)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCmbPageLayout(e As Object, o As Object)
        DirectCast(e, frmCommandPDFCompress).cmbPageLayout = DirectCast(o, KryptonComboBox)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCmbNavigationTab(e As Object, o As Object)
        DirectCast(e, frmCommandPDFCompress).cmbNavigationTab = DirectCast(o, KryptonComboBox)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub CallSuspendLayout(e As Object)
        ' Layout stays suspended until a matching ResumeLayout on the same control. Every call
        ' here needs that pair, or the child controls added in between are never arranged.
        DirectCast(e, Control).SuspendLayout()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonNavigator1(e As Object) As Object
        ' Returns the form's field as Object, so the caller casts it again before use. A read
        ' before the field is assigned gives Nothing.
        Return DirectCast(e, frmCommandPDFCompress).KryptonNavigator1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub CallBeginInit(e As Object)
        ' Initialization is deferred until a matching EndInit. Properties set in between are
        ' applied together at EndInit, so BeginInit must come before they are set and EndInit
        ' after.
        DirectCast(e, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageCompress(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).pageCompress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox2(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox1(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbSecurityCompatibility(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbSecurityCompatibility
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicAuthor(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picAuthor
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPageLayout(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbPageLayout
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicOutput(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picOutput
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetControlsOf(e As Object) As Object
        ' Returns the ControlCollection that AddControl expects as its first argument. Any other
        ' object passed there fails the cast.
        Return DirectCast(e, Control).Controls
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonPanel
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavigatorButton(e As Object) As Object
        ' Returns the navigator's button settings object, not a control. It cannot be passed to
        ' the Control-based setters.
        Return DirectCast(e, KryptonNavigator).Button
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel3(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel3
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddControl(e As Object, o As Object)
        ' A control belongs to only one parent at a time. Adding it here takes it out of any
        ' collection it was already in.
        DirectCast(e, Control.ControlCollection).Add(DirectCast(o, Control))
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetMinimumSizeOf(e As Object, o As Size)
        ' When the minimum is larger than the current Size, the control grows to meet it. A later
        ' SetSizeOf below the minimum is raised to it.
        DirectCast(e, Control).MinimumSize = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbOption(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbOption
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTabIndexOf(e As Object, o As Integer)
        ' Tab order runs among siblings of one parent. Siblings that share an index follow their
        ' z-order.
        DirectCast(e, Control).TabIndex = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetGroupBoxPanel(e As Object) As Object
        ' The group box's inner panel is where child controls go. Adding them to the group box
        ' itself bypasses that panel.
        Return DirectCast(e, KryptonGroupBox).Panel
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveLayers(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkRemoveLayers
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveForms(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkRemoveForms
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetHeading(e As Object, o As Object)
        ' Accepts any HeaderValuesBase, so it works for each Krypton header values object derived
        ' from it. A Nothing string is accepted by the cast and is assigned as is.
        DirectCast(e, HeaderValuesBase).Heading = DirectCast(o, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetSizeOf(e As Object, o As Size)
        ' Size and Location are in pixels relative to the parent's client area.
        DirectCast(e, Control).Size = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveArticles(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkRemoveArticles
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveLabels(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkRemoveLabels
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelText(e As Object, o As Object)
        ' Writes to a label's values object from GetLabelValues, not to the label control. Passing
        ' the KryptonLabel itself fails the cast.
        DirectCast(e, LabelValues).Text = DirectCast(o, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLocationOf(e As Object, o As Point)
        DirectCast(e, Control).Location = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveAnnotations(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkRemoveAnnotations
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNameOf(e As Object, o As Object)
        ' Name identifies the control in lookups by key and is separate from any text it shows.
        DirectCast(e, Control).Name = DirectCast(o, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel10(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel10
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel7(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel7
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelStyle(e As Object, o As LabelStyle)
        ' Changes the label's palette style, which sets its font and colours. The text is left as
        ' it was.
        DirectCast(e, KryptonLabel).LabelStyle = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblValue1(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).lblValue1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel8(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel8
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateObjectStreams(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkCreateObjectStreams
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel11(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel11
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbMonochromeCompression(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbMonochromeCompression
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel9(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel9
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTbImage(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).tbImage
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTrackBarValue(e As Object, o As Integer)
        ' TrackBar rejects a value outside Minimum..Maximum with ArgumentOutOfRangeException.
        ' Minimum and Maximum must therefore be set before this is called.
        DirectCast(e, TrackBar).Value = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel6(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel6
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPDFcompression(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbPDFcompression
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel4(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel4
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageFlags(e As Object, o As Integer)
        ' The integer replaces the page's whole flag set in one assignment rather than adding to
        ' it. Pass the full combined value, not a single flag.
        DirectCast(e, KryptonPage).Flags = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSecurity(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).pageSecurity
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEncrypt(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkEncrypt
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkPassword(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelEncrypt(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).panelEncrypt
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox3(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox3
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetEnabledOf(e As Object, o As Boolean)
        ' Disabling a container also makes every child inside it unusable, whatever each child's
        ' own Enabled value is.
        DirectCast(e, Control).Enabled = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEnableCopying(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkEnableCopying
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbChanges(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbChanges
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel17(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel17
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPrinting(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmbPrinting
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel16(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel16
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtChangePermissionPassword(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtChangePermissionPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox4(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox4
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetGroupBoxValues(e As Object) As Object
        ' Returns the group box's header values. They are the target for SetHeading, since the
        ' group box is not a HeaderValuesBase itself.
        Return DirectCast(e, KryptonGroupBox).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEnableTextAccess(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkEnableTextAccess
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(e As Object) As Object
        Return DirectCast(e, KryptonLabel).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel15(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel15
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelPassword(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).panelPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPasswordChar(e As Object, o As Char)
        ' The mask changes only what is drawn. Text still returns the typed characters unchanged.
        DirectCast(e, KryptonTextBox).PasswordChar = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtOpenPassword(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtOpenPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblInfo(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).lblInfo
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptEncryptExcept(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).optEncryptExcept
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptEncryptAll(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).optEncryptAll
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel13(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel13
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtKeywords(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtKeywords
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSubject(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtSubject
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel19(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel19
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicTitle(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picTitle
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel21
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicKeywords(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picKeywords
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureSizeMode(e As Object, o As PictureBoxSizeMode)
        ' Chooses how the picture is fitted to the box. It does not change the box's Size.
        DirectCast(e, PictureBox).SizeMode = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureTabStop(e As Object, o As Boolean)
        ' This cast is narrowed the same way: only a PictureBox is accepted.
        DirectCast(e, PictureBox).TabStop = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel20(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel20
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureImage(e As Object, o As Object)
        ' The Image object is assigned without a copy. Passing Nothing clears the picture.
        DirectCast(e, PictureBox).Image = DirectCast(o, Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSubject(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picSubject
    End Function

    ''' <summary>
    ''' This casts to PictureBox rather than Control, so it fails for any other control type even
    ''' though Control has TabIndex.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureTabIndex(e As Object, o As Integer)
        DirectCast(e, PictureBox).TabIndex = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtAuthor(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtAuthor
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox7(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox7
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageView(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).pageView
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox6(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox6
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox8(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonGroupBox8
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkHideWindowControls(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkHideWindowControls
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxValues(e As Object) As Object
        ' Returns the check box's values object, which carries its text and image separately from
        ' the control.
        Return DirectCast(e, KryptonCheckBox).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetGroupBackStyle(e As Object, o As PaletteBackStyle)
        ' Sets only the style used to draw the group area's background.
        DirectCast(e, KryptonGroupBox).GroupBackStyle = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCenterWindow(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkCenterWindow
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkResizeWindow(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkResizeWindow
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicOpenToPage(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picOpenToPage
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel24(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel24
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel23(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel23
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDropDownStyle(e As Object, o As ComboBoxStyle)
        ' With DropDownList the user can only pick existing items and cannot type free text.
        DirectCast(e, KryptonComboBox).DropDownStyle = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddComboItems(e As Object, o As Object)
        ' AddRange appends to the existing items and never clears them, so a second call with the
        ' same array lists every entry twice. A String() array passes this cast through array
        ' covariance. A Nothing element inside the array raises ArgumentNullException.
        DirectCast(e, ComboBox.ObjectCollection).AddRange(DirectCast(o, Object()))
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTransparentColor() As Color
        ' This helper takes no receiver. It returns a fixed colour for use as a back colour or key
        ' colour.
        Return Color.Transparent
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkFastWebViewing(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).chkFastWebViewing
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPdfToolsImage() As Object
        ' A generated resource property builds a new Image on each read. Two calls therefore give
        ' two separate objects, not one shared instance.
        Return My.Resources.Resources.il_pdftools
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdBrowseSource1(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmdBrowseSource1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetButtonValues(e As Object) As Object
        Return DirectCast(e, KryptonButton).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel1(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSourcefile(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).txtSourcefile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetMarginOf(e As Object, o As Padding)
        ' Margin affects placement only inside a parent that lays out its children, such as a flow
        ' or table layout panel. Under plain absolute positioning it has no effect.
        DirectCast(e, Control).Margin = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSource1(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).picSource1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdBrowseOutput(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).cmdBrowseOutput
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonImage(e As Object, o As Object)
        ' Writes to the button's values object from GetButtonValues, not to the KryptonButton.
        ' Passing Nothing removes the image.
        DirectCast(e, ButtonValues).Image = DirectCast(o, Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel2(e As Object) As Object
        Return DirectCast(e, frmCommandPDFCompress).KryptonLabel2
    End Function
End Class
