' Static helpers hand out this form's controls and run common WinForms, Krypton and Visual Basic
' string operations on values passed in as Object. Each helper turns its Object arguments back
' into the expected type with DirectCast, calls one member, and returns the result as Object or a
' plain value. A wrong runtime type throws InvalidCastException at that cast, and a Nothing
' control or form fails when its member is used. Every method is marked NoInlining, so the JIT
' keeps it as a separate call rather than folding it into the caller.
Imports System.Runtime.CompilerServices

Partial Class frmCommandSMTPmail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The form argument must be a frmCommandSMTPmail instance; the control is returned as stored
    ''' in its field, so Nothing comes back if InitializeComponent has not yet created it.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtCCaddress(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).txtCCaddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicCCaddress(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).picCCaddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel5(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).KryptonLabel5
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRecipientName(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).txtRecipientName
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicRecipientName(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).picRecipientName
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel1(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).KryptonLabel1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtSenderAddress(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).txtSenderAddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSenderAddress(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).picSenderAddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetKryptonLabel2(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).KryptonLabel2
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSenderName(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).picSenderName
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPicSMTPserver(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).picSMTPserver
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetPictureBox1(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).PictureBox1
    End Function

    ''' <summary>
    ''' Works on any PictureBox or subclass, since DirectCast accepts derived types.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetPictureSizeMode(target As Object, value As System.Windows.Forms.PictureBoxSizeMode)
        DirectCast(target, System.Windows.Forms.PictureBox).SizeMode = value
    End Sub

    ''' <summary>
    ''' AutoScaleDimensions is the reference size that later scaling is measured against, so it is
    ''' normally set while layout is suspended, before controls are added.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetAutoScaleDimensions(target As Object, value As System.Drawing.SizeF)
        DirectCast(target, System.Windows.Forms.ContainerControl).AutoScaleDimensions = value
    End Sub

    ''' <summary>
    ''' Passing True runs any layout that was deferred while layout was suspended; False only lifts
    ''' the suspension and leaves layout to the next trigger.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ResumeControlLayout(target As Object, performLayout As Boolean)
        DirectCast(target, System.Windows.Forms.Control).ResumeLayout(performLayout)
    End Sub

    ''' <summary>
    ''' Closes a BeginInit call made earlier on the same component; the component may defer applying
    ''' property values until this point.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub EndInitialization(target As Object)
        DirectCast(target, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Each call adds another subscription, so calling it twice with the same delegate makes the
    ''' handler run twice per click.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddClickHandler(target As Object, handler As Object)
        AddHandler DirectCast(target, System.Windows.Forms.Control).Click, DirectCast(handler, System.EventHandler)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub AddMouseDownHandler(target As Object, handler As Object)
        AddHandler DirectCast(target, System.Windows.Forms.Control).MouseDown, DirectCast(handler, System.Windows.Forms.MouseEventHandler)
    End Sub

    ''' <summary>
    ''' Removal matches by delegate equality, so it needs a delegate for the same method and target
    ''' that was added; if none matches, the call does nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub RemoveMouseDownHandler(target As Object, handler As Object)
        RemoveHandler DirectCast(target, System.Windows.Forms.Control).MouseDown, DirectCast(handler, System.Windows.Forms.MouseEventHandler)
    End Sub

    ''' <summary>
    ''' Returns the zero-based index at which the item landed, for example 0 for the first item
    ''' added to an empty list.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function AddComboItem(items As Object, item As Object) As Integer
        Return DirectCast(items, System.Windows.Forms.ComboBox.ObjectCollection).Add(item)
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetComboItems(comboBox As Object) As Object
        Return DirectCast(comboBox, ComponentFactory.Krypton.Toolkit.KryptonComboBox).Items
    End Function

    ''' <summary>
    ''' Setting an empty string clears the error icon for that control.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetControlError(provider As Object, control As Object, message As Object)
        DirectCast(provider, System.Windows.Forms.ErrorProvider).SetError(DirectCast(control, System.Windows.Forms.Control), DirectCast(message, String))
    End Sub

    ''' <summary>
    ''' StrComp returns -1, 0 or 1 and treats Nothing as an empty string. With textCompare True,
    ''' "abc" against "ABC" gives 0; with False the binary comparison gives 1, because lowercase
    ''' letters have higher code values.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function CompareText(left As Object, right As Object, textCompare As Boolean) As Integer
        Return StrComp(DirectCast(left, String), DirectCast(right, String), If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetErrorProvider1(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).ErrorProvider1
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTxtRecipientAddress(form As Object) As Object
        Return DirectCast(form, frmCommandSMTPmail).txtRecipientAddress
    End Function

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetTextBoxText(textBox As Object) As Object
        Return DirectCast(textBox, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Text
    End Function

    ''' <summary>
    ''' start is 1-based and the result begins at start, dropping earlier characters.
    ''' Replace("a.b.c", ".", "", 3, -1, Binary) gives "bc", and a count of -1 replaces every match.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ReplaceText(expression As Object, find As Object, replacement As Object, start As Integer, count As Integer, compare As CompareMethod) As Object
        Return Replace(DirectCast(expression, String), DirectCast(find, String), DirectCast(replacement, String), start, count, compare)
    End Function

    ''' <summary>
    ''' The &amp; operator treats a Nothing string as empty, so joining Nothing and "x" gives "x".
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function ConcatText(first As Object, second As Object) As Object
        Return DirectCast(first, String) & DirectCast(second, String)
    End Function

    ''' <summary>
    ''' A name set before the dialog is shown appears as the preselected file name.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub SetDialogFileName(dialog As Object, fileName As Object)
        DirectCast(dialog, System.Windows.Forms.FileDialog).FileName = DirectCast(fileName, String)
    End Sub

    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetDialogFileName(dialog As Object) As Object
        Return DirectCast(dialog, System.Windows.Forms.FileDialog).FileName
    End Function

    ''' <summary>
    ''' Returns False when the text box cannot take focus, for example while it is hidden or
    ''' disabled.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function FocusTextBox(textBox As Object) As Boolean
        Return DirectCast(textBox, ComponentFactory.Krypton.Toolkit.KryptonTextBox).Focus()
    End Function

    ''' <summary>
    ''' The point is in client coordinates of the control that raised the mouse event.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Function GetMouseLocation(args As Object) As System.Drawing.Point
        Return DirectCast(args, System.Windows.Forms.MouseEventArgs).Location
    End Function

    ''' <summary>
    ''' position is read relative to the given control's client area. Using a MouseDown location
    ''' with the control that raised that event therefore opens the menu at the pointer.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Friend Shared Sub ShowDropDown(dropDown As Object, control As Object, position As System.Drawing.Point)
        DirectCast(dropDown, System.Windows.Forms.ToolStripDropDown).Show(DirectCast(control, System.Windows.Forms.Control), position)
    End Sub
End Class
