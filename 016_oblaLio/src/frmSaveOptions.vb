''' <summary>
''' Edits the shared gSaveOptions string for the image format named before its colon. When shown, it
''' parses the text after the colon, fills that format's controls, sets the heading and brings the
''' matching panel to the front. OK rebuilds the string from those controls, and Cancel only closes
''' the dialog without changing it. The format prefix must already be in gSaveOptions before the
''' dialog opens, because both handlers branch on it.
''' </summary>
Public Class frmSaveOptions

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Exit Sub
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim imageFormat As String
        ' saved "gSaveOption" format:
        ' "JPG:3" , "TIF:LZW;6;" , "BMP:true"
        imageFormat = gSaveOptions.Split(":")(0)
        ' The format is taken from the stored string, so OK can only replace the options after the
        ' colon. For example, "JPG:3" with the quality control at 80 becomes "JPG:80".
        Select Case imageFormat
            Case "BMP"
                gSaveOptions = "BMP:"
                If chkBMPcompression.Checked Then
                    gSaveOptions = gSaveOptions & "true"
                Else
                    gSaveOptions = gSaveOptions & "false"
                End If
            Case "JPG"
                gSaveOptions = "JPG:" & JPEGquality.Value.ToString
            Case "TIF"
                ' The trailing semicolon keeps the stored shape, so "None" with quality 6 gives
                ' "TIF:None;6;".
                gSaveOptions = "TIF:" & cmbTIFFcompression.Text & ";" & udTIFFquality.Value.ToString & ";"
        End Select
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Exit Sub
    End Sub

    Private Sub frmSaveOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim sOption As String
        sOption = gSaveOptions

        Select Case sOption.Split(":")(0)
            Case "BMP"
                ' set values of options
                lblSaveOptions.Text = "Save BMP options:"
                If sOption.Split(":")(1) <> "" Then
                    If sOption.Split(":")(1).Split(";")(0) <> "" Then
                        ' The stored "true" or "false" text is converted implicitly to the
                        ' checkbox's Boolean.
                        chkBMPcompression.Checked = sOption.Split(":")(1).Split(";")(0)
                    End If
                End If
                panelBMP.BringToFront()
            Case "JPG"
                lblSaveOptions.Text = "Save JPEG options:"
                If sOption.Split(":")(1) <> "" Then
                    JPEGquality.Value = sOption.Split(":")(1)
                End If
                panelJPEG.BringToFront()
            Case "TIF"
                lblSaveOptions.Text = "Save TIF options:"
                ' set values of options
                cmbTIFFcompression.Text = "None"
                If sOption.Split(":")(1) <> "" Then
                    If sOption.Split(":")(1).Split(";")(0) <> "" Then
                        cmbTIFFcompression.Text = sOption.Split(":")(1).Split(";")(0)
                    End If
                    If sOption.Split(":")(1).Split(";")(1) <> "" Then
                        udTIFFquality.Value = sOption.Split(":")(1).Split(";")(1)
                    End If
                End If
                panelTIFF.BringToFront()
        End Select

    End Sub

    Private Sub cmbTIFFcompression_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTIFFcompression.SelectedIndexChanged
        ' The quality control is shown only for "ZIP (slow)" and hidden for every other choice.
        Select Case cmbTIFFcompression.Text
            Case "ZIP (slow)"
                ' show jpeg quality
                lblTiffJpeg.Visible = True
                udTIFFquality.Visible = True
            Case Else
                lblTiffJpeg.Visible = False
                udTIFFquality.Visible = False
        End Select
    End Sub
End Class
