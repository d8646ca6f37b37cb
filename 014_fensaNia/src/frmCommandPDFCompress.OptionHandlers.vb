' Reacts to user choices on the PDF compression form and keeps dependent controls consistent.
' Choosing a PDF compression mode rebuilds the image and monochrome compression lists and their
' defaults. Those two combos then enable or disable their quality sliders, and the slider values
' are echoed into labels. Checkboxes enable their option panels, and the security compatibility
' combo rebuilds the printing and changes permission lists. The small picture boxes beside text
' fields focus that field and open the shared gCMmain context menu at the click point.
Partial Public Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Rebuilds both compression lists for the chosen PDF compression mode. The first Case whose
    ''' value equals the combo text runs, and text matching none leaves the lists and checkbox as
    ''' they were. Each list is cleared before it is refilled, so repeated selections never pile up
    ''' duplicate entries.
    ''' </summary>
    Private Sub cmbPDFcompression_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPDFcompression.SelectedIndexChanged
        Dim _selection As String
        _selection = cmbPDFcompression.Text
        Select Case _selection
            Case ""
                cmbImageCompression.Items.Clear()
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbMonochromeCompression.Items.Clear()
                cmbMonochromeCompression.Items.Add("CCITTFax4")
                cmbMonochromeCompression.Items.Add("None")
                cmbMonochromeCompression.Items.Add("Flate")
                ' Defaults are set only after the lists are rebuilt, so the text can match a new
                ' item. A matching item becomes selected, which raises that combo's
                ' SelectedIndexChanged and updates its slider. Here the monochrome default "None"
                ' is one of the items just added.
                cmbImageCompression.Text = "Flate"
                cmbMonochromeCompression.Text = "None"
                ' This branch and the next disable object streams and force the box unchecked.
                ' Only the third branch enables it, and even then leaves it unchecked so the user
                ' must opt in.
                chkCreateObjectStreams.Enabled = False
                chkCreateObjectStreams.Checked = False
            Case ""
                cmbImageCompression.Items.Clear()
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbMonochromeCompression.Items.Clear()
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbImageCompression.Text = ""
                cmbMonochromeCompression.Text = ""
                chkCreateObjectStreams.Enabled = False
                chkCreateObjectStreams.Checked = False
            ' Unlike the first two branches, this one offers four image choices and enables the
            ' object streams checkbox.
            Case ""
                cmbImageCompression.Items.Clear()
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbImageCompression.Items.Add("")
                cmbMonochromeCompression.Items.Clear()
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbMonochromeCompression.Items.Add("")
                cmbImageCompression.Text = ""
                cmbMonochromeCompression.Text = ""
                chkCreateObjectStreams.Enabled = True
                chkCreateObjectStreams.Checked = False
        End Select
    End Sub

    ''' <summary>
    ''' Enables the image quality slider only for the values listed in the Case. Every other value,
    ''' including text that matches no item, disables it.
    ''' </summary>
    Private Sub cmbImageCompression_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbImageCompression.SelectedIndexChanged
        Dim _PDFvalue As String
        _PDFvalue = cmbImageCompression.Text
        Select Case _PDFvalue
            Case "", ""
                tbImage.Enabled = True
            Case Else
                tbImage.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same rule as the image handler to the monochrome slider.
    ''' </summary>
    Private Sub cmbMonochromeCompression_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonochromeCompression.SelectedIndexChanged
        Dim _PDFvalue As String
        _PDFvalue = cmbMonochromeCompression.Text
        Select Case _PDFvalue
            Case "", ""
                tbMonochrome.Enabled = True
            Case Else
                tbMonochrome.Enabled = False
        End Select
    End Sub

    Private Sub picIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picIcon.DoubleClick
        ' A new registration form is created on each double-click and disposed once showForm
        ' returns, so no instance is reused.
        Dim _register As New frmPDFCompressRegistration
        _register.showForm()
        _register.Dispose()
    End Sub

    Private Sub tbImage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbImage.ValueChanged
        ' Value is an Integer converted implicitly to text. Refresh repaints at once so the label
        ' keeps up while the slider is dragged.
        lblValue1.Text = tbImage.Value
        lblValue1.Refresh()
    End Sub

    Private Sub tbMonochrome_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMonochrome.ValueChanged
        ' Echoes the monochrome slider value the same way as the image label.
        lblValue2.Text = tbMonochrome.Value
        lblValue2.Refresh()
    End Sub

    Private Sub chkEncrypt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncrypt.CheckedChanged
        ' Disabling the panel disables every child control inside it, so the encryption options
        ' can be edited only while the box is checked.
        panelEncrypt.Enabled = chkEncrypt.Checked
    End Sub

    Private Sub chkPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPassword.CheckedChanged
        ' Mirrors the checkbox onto the password panel in the same way.
        panelPassword.Enabled = chkPassword.Checked
    End Sub

    ''' <summary>
    ''' Rebuilds the permission lists and visible options for the chosen compatibility level. The
    ''' first branch hides both extra options, with two printing and three change choices. The
    ''' second shows only text access, with three and four. The next two show both, with three and
    ''' four, and the last shows both, with three and five. Text matching no Case changes nothing.
    ''' </summary>
    Private Sub cmbSecurityCompatibility_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSecurityCompatibility.SelectedIndexChanged
        Dim _selection As String
        _selection = cmbSecurityCompatibility.Text
        Select Case _selection
            Case ""
                lblInfo.Text = ""
                optEncryptExcept.Visible = False
                chkEnableTextAccess.Visible = False
                ' Lists are cleared before refilling so switching levels never mixes old and new
                ' choices. The default text is set afterwards so it can select one of the new
                ' items.
                cmbPrinting.Items.Clear()
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Text = ""
                cmbChanges.Items.Clear()
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Text = ""
            Case ""
                lblInfo.Text = ""
                optEncryptExcept.Visible = False
                chkEnableTextAccess.Visible = True
                cmbPrinting.Items.Clear()
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Text = ""
                cmbChanges.Items.Clear()
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Text = ""
            Case ""
                lblInfo.Text = ""
                optEncryptExcept.Visible = True
                chkEnableTextAccess.Visible = True
                cmbPrinting.Items.Clear()
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Text = ""
                cmbChanges.Items.Clear()
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Text = ""
            Case ""
                lblInfo.Text = ""
                optEncryptExcept.Visible = True
                chkEnableTextAccess.Visible = True
                cmbPrinting.Items.Clear()
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Text = ""
                cmbChanges.Items.Clear()
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Text = ""
            Case ""
                lblInfo.Text = ""
                optEncryptExcept.Visible = True
                chkEnableTextAccess.Visible = True
                cmbPrinting.Items.Clear()
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Items.Add("")
                cmbPrinting.Text = ""
                cmbChanges.Items.Clear()
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Items.Add("")
                cmbChanges.Text = ""
        End Select
    End Sub

    Private Sub picSource1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource1.MouseDown
        ' Focus moves to the paired text box before the menu opens. One gCMmain menu serves every
        ' field, so the focus is what ties it to this one. e.Location is relative to the clicked
        ' picture box, which matches the control passed to Show.
        txtSourcefile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        ' Uses the same focus-then-menu pattern for the output path field.
        txtOutput.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picAuthor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAuthor.MouseDown
        ' Uses the same pattern for the author field.
        txtAuthor.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picKeywords_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picKeywords.MouseDown
        ' Uses the same pattern for the keywords field.
        txtKeywords.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSubject_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSubject.MouseDown
        ' Uses the same pattern for the subject field.
        txtSubject.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTitle.MouseDown
        ' Uses the same pattern for the title field.
        txtTitle.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picOpenToPage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOpenToPage.MouseDown
        ' Uses the same focus-then-menu pattern. DirectCast gives the same result as CType here,
        ' because sender is already a Control reference.
        Me.txtOpenToPage.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub
End Class
