' Late-bound access to the controls of frmCommandPDFCompress and to a small set of WinForms and
' Krypton members is provided by these shared helpers. Each helper takes its targets typed as
' Object, casts them with DirectCast to the exact type it expects, and then reads one field, sets
' one property or calls one method. Getters return the form's control fields still typed as
' Object, so callers chain them: fetch a control, pass it to GetControlsOf, GetGroupBoxPanel,
' GetLabelValues or GetButtonValues, and feed the result to AddControl, SetLabelText, SetHeading
' or SetButtonImage. The helpers keep no state of their own; everything lives in the form's
' fields, and a getter returns whatever the field holds at that moment, Nothing included. A wrong
' argument type fails with InvalidCastException at the cast, while a Nothing target passes the
' cast and fails with NullReferenceException on the member access.
Imports System.Runtime.CompilerServices
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' NoInlining tells the JIT to keep this helper as a separate call rather than merging its body
    ''' into the caller, and every helper below carries the same attribute. This setter stores the
    ''' value into the form's field, so later getters for KryptonLabel18 return this object.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetKryptonLabel18(frm As Object, value As Object)
        ' DirectCast accepts only a KryptonLabel or a derived type, and a Nothing value passes
        ' through and clears the field.
        DirectCast(frm, frmCommandPDFCompress).KryptonLabel18 = DirectCast(value, KryptonLabel)
    End Sub

    ''' <summary>
    ''' Like the other setters, this one overwrites the field outright, and GetChkHideWindowControls
    ''' reads the same field back.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetChkHideWindowControls(frm As Object, value As Object)
        DirectCast(frm, frmCommandPDFCompress).chkHideWindowControls = DirectCast(value, KryptonCheckBox)
    End Sub

    ''' <summary>
    ''' Assigns the page layout combo field. The value must be a KryptonComboBox, or the cast throws
    ''' before the field changes.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCmbPageLayout(frm As Object, value As Object)
        DirectCast(frm, frmCommandPDFCompress).cmbPageLayout = DirectCast(value, KryptonComboBox)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetCmbNavigationTab(frm As Object, value As Object)
        DirectCast(frm, frmCommandPDFCompress).cmbNavigationTab = DirectCast(value, KryptonComboBox)
    End Sub

    ''' <summary>
    ''' Layout stays suspended until ResumeLayout is called on the same control, so callers have to
    ''' pair this helper with that call after they finish adding and sizing children.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub CallSuspendLayout(ctl As Object)
        DirectCast(ctl, Control).SuspendLayout()
    End Sub

    ''' <summary>
    ''' Returns the navigator as Object. It is meant to be passed to GetNavigatorButton or
    ''' GetControlsOf, which cast it back.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonNavigator1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonNavigator1
    End Function

    ''' <summary>
    ''' Works on any component that implements ISupportInitialize and throws InvalidCastException on
    ''' any other. A matching EndInit has to follow once the component's properties are set.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub CallBeginInit(component As Object)
        DirectCast(component, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub

    ''' <summary>
    ''' The page returned here is a KryptonPage in the navigator. SetPageFlags and GetControlsOf
    ''' accept it to configure it and fill it.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageCompress(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).pageCompress
    End Function

    ''' <summary>
    ''' Group box getters feed GetGroupBoxPanel, which gives the content area, and
    ''' GetGroupBoxValues, which gives the caption values.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox2(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbSecurityCompatibility(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbSecurityCompatibility
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicAuthor(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picAuthor
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPageLayout(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbPageLayout
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicOutput(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picOutput
    End Function

    ''' <summary>
    ''' Returns the live Control.ControlCollection of any Control, which is the collection
    ''' AddControl expects as its first argument.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetControlsOf(ctl As Object) As Object
        Return DirectCast(ctl, Control).Controls
    End Function

    ''' <summary>
    ''' The panel returned here is a Control, so it can be used with GetControlsOf, AddControl and
    ''' the generic layout setters.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonPanel
    End Function

    ''' <summary>
    ''' Reads the navigator's Button member. The cast accepts only a KryptonNavigator, not one of
    ''' its pages.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetNavigatorButton(nav As Object) As Object
        Return DirectCast(nav, KryptonNavigator).Button
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel3(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel3
    End Function

    ''' <summary>
    ''' Both arguments are cast, and the collection must be a Control.ControlCollection such as the
    ''' one GetControlsOf returns. Controls.Add appends the control at the end of the collection,
    ''' which places it at the back of the z-order and last in docking order, so the order of
    ''' AddControl calls changes the layout. Adding a control that already has a parent moves it to
    ''' the new parent.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddControl(controls As Object, ctl As Object)
        DirectCast(controls, Control.ControlCollection).Add(DirectCast(ctl, Control))
    End Sub

    ''' <summary>
    ''' A zero width or height in the Size leaves that dimension unconstrained. For example, Size(0,
    ''' 25) limits only the height.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetMinimumSizeOf(ctl As Object, value As Size)
        DirectCast(ctl, Control).MinimumSize = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbOption(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbOption
    End Function

    ''' <summary>
    ''' Accepts any Control. SetPictureTabIndex does the same for a PictureBox but rejects every
    ''' other type.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTabIndexOf(ctl As Object, value As Integer)
        DirectCast(ctl, Control).TabIndex = value
    End Sub

    ''' <summary>
    ''' Returns the group box's inner panel. Chain it through GetControlsOf and AddControl to place
    ''' controls inside the group's content area.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetGroupBoxPanel(grp As Object) As Object
        Return DirectCast(grp, KryptonGroupBox).Panel
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveLayers(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkRemoveLayers
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveForms(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkRemoveForms
    End Function

    ''' <summary>
    ''' The target must derive from HeaderValuesBase, such as the object returned by
    ''' GetGroupBoxValues. The value must be a String or Nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetHeading(headerValues As Object, value As Object)
        DirectCast(headerValues, HeaderValuesBase).Heading = DirectCast(value, String)
    End Sub

    ''' <summary>
    ''' Size, Location, Margin and MinimumSize are structures passed by value, so each call sets the
    ''' whole property at once.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetSizeOf(ctl As Object, value As Size)
        DirectCast(ctl, Control).Size = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveArticles(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkRemoveArticles
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveLabels(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkRemoveLabels
    End Function

    ''' <summary>
    ''' The target is the object returned by GetLabelValues, not the label itself, and passing the
    ''' KryptonLabel directly fails the cast.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelText(labelValues As Object, value As Object)
        DirectCast(labelValues, LabelValues).Text = DirectCast(value, String)
    End Sub

    ''' <summary>
    ''' Location is relative to the parent's client area, so the result depends on which collection
    ''' AddControl placed the control in.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLocationOf(ctl As Object, value As Point)
        DirectCast(ctl, Control).Location = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkRemoveAnnotations(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkRemoveAnnotations
    End Function

    ''' <summary>
    ''' Sets Control.Name from a String. A non-String value throws at the cast.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNameOf(ctl As Object, value As Object)
        DirectCast(ctl, Control).Name = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel10(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel10
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel7(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel7
    End Function

    ''' <summary>
    ''' LabelStyle is a Krypton enumeration and is typed directly, so no cast is needed for the
    ''' value.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetLabelStyle(lbl As Object, value As LabelStyle)
        DirectCast(lbl, KryptonLabel).LabelStyle = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblValue1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).lblValue1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel8(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel8
    End Function

    ''' <summary>
    ''' Checkbox getters return the field as Object. Pair them with GetCheckBoxValues to reach each
    ''' checkbox's text values.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCreateObjectStreams(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkCreateObjectStreams
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel11(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel11
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbMonochromeCompression(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbMonochromeCompression
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel9(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel9
    End Function

    ''' <summary>
    ''' The field returned here is what SetTrackBarValue expects, since that helper casts its target
    ''' to TrackBar.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTbImage(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).tbImage
    End Function

    ''' <summary>
    ''' TrackBar.Value throws ArgumentOutOfRangeException outside Minimum to Maximum. With Minimum 0
    ''' and Maximum 10, a value of 11 throws and 10 is accepted, so set the range before calling
    ''' this helper.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTrackBarValue(trk As Object, value As Integer)
        DirectCast(trk, TrackBar).Value = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel6(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel6
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPDFcompression(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbPDFcompression
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel4(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel4
    End Function

    ''' <summary>
    ''' Flags replaces the page's whole integer bitmask rather than adding bits, so a caller that
    ''' wants to change one flag must combine it with the existing bits itself.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPageFlags(page As Object, value As Integer)
        DirectCast(page, KryptonPage).Flags = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageSecurity(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).pageSecurity
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEncrypt(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkEncrypt
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkPassword(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkPassword
    End Function

    ''' <summary>
    ''' The encrypt and password panels are plain Controls as far as these helpers go, and they are
    ''' usually the target of SetEnabledOf and AddControl.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelEncrypt(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).panelEncrypt
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox3(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox3
    End Function

    ''' <summary>
    ''' Disabling a container also makes its child controls unusable, because WinForms treats a
    ''' child as disabled whenever any parent is disabled, so one call on a panel covers everything
    ''' inside it.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetEnabledOf(ctl As Object, value As Boolean)
        DirectCast(ctl, Control).Enabled = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEnableCopying(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkEnableCopying
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbChanges(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbChanges
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel17(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel17
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbPrinting(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmbPrinting
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel16(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel16
    End Function

    ''' <summary>
    ''' Password text boxes are the intended targets of SetPasswordChar, which casts to
    ''' KryptonTextBox.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtChangePermissionPassword(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtChangePermissionPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox4(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox4
    End Function

    ''' <summary>
    ''' Returns the group box's values object. SetHeading casts it to HeaderValuesBase, so the
    ''' object returned here has to derive from that type for the chain to work.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetGroupBoxValues(grp As Object) As Object
        Return DirectCast(grp, KryptonGroupBox).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkEnableTextAccess(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkEnableTextAccess
    End Function

    ''' <summary>
    ''' Returns the label's values object, which is the target SetLabelText expects.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(lbl As Object) As Object
        Return DirectCast(lbl, KryptonLabel).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel15(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel15
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPanelPassword(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).panelPassword
    End Function

    ''' <summary>
    ''' Any nonzero character masks every typed character with that character. Char 0 turns masking
    ''' off and shows the text as typed.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPasswordChar(txt As Object, value As Char)
        DirectCast(txt, KryptonTextBox).PasswordChar = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtOpenPassword(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtOpenPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblInfo(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).lblInfo
    End Function

    ''' <summary>
    ''' Both encrypt option controls are returned as Object, and a caller gets their type only by
    ''' casting them in other helpers.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptEncryptExcept(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).optEncryptExcept
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOptEncryptAll(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).optEncryptAll
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel13(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel13
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtKeywords(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtKeywords
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSubject(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtSubject
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel19(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel19
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicTitle(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picTitle
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel21
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicKeywords(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picKeywords
    End Function

    ''' <summary>
    ''' SizeMode decides how the image is fitted to the box, and it only has a visible effect after
    ''' SetPictureImage assigns an image.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureSizeMode(pic As Object, value As PictureBoxSizeMode)
        DirectCast(pic, PictureBox).SizeMode = value
    End Sub

    ''' <summary>
    ''' With TabStop set to False, keyboard Tab navigation skips the picture box, while its TabIndex
    ''' is still stored.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureTabStop(pic As Object, value As Boolean)
        DirectCast(pic, PictureBox).TabStop = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel20(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel20
    End Function

    ''' <summary>
    ''' The value must be an Image or Nothing. It can be the object returned by GetPdfToolsImage,
    ''' which is typed as Object.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureImage(pic As Object, value As Object)
        DirectCast(pic, PictureBox).Image = DirectCast(value, Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSubject(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picSubject
    End Function

    ''' <summary>
    ''' Unlike SetTabIndexOf, this cast accepts only a PictureBox or a derived type.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureTabIndex(pic As Object, value As Integer)
        DirectCast(pic, PictureBox).TabIndex = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtAuthor(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtAuthor
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox7(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox7
    End Function

    ''' <summary>
    ''' The page view getter follows the same pattern as GetPageCompress and GetPageSecurity and
    ''' feeds SetPageFlags and GetControlsOf.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageView(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).pageView
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox6(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox6
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonGroupBox8(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonGroupBox8
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkHideWindowControls(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkHideWindowControls
    End Function

    ''' <summary>
    ''' Returns the checkbox's values object. As with labels and buttons, text and images are set on
    ''' this object, not on the control itself.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxValues(chk As Object) As Object
        Return DirectCast(chk, KryptonCheckBox).Values
    End Function

    ''' <summary>
    ''' GroupBackStyle takes a PaletteBackStyle enumeration value directly, so no cast is needed for
    ''' the value.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetGroupBackStyle(grp As Object, value As PaletteBackStyle)
        DirectCast(grp, KryptonGroupBox).GroupBackStyle = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkCenterWindow(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkCenterWindow
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkResizeWindow(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkResizeWindow
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicOpenToPage(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picOpenToPage
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel24(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel24
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel23(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel23
    End Function

    ''' <summary>
    ''' With ComboBoxStyle.DropDownList the user can only pick from the items added by
    ''' AddComboItems. With DropDown, free text is also accepted.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDropDownStyle(cmb As Object, value As ComboBoxStyle)
        DirectCast(cmb, KryptonComboBox).DropDownStyle = value
    End Sub

    ''' <summary>
    ''' newItems must be an Object array, and a String array also passes the cast through array
    ''' covariance. AddRange appends the items in order after any existing ones and keeps
    ''' duplicates, so calling this helper twice with the same array lists every entry twice.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddComboItems(items As Object, newItems As Object)
        DirectCast(items, ComboBox.ObjectCollection).AddRange(DirectCast(newItems, Object()))
    End Sub

    ''' <summary>
    ''' Color.Transparent has an alpha of 0, so whatever sits behind a control that uses it shows
    ''' through.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTransparentColor() As Color
        Return Color.Transparent
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkFastWebViewing(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).chkFastWebViewing
    End Function

    ''' <summary>
    ''' Reads the il_pdftools resource through the generated My.Resources class and returns it as
    ''' Object, ready for SetButtonImage or SetPictureImage.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPdfToolsImage() As Object
        Return My.Resources.Resources.il_pdftools
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdBrowseSource1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmdBrowseSource1
    End Function

    ''' <summary>
    ''' Returns the button's values object, which is the target SetButtonImage expects.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetButtonValues(cmd As Object) As Object
        Return DirectCast(cmd, KryptonButton).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSourcefile(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).txtSourcefile
    End Function

    ''' <summary>
    ''' Margin is the spacing that layout containers keep around the control, and it has no effect
    ''' when the control is placed by absolute Location.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetMarginOf(ctl As Object, value As Padding)
        DirectCast(ctl, Control).Margin = value
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSource1(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).picSource1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdBrowseOutput(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).cmdBrowseOutput
    End Function

    ''' <summary>
    ''' The target must be a ButtonValues object, such as the one GetButtonValues returns. The value
    ''' must be an Image or Nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetButtonImage(buttonValues As Object, value As Object)
        DirectCast(buttonValues, ButtonValues).Image = DirectCast(value, Image)
    End Sub

    ''' <summary>
    ''' The last getter follows the same cast-and-return pattern as the rest. An unassigned field
    ''' comes back as Nothing rather than throwing here.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel2(frm As Object) As Object
        Return DirectCast(frm, frmCommandPDFCompress).KryptonLabel2
    End Function
End Class
