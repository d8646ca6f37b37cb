Imports System.Runtime.CompilerServices

Partial Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Each helper takes the form or control as Object, so a wrong type throws
    ''' InvalidCastException, and a Nothing throws as soon as its member is read. NoInlining keeps
    ''' each helper as its own call frame in stack traces.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSQLusername(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).picSQLusername
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxImage(ByVal e As Object, ByVal o As Object)
        DirectCast(e, PictureBox).Image = DirectCast(o, Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSQLcatalog(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).txtSQLcatalog
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabStop(ByVal e As Object, ByVal o As Boolean)
        DirectCast(e, PictureBox).TabStop = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).KryptonLabel21
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonLabel).Values
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMargin(ByVal e As Object, ByVal o As Padding)
        DirectCast(e, Control).Margin = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPictureBox1(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).PictureBox1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabIndex(ByVal e As Object, ByVal o As Integer)
        DirectCast(e, PictureBox).TabIndex = o
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdCancel(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).cmdCancel
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicIcon(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).picIcon
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).KryptonPanel
    End Function

    ''' <summary>
    ''' Must follow a BeginInit on the same object, or the control may never finish its setup.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub EndInitComponent(ByVal e As Object)
        DirectCast(e, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub PerformControlLayout(ByVal e As Object)
        DirectCast(e, Control).PerformLayout()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddFormLoadHandler(ByVal e As Object, ByVal o As Object)
        AddHandler DirectCast(e, Form).Load, DirectCast(o, EventHandler)
    End Sub

    ''' <summary>
    ''' A handler is matched by its target and method, so a new delegate to the same method still
    ''' detaches the original one.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveMouseDownHandler(ByVal e As Object, ByVal o As Object)
        RemoveHandler DirectCast(e, Control).MouseDown, DirectCast(o, MouseEventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddMouseDownHandler(ByVal e As Object, ByVal o As Object)
        AddHandler DirectCast(e, Control).MouseDown, DirectCast(o, MouseEventHandler)
    End Sub

    ''' <summary>
    ''' Removing a handler that was never attached does nothing and raises no error.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveClickHandler(ByVal e As Object, ByVal o As Object)
        RemoveHandler DirectCast(e, Control).Click, DirectCast(o, EventHandler)
    End Sub

    ''' <summary>
    ''' Resolves the member named by p at run time, so a misspelled or renamed member fails only
    ''' when the call runs (a MissingMemberException), never at build time. q holds the arguments, r
    ''' their names, s the type arguments, and t the by-reference copy-back flags, in the order the
    ''' late binder expects.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function LateGetMember(ByVal e As Object, ByVal o As Type, ByVal p As Object, ByVal q As Object, ByVal r As Object, ByVal s As Object, ByVal t As Object) As Object
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(e, o, CStr(p), DirectCast(q, Object()), DirectCast(r, String()), DirectCast(s, Type()), DirectCast(t, Boolean()))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub DisposeObject(ByVal e As Object)
        DirectCast(e, IDisposable).Dispose()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxText(ByVal e As Object, ByVal o As Object)
        DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text = CStr(o)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxText(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtXMLOutputFile(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).txtXMLOutputFile
    End Function

    ''' <summary>
    ''' Passing an empty message clears the error icon shown beside the control.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetProviderError(ByVal e As Object, ByVal o As Object, ByVal p As Object)
        DirectCast(e, ErrorProvider).SetError(DirectCast(o, Control), CStr(p))
    End Sub

    ''' <summary>
    ''' StrComp returns -1, 0 or 1. With p True the case is ignored (so "abc" against "ABC" gives
    ''' 0), and with p False the compare is by character code. A Nothing on either side counts as an
    ''' empty string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function CompareText(ByVal e As Object, ByVal o As Object, ByVal p As Boolean) As Integer
        Return StrComp(CStr(e), CStr(o), If(p, CompareMethod.Text, CompareMethod.Binary))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageText(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Navigator.KryptonPage).Text
    End Function

    ''' <summary>
    ''' Splits on any single character in o, and each run of adjacent separators yields empty
    ''' entries. For example "a,,b" split on "," gives three parts.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function SplitString(ByVal e As Object, ByVal o As Object) As Object
        Return CStr(e).Split(DirectCast(o, Char()))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkSQLserverUseLogon(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).chkSQLserverUseLogon
    End Function

    ''' <summary>
    ''' A negative count throws, and zero gives an empty string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function MakeSpaces(ByVal e As Integer) As Object
        Return Space(e)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbDSN(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).cmbDSN
    End Function

    ''' <summary>
    ''' Returns the index of the new item, which is counted from zero.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function AddComboItem(ByVal e As Object, ByVal o As Object) As Integer
        Return DirectCast(e, ComboBox.ObjectCollection).Add(o)
    End Function

    ''' <summary>
    ''' True only for DBNull.Value. A Nothing from a reader returns False here.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function IsNullValue(ByVal e As Object) As Boolean
        Return IsDBNull(e)
    End Function

    ''' <summary>
    ''' Throws on Nothing, because CStr(Nothing) stays Nothing before Length is read.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetStringLength(ByVal e As Object) As Integer
        Return CStr(e).Length
    End Function

    ''' <summary>
    ''' Both here and below, a Nothing joins as an empty string rather than throwing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ConcatTwo(ByVal e As Object, ByVal o As Object) As Object
        Return CStr(e) & CStr(o)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ConcatFour(ByVal e As Object, ByVal o As Object, ByVal p As Object, ByVal q As Object) As Object
        Return CStr(e) & CStr(o) & CStr(p) & CStr(q)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetComboItems(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Items
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetSelectedPage(ByVal e As Object) As Object
        Return DirectCast(e, ComponentFactory.Krypton.Navigator.KryptonNavigator).SelectedPage
    End Function

    ''' <summary>
    ''' Numbers convert as zero to False and anything else to True. A string that is not "True",
    ''' "False" or a number throws.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ToBooleanValue(ByVal e As Object) As Boolean
        Return CBool(e)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ToStringValue(ByVal e As Object) As Object
        Return CStr(e)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub LoadXMLexportInternal()
        modXMLexport.LoadInternal()
    End Sub

    ''' <summary>
    ''' The point p is taken in the client coordinates of the control o, not in screen coordinates.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ShowDropDown(ByVal e As Object, ByVal o As Object, ByVal p As Point)
        DirectCast(e, ToolStripDropDown).Show(DirectCast(o, Control), p)
    End Sub

    ''' <summary>
    ''' Returns False when the box is hidden or disabled and cannot take focus.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function FocusTextBox(ByVal e As Object) As Boolean
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Focus()
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function IsCheckBoxChecked(ByVal e As Object) As Boolean
        Return DirectCast(e, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblSQLpassword(ByVal e As Object) As Object
        Return DirectCast(e, frmCommandXMLexport).lblSQLpassword
    End Function
End Class
