' Pressing an icon picture box beside a barcode setting opens a shared menu, gCMmain. Every
' handler runs in the same order: it moves focus to the input that belongs to the icon, clears any
' highlighted text if that input is a combo box, and then shows gCMmain where the pointer was
' pressed on the icon. The handlers share no state apart from the form's controls and gCMmain.
' Each handler is wired to a single picture box through its Handles clause.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmCommandPDFDraw2Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' A field must be declared WithEvents for a Handles clause below to bind to it, so removing
    ''' WithEvents from one of these picture boxes stops its handler from compiling.
    ''' </summary>
    Private WithEvents KryptonPage12 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents picMode As System.Windows.Forms.PictureBox
    Private WithEvents picEncoding As System.Windows.Forms.PictureBox
    Private WithEvents KryptonPage11 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents picHeight As System.Windows.Forms.PictureBox
    Private WithEvents picPage As System.Windows.Forms.PictureBox
    Private WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents KryptonPage7 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents picEncodingQRCode As System.Windows.Forms.PictureBox
    Private WithEvents picMargin As System.Windows.Forms.PictureBox
    Private WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents picSource As System.Windows.Forms.PictureBox
    Private WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Private WithEvents picRatioCompactPdf417 As System.Windows.Forms.PictureBox
    Private WithEvents picRatioMacroPdf417 As System.Windows.Forms.PictureBox
    Private WithEvents picBarWidthMicroPdf417 As System.Windows.Forms.PictureBox
    Private WithEvents picRatioMicroPdf417 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This runs for any mouse button, because the handler does not check which one was pressed.
    ''' Focus moves to the combo before the menu appears, so the page size field is the focused
    ''' control when gCMmain opens.
    ''' </summary>
    Private Sub picPageSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPageSize.MouseDown
        Me.cmbPageSize.Focus()
        ' Focusing a combo box can select its text. Setting the length to zero leaves the caret
        ' with no highlighted range, so the value does not show as selected behind the menu.
        Me.cmbPageSize.SelectionLength = 0
        ' e.Location is relative to the picture box, and that same control is passed as the first
        ' argument, so the menu opens where the pointer was pressed. For example, a press at (4,
        ' 6) inside the icon opens the menu 4 pixels right of and 6 pixels below the icon's
        ' top-left corner. CType expects sender to be a Control, which holds because only a
        ' picture box raises this event.
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    ''' <summary>
    ''' Text box handlers only move focus; unlike the combo handlers, they do not clear a selection.
    ''' </summary>
    Private Sub picWidth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWidth.MouseDown
        Me.txtWidth.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picHeight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeight.MouseDown
        Me.txtHeight.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picMargin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMargin.MouseDown
        Me.txtMargin.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picBarWidthMicroPdf417_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBarWidthMicroPdf417.MouseDown
        Me.txtBarWidthMicroPdf417.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    ''' <summary>
    ''' This follows the same pattern as page size: focus, clear the selection, then show the menu.
    ''' </summary>
    Private Sub picEncoding_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEncoding.MouseDown
        Me.cmbEncoding.Focus()
        Me.cmbEncoding.SelectionLength = 0
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMode.MouseDown
        Me.cmbMode.Focus()
        Me.cmbMode.SelectionLength = 0
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picModuleSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModuleSize.MouseDown
        Me.txtModuleSize.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picRatioCompactPdf417_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRatioCompactPdf417.MouseDown
        ' The text box name is spelled exactly as the form declares it, and it must match or this
        ' line will not compile.
        Me.txtRationCompactPdf417.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picRatioMacroPdf417_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRatioMacroPdf417.MouseDown
        Me.txtRatioMacroPdf417.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picRatioMicroPdf417_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRatioMicroPdf417.MouseDown
        Me.txtRatioMicroPdf417.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picRatioPDF417_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRatioPDF417.MouseDown
        Me.txtRatioPDF417.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picEncodingSemacode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEncodingSemacode.MouseDown
        Me.cmbEncodingSemacode.Focus()
        Me.cmbEncodingSemacode.SelectionLength = 0
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picEncodingQRCode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEncodingQRCode.MouseDown
        Me.cmbEncodingQRCode.Focus()
        Me.cmbEncodingQRCode.SelectionLength = 0
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picModuleSizeQRCode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModuleSizeQRCode.MouseDown
        Me.txtModuleSizeQRCode.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picModuleSizeSemacode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModuleSizeSemacode.MouseDown
        ' Without Me the call still reaches the same form control, so the behaviour matches the
        ' other handlers.
        txtModuleSizeSemacode.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    ''' <summary>
    ''' To add a new icon, declare a WithEvents picture box and write a handler that keeps this same
    ''' order.
    ''' </summary>
    Private Sub picModuleSizeDataMatrix_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picModuleSizeDataMatrix.MouseDown
        Me.txtModuleSizeDataMatrix.Focus()
        gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

End Class
