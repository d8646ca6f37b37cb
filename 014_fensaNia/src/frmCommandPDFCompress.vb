' Fills the controls of a PDF compression and security dialog from the shared string array gData
' when the form loads, and closes it with a Cancel result when the Cancel button is clicked. Each
' gData slot maps to one control by position, from slot 0 up to slot 27, so the caller must fill
' the array before showing the form.
Imports PDFTechLib.PDFTech


Partial Public Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Most slots are applied only when non-empty, so an empty slot keeps the control's current
    ''' value. Boolean slots are converted from strings by Visual Basic, so "True", "False" or
    ''' numeric text work, and any other text throws.
    ''' </summary>
    Private Sub frmCommandPDFCompress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' The combo boxes are cleared first, so a combo whose slot is empty shows blank text
            ' rather than its designer text.
            .cmbSecurityCompatibility.Text = ""
            .cmbPDFcompression.Text = ""
            .cmbOption.Text = ""
            .cmbNavigationTab.Text = ""
            .cmbPageLayout.Text = ""
            .cmbMagnification.Text = ""
            .txtSourcefile.Text = gData(0)
            .txtOutput.Text = gData(1)
            If gData(2) <> "" Then .chkSource.Checked = gData(2)
            If gData(3) <> "" Then .cmbSecurityCompatibility.Text = gData(3)
            If gData(4) <> "" Then .cmbPDFcompression.Text = gData(4)
            If gData(5) <> "" Then .cmbImageCompression.Text = gData(5)
            ' Integer.Parse throws on non-numeric text, and a TrackBar throws if the value lies
            ' outside its Minimum to Maximum range.
            If gData(6) <> "" Then .tbImage.Value = Integer.Parse(gData(6))
            If gData(7) <> "" Then .cmbMonochromeCompression.Text = gData(7)
            If gData(8) <> "" Then .tbMonochrome.Value = Integer.Parse(gData(8))
            If gData(9) <> "" Then
                ' Slot 9 packs eight flags, one character each, which convert as numbers. For
                ' example "10000001" checks only object streams and fast web viewing. A string
                ' shorter than eight characters makes Substring throw.
                .chkCreateObjectStreams.Checked = gData(9).Substring(0, 1)
                .chkRemoveBookmarks.Checked = gData(9).Substring(1, 1)
                .chkRemoveAnnotations.Checked = gData(9).Substring(2, 1)
                .chkRemoveForms.Checked = gData(9).Substring(3, 1)
                .chkRemoveLabels.Checked = gData(9).Substring(4, 1)
                .chkRemoveLayers.Checked = gData(9).Substring(5, 1)
                .chkRemoveArticles.Checked = gData(9).Substring(6, 1)
                .chkFastWebViewing.Checked = gData(9).Substring(7, 1)
            End If
            If gData(10) <> "" Then .chkEncrypt.Checked = gData(10)
            ' Only "True", as cmdOk_Click stores it, selects encrypt-all. "False" or an empty slot
            ' selects encrypt-except.
            If gData(11) <> "True" Then .optEncryptExcept.Checked = True Else .optEncryptAll.Checked = True
            If gData(12) <> "" Then .chkPassword.Checked = gData(12)
            ' Any PWIDENT markers in the stored value are removed before the password is shown.
            If gData(13) <> "" Then .txtOpenPassword.Text = Replace(gData(13), PWIDENT, "")
            If gData(14) <> "" Then .txtChangePermissionPassword.Text = Replace(gData(14), PWIDENT, "")
            If gData(15) <> "" Then .cmbPrinting.Text = gData(15)
            If gData(16) <> "" Then .cmbChanges.Text = gData(16)
            If gData(17) <> "" Then .chkEnableCopying.Checked = gData(17)
            If gData(18) <> "" Then .chkEnableTextAccess.Checked = gData(18)
            .txtTitle.Text = gData(19)
            .txtAuthor.Text = gData(20)
            .txtSubject.Text = gData(21)
            If gData(22) <> "" Then .txtKeywords.Text = Replace(gData(22), "", "")
            If gData(23) <> "" Then .cmbNavigationTab.Text = gData(23)
            If gData(24) <> "" Then .cmbPageLayout.Text = gData(24)
            If gData(25) <> "" Then .cmbMagnification.Text = gData(25)
            If gData(26) <> "" Then .txtOpenToPage.Text = gData(26)
            If gData(27) <> "" Then
                ' Slot 27 packs five window flags in the same one-character form and needs at
                ' least five characters.
                chkResizeWindow.Checked = gData(27).Substring(0, 1)
                chkCenterWindow.Checked = gData(27).Substring(1, 1)
                .chkHideMenuBar.Checked = gData(27).Substring(2, 1)
                chkHideToolbars.Checked = gData(27).Substring(3, 1)
                chkHideWindowControls.Checked = gData(27).Substring(4, 1)
            End If
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a modally shown form closes it and returns Cancel to the caller.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    End Class
