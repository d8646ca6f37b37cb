Imports System.Runtime.CompilerServices

Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Each helper takes and returns Object and uses DirectCast, so a wrong type throws
    ''' InvalidCastException. Nothing passes the cast, and the member access then throws
    ''' NullReferenceException. NoInlining keeps each helper a separate call after JIT compilation.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetChkIgnoreDate(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).chkIgnoreDate
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRenameDestination(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtRenameDestination
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtPort(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRenameSource(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtRenameSource
    End Function

    ''' <summary>
    ''' The text is cast to String, so a non-string message throws rather than being converted.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetProviderError(d As Object, e As Object, o As Object)
        DirectCast(d, System.Windows.Forms.ErrorProvider).SetError(DirectCast(e, System.Windows.Forms.Control), DirectCast(o, String))
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetNavigatorSelectedPage(d As Object, e As Object)
        DirectCast(d, ComponentFactory.Krypton.Navigator.KryptonNavigator).SelectedPage = DirectCast(e, ComponentFactory.Krypton.Navigator.KryptonPage)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtPassword(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtPassword
    End Function

    ''' <summary>
    ''' The text comes back as Object; callers must cast it before using string members.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxText(d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetCheckBoxChecked(d As Object) As Boolean
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonCheckBox).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetRadioButtonChecked(d As Object) As Boolean
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonRadioButton).Checked
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtProxyHost(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtProxyHost
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetComboBoxText(d As Object) As Object
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Text
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicProxyPort(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).picProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyPort(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblProxyPort
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetLblProxyHost(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).lblProxyHost
    End Function

    ''' <summary>
    ''' The point is in client coordinates of the control e, not the screen. A MouseEventArgs
    ''' location from that same control can be passed straight in.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ShowDropDown(d As Object, e As Object, o As System.Drawing.Point)
        DirectCast(d, System.Windows.Forms.ToolStripDropDown).Show(DirectCast(e, System.Windows.Forms.Control), o)
    End Sub

    ''' <summary>
    ''' The location is relative to the control that raised the mouse event, which is what
    ''' ShowDropDown expects when e is that control.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetMouseLocation(d As Object) As System.Drawing.Point
        Return DirectCast(d, System.Windows.Forms.MouseEventArgs).Location
    End Function

    ''' <summary>
    ''' Focus returns False when the text box cannot take focus, for example when it is hidden or
    ''' disabled, so callers should check the result.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function FocusTextBox(d As Object) As Boolean
        Return DirectCast(d, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Focus()
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtLogfile(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).txtLogfile
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDialogFileName(d As Object, e As Object)
        DirectCast(d, System.Windows.Forms.FileDialog).FileName = DirectCast(e, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetOpenFileDialog(d As Object) As Object
        Return DirectCast(d, frmCommandFTP).OpenFileDialog
    End Function

    ''' <summary>
    ''' An empty e always gives True, and a Nothing e throws ArgumentNullException, so an empty
    ''' search text matches every string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function StringContains(d As Object, e As Object) As Boolean
        Return DirectCast(d, String).Contains(DirectCast(e, String))
    End Function
End Class
