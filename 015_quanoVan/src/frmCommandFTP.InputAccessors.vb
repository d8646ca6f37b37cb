' Shared helpers that take every argument as Object, cast it with DirectCast to this form or to a
' Windows Forms or Krypton type, and read or write one member. A caller first passes the form
' instance to a GetTxt, GetChk, GetLbl or GetPic helper to get a control. It then passes that
' control to a generic helper such as GetTextBoxText, GetCheckBoxChecked or FocusTextBox. The
' helpers keep no state, so they can be called in any order. A wrong runtime type raises
' InvalidCastException rather than returning Nothing.
Imports System.Runtime.CompilerServices

Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' NoInlining keeps each helper as its own call frame, so the JIT never merges its body into
    ''' the caller.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreDate(frm As Object) As Object
        ' DirectCast passes Nothing through, so a Nothing frm reaches the field access and throws
        ' NullReferenceException.
        Return DirectCast(frm, frmCommandFTP).chkIgnoreDate
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRenameDestination(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtRenameDestination
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtPort(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRenameSource(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtRenameSource
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetProviderError(errorProvider As Object, ctl As Object, message As Object)
        ' Passing an empty message makes ErrorProvider remove the error icon from ctl, so the same
        ' helper both sets and clears validation errors.
        DirectCast(errorProvider, System.Windows.Forms.ErrorProvider).SetError(DirectCast(ctl, System.Windows.Forms.Control), DirectCast(message, String))
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNavigatorSelectedPage(nav As Object, value As Object)
        ' value must be a KryptonPage, presumably one of this navigator's pages; another type
        ' fails the cast before SelectedPage is assigned.
        DirectCast(nav, ComponentFactory.Krypton.Navigator.KryptonNavigator).SelectedPage = DirectCast(value, ComponentFactory.Krypton.Navigator.KryptonPage)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtPassword(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtPassword
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxText(txt As Object) As Object
        ' The Text string comes back boxed as Object, so callers cast it back before comparing it
        ' or passing it to StringContains.
        Return DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxChecked(chk As Object) As Boolean
        ' Unlike the text getters, this returns a typed Boolean, so callers can test it directly.
        Return DirectCast(chk, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetRadioButtonChecked(opt As Object) As Boolean
        Return DirectCast(opt, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyHost(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtProxyHost
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetComboBoxText(cmb As Object) As Object
        ' This reads the combo box's text property, not the selected item object, so typed text
        ' that matches no list entry is returned as it is.
        Return DirectCast(cmb, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyPort(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).picProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyPort(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyHost(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).lblProxyHost
    End Function

    ''' <summary>
    ''' The point is in client coordinates of the control ctl, not the screen. A MouseEventArgs
    ''' location from that same control can be passed straight in.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ShowDropDown(menu As Object, ctl As Object, location As System.Drawing.Point)
        ' The drop-down opens at location offset from ctl's client origin.
        DirectCast(menu, System.Windows.Forms.ToolStripDropDown).Show(DirectCast(ctl, System.Windows.Forms.Control), location)
    End Sub

    ''' <summary>
    ''' The location is relative to the control that raised the mouse event, which is what
    ''' ShowDropDown expects when ctl is that control.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetMouseLocation(args As Object) As System.Drawing.Point
        Return DirectCast(args, System.Windows.Forms.MouseEventArgs).Location
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function FocusTextBox(txt As Object) As Boolean
        ' The Boolean is Focus's own result, so the caller can tell whether focus actually moved
        ' to the box.
        Return DirectCast(txt, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Focus()
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtLogfile(frm As Object) As Object
        Return DirectCast(frm, frmCommandFTP).txtLogfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDialogFileName(dlg As Object, value As Object)
        ' FileName pre-fills the name field, so this must run before the dialog is shown to take
        ' effect.
        DirectCast(dlg, System.Windows.Forms.FileDialog).FileName = DirectCast(value, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOpenFileDialog(frm As Object) As Object
        ' Returns the dialog component itself, which callers pass to SetDialogFileName.
        Return DirectCast(frm, frmCommandFTP).OpenFileDialog
    End Function

    ''' <summary>
    ''' An empty part always gives True, and a Nothing part throws ArgumentNullException, so an empty
    ''' search text matches every string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function StringContains(text As Object, part As Object) As Boolean
        ' A Nothing text throws NullReferenceException when Contains is called on it; the match is
        ' case-sensitive and ordinal.
        Return DirectCast(text, String).Contains(DirectCast(part, String))
    End Function
End Class
