' Static helpers that take and return Object, cast to the concrete form, control or library type,
' and then read or set one member, call one method or wire one event. Callers can reach the form's
' controls, event wiring, string routines and late binding this way without typed references.
' Getters return the form's control fields as Object, and setters and event helpers take those
' objects back and cast them again, so a caller usually pairs a Get... call with a Set..., handler
' or text call. No state is held here. Each object cast is a DirectCast, so a wrong type throws
' InvalidCastException instead of being converted, and Nothing passes the cast but then fails on
' member access.
Imports System.Runtime.CompilerServices

Partial Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' frm must be a frmCommandXMLexport instance. If frm is Nothing, reading the field throws
    ''' NullReferenceException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSQLusername(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).picSQLusername
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxImage(ByVal pic As Object, ByVal img As Object)
        ' Passing Nothing for img clears the displayed image, because DirectCast of Nothing yields
        ' Nothing.
        DirectCast(pic, PictureBox).Image = DirectCast(img, Image)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSQLcatalog(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).txtSQLcatalog
    End Function

    ''' <summary>
    ''' Setting tabStop to False takes the picture box out of keyboard Tab navigation and leaves its
    ''' TabIndex unchanged.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabStop(ByVal pic As Object, ByVal tabStop As Boolean)
        DirectCast(pic, PictureBox).TabStop = tabStop
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel21(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).KryptonLabel21
    End Function

    ''' <summary>
    ''' Returns the label's Values object rather than a string. lbl must be a KryptonLabel, and a
    ''' plain WinForms Label fails the cast.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLabelValues(ByVal lbl As Object) As Object
        Return DirectCast(lbl, ComponentFactory.Krypton.Toolkit.KryptonLabel).Values
    End Function

    ''' <summary>
    ''' Padding is a structure, so the control receives its own copy of margin.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlMargin(ByVal ctl As Object, ByVal margin As Padding)
        DirectCast(ctl, Control).Margin = margin
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPictureBox1(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).PictureBox1
    End Function

    ''' <summary>
    ''' A negative tabIndex makes the TabIndex setter throw ArgumentOutOfRangeException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureBoxTabIndex(ByVal pic As Object, ByVal tabIndex As Integer)
        DirectCast(pic, PictureBox).TabIndex = tabIndex
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmdCancel(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).cmdCancel
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicIcon(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).picIcon
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonPanel(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).KryptonPanel
    End Function

    ''' <summary>
    ''' Closes a BeginInit/EndInit pair. It belongs after the component's properties are set, and a
    ''' component without ISupportInitialize throws InvalidCastException.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub EndInitComponent(ByVal component As Object)
        DirectCast(component, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Forces an immediate layout pass of ctl and its children, as needed after layout was
    ''' suspended during setup.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub PerformControlLayout(ByVal ctl As Object)
        DirectCast(ctl, Control).PerformLayout()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddFormLoadHandler(ByVal frm As Object, ByVal handler As Object)
        ' handler must already be an EventHandler delegate. A delegate of another type fails the
        ' cast.
        AddHandler DirectCast(frm, Form).Load, DirectCast(handler, EventHandler)
    End Sub

    ''' <summary>
    ''' RemoveHandler detaches only a delegate equal to one added earlier, such as the one passed to
    ''' AddMouseDownHandler. A delegate that was never added is ignored without error.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveMouseDownHandler(ByVal ctl As Object, ByVal handler As Object)
        RemoveHandler DirectCast(ctl, Control).MouseDown, DirectCast(handler, MouseEventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddMouseDownHandler(ByVal ctl As Object, ByVal handler As Object)
        AddHandler DirectCast(ctl, Control).MouseDown, DirectCast(handler, MouseEventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveClickHandler(ByVal ctl As Object, ByVal handler As Object)
        RemoveHandler DirectCast(ctl, Control).Click, DirectCast(handler, EventHandler)
    End Sub

    ''' <summary>
    ''' Resolves the member named by memberName at run time, so a misspelled or renamed member fails
    ''' only when the call runs (a MissingMemberException), never at build time. arguments holds the
    ''' arguments, argumentNames their names, typeArguments the type arguments, and copyBack the
    ''' by-reference copy-back flags, in the order the late binder expects.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function LateGetMember(ByVal instance As Object, ByVal targetType As Type, ByVal memberName As Object, ByVal arguments As Object, ByVal argumentNames As Object, ByVal typeArguments As Object, ByVal copyBack As Object) As Object
        ' memberName goes through CStr, so a non-string name is turned into its text before the
        ' lookup.
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(instance, targetType, CStr(memberName), DirectCast(arguments, Object()), DirectCast(argumentNames, String()), DirectCast(typeArguments, Type()), DirectCast(copyBack, Boolean()))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub DisposeObject(ByVal target As Object)
        ' After this call the target must not be used again by the caller.
        DirectCast(target, IDisposable).Dispose()
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetTextBoxText(ByVal txt As Object, ByVal value As Object)
        ' value goes through CStr, so the number 42 becomes "42".
        DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text = CStr(value)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxText(ByVal txt As Object) As Object
        Return DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtXMLOutputFile(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).txtXMLOutputFile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetProviderError(ByVal provider As Object, ByVal ctl As Object, ByVal message As Object)
        ' An empty message clears the error icon beside ctl. A non-empty message shows the icon
        ' with that text as its tooltip.
        DirectCast(provider, ErrorProvider).SetError(DirectCast(ctl, Control), CStr(message))
    End Sub

    ''' <summary>
    ''' StrComp returns -1, 0 or 1. With ignoreCase True the case is ignored (so "abc" against "ABC"
    ''' gives 0), and with ignoreCase False the compare is by character code. A Nothing on either
    ''' side counts as an empty string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function CompareText(ByVal text1 As Object, ByVal text2 As Object, ByVal ignoreCase As Boolean) As Integer
        ' With ignoreCase False, "a" against "B" gives 1, because code 97 is greater than code 66.
        ' With ignoreCase True the same pair gives -1.
        Return StrComp(CStr(text1), CStr(text2), If(ignoreCase, CompareMethod.Text, CompareMethod.Binary))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPageText(ByVal page As Object) As Object
        Return DirectCast(page, ComponentFactory.Krypton.Navigator.KryptonPage).Text
    End Function

    ''' <summary>
    ''' Splits on any single character in separators, and each run of adjacent separators yields
    ''' empty entries. For example "a,,b" split on "," gives three parts.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function SplitString(ByVal text As Object, ByVal separators As Object) As Object
        ' CStr of Nothing is Nothing, so a Nothing text throws NullReferenceException at Split.
        Return CStr(text).Split(DirectCast(separators, Char()))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkSQLserverUseLogon(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).chkSQLserverUseLogon
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function MakeSpaces(ByVal count As Integer) As Object
        ' Space(3) gives three blanks, a count of 0 gives an empty string, and a negative count
        ' throws ArgumentException.
        Return Space(count)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCmbDSN(ByVal frm As Object) As Object
        Return DirectCast(frm, frmCommandXMLexport).cmbDSN
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function AddComboItem(ByVal items As Object, ByVal item As Object) As Integer
        ' Returns the zero-based index the item received. In a sorted combo box this need not be
        ' the last position.
        Return DirectCast(items, ComboBox.ObjectCollection).Add(item)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function IsNullValue(ByVal value As Object) As Boolean
        ' True only for DBNull.Value, as returned for a database column with no value. A plain
        ' Nothing gives False.
        Return IsDBNull(value)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetStringLength(ByVal value As Object) As Integer
        ' A Nothing value throws NullReferenceException here, because CStr leaves it as Nothing
        ' before Length is read.
        Return CStr(value).Length
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ConcatTwo(ByVal first As Object, ByVal second As Object) As Object
        ' The & operator treats Nothing as an empty string, so ConcatTwo(Nothing, "x") gives "x".
        Return CStr(first) & CStr(second)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ConcatFour(ByVal first As Object, ByVal second As Object, ByVal third As Object, ByVal fourth As Object) As Object
        ' Each part is converted with CStr before joining, so numbers appear as their text, for
        ' example 1, "-", 2, "" gives "1-2".
        Return CStr(first) & CStr(second) & CStr(third) & CStr(fourth)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetComboItems(ByVal cmb As Object) As Object
        Return DirectCast(cmb, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Items
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetSelectedPage(ByVal nav As Object) As Object
        ' SelectedPage can be Nothing when the navigator has no selected page, and passing that to
        ' GetPageText then throws.
        Return DirectCast(nav, ComponentFactory.Krypton.Navigator.KryptonNavigator).SelectedPage
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ToBooleanValue(ByVal value As Object) As Boolean
        ' CBool maps 0 to False and any other number to True. It accepts the strings "True" and
        ' "False", and other text throws InvalidCastException.
        Return CBool(value)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ToStringValue(ByVal value As Object) As Object
        Return CStr(value)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub LoadXMLexportInternal()
        ' Passes no arguments, so what gets loaded is decided entirely inside
        ' modXMLexport.LoadInternal.
        modXMLexport.LoadInternal()
    End Sub

    ''' <summary>
    ''' The point location is taken in the client coordinates of the control ctl, not in screen
    ''' coordinates.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ShowDropDown(ByVal menu As Object, ByVal ctl As Object, ByVal location As Point)
        DirectCast(menu, ToolStripDropDown).Show(DirectCast(ctl, Control), location)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function FocusTextBox(ByVal txt As Object) As Boolean
        ' Focus returns False when the text box cannot take focus, for example while it is hidden
        ' or disabled.
        Return DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Focus()
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function IsCheckBoxChecked(ByVal chk As Object) As Boolean
        ' Reads only the Checked flag, so an indeterminate check state also reads as True.
        Return DirectCast(chk, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblSQLpassword(ByVal frm As Object) As Object
        ' frm must be a frmCommandXMLexport, and the label is returned as Object for use with the
        ' other helpers.
        Return DirectCast(frm, frmCommandXMLexport).lblSQLpassword
    End Function
End Class
