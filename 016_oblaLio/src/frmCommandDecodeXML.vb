' Collects six settings for decoding base64 data held in an XML file: the XML file, the output
' directory, the tag to decode, the filename tag, the base64 data tag and the base64 filename tag.
' Values arrive and leave through the shared array gData in slots 0 to 5, and the caller reads
' DialogResult to know whether they changed. The browse buttons fill the two path fields. Each
' picture box focuses its field and opens the shared menu gCMmain. The refresh button loads
' first-level node names from the chosen file into the three tag lists through DatabaseXML.
Option Explicit On 
Option Infer Off

Public Class frmCommandDecodeXML
    ''' <summary>
    ''' gData must already hold at least six elements, with indices 0 to 5 matching the fields in
    ''' form order; a shorter array raises IndexOutOfRangeException here.
    ''' </summary>
    Private Sub frmCommandDecodeXML_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        With Me
            .txtXMLfile.Text = gData(0)
            .txtOutputDirectory.Text = gData(1)
            .cmbXMLtag.Text = gData(2)
            .txtXMLfilename.Text = gData(3)
            .cmbBase64data.Text = gData(4)
            .cmbBase64Filename.Text = gData(5)
        End With

    End Sub
    '
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult closes a modally shown form, and gData stays as it was because only
        ' OK writes it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    '
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click

        ' Checks run top to bottom and stop at the first field equal to cBlank. Each field that
        ' passes has its earlier error icon cleared before the next field is checked.
        With Me.ErrorProvider1
            If Me.txtXMLfile.Text = cBlank Then
                .SetError(Me.txtXMLfile, "Insert XML file name")
                Exit Sub
            End If
            .SetError(Me.txtXMLfile, cBlank)
            If Me.txtOutputDirectory.Text = cBlank Then
                .SetError(Me.txtOutputDirectory, "Insert output directory")
                Exit Sub
            Else
                .SetError(Me.txtOutputDirectory, cBlank)
            End If
            If Me.cmbXMLtag.Text = cBlank Then
                .SetError(Me.cmbXMLtag, "Insert the XML tag to decode")
                Exit Sub
            Else
                .SetError(Me.cmbXMLtag, cBlank)
            End If
            If Me.txtXMLfilename.Text = cBlank Then
                .SetError(Me.txtXMLfilename, "Insert the 'filename' XML tag")
                Exit Sub
            Else
                .SetError(Me.txtXMLfilename, cBlank)
            End If
            If Me.cmbBase64data.Text = cBlank Then
                .SetError(Me.cmbBase64data, "Insert the 'base64data' XML tag")
                Exit Sub
            Else
                .SetError(Me.cmbBase64data, cBlank)
            End If
            If Me.cmbBase64Filename.Text = cBlank Then
                .SetError(Me.cmbBase64Filename, "Insert the 'Base64file' tag")
                Exit Sub
            End If
            .SetError(Me.cmbBase64Filename, cBlank)
        End With

        ' ReDim without Preserve drops the old contents and resizes to exactly six slots, so gData
        ' holds only these values whatever its length was before.
        ReDim gData(5)

        gData(0) = Me.txtXMLfile.Text
        gData(1) = Me.txtOutputDirectory.Text
        gData(2) = Me.cmbXMLtag.Text
        gData(3) = Me.txtXMLfilename.Text
        gData(4) = Me.cmbBase64data.Text
        gData(5) = Me.cmbBase64Filename.Text

        ' This is reached only when none of the six fields equals cBlank, and it closes the dialog
        ' with OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    '
    Private Sub cmdBrowseXML_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseXML.Click

        With OpenFileDialog1

            .Filter = "XML files|*.xml|All files|*.*"

            'Prendo solo il path della directory
            If Me.txtXMLfile.Text <> cBlank And Me.txtXMLfile.Text.Contains(":") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtXMLfile.Text)
                ' The dialog is prefilled only for a non-empty path with a drive colon. For
                ' C:\data\in.xml it opens in C:\data with the name in.
                .FileName = System.IO.Path.GetFileNameWithoutExtension(Me.txtXMLfile.Text)
            End If

            ' FileName returns the full chosen path, and a cancelled dialog leaves the field
            ' unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtXMLfile.Text = .FileName()
            End If

        End With

    End Sub
    '
    Private Sub picXMLfile_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picXMLfile.MouseDown

        ' Focus moves to the related field before gCMmain opens at the click point, which is given
        ' in the picture box's own coordinates.
        Me.txtXMLfile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
    '
    Private Sub cmdBrowseOutoutDirectory_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseOutoutDirectory.Click

        With FolderBrowserDialog1
            ' Only an entry containing a colon seeds the folder dialog, so a blank or relative
            ' entry opens at the dialog's default.
            If Me.txtOutputDirectory.Text <> cBlank And Me.txtOutputDirectory.Text.Contains(":") Then
                .SelectedPath = Me.txtOutputDirectory.Text
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.txtOutputDirectory.Text = .SelectedPath()
            End If
        End With

    End Sub
    '
    Private Sub picOutputDirectory_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picOutputDirectory.MouseDown

        Me.txtOutputDirectory.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
    '
    Private Sub picBase64data_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBase64data.MouseDown

        Me.cmbBase64data.Focus()
        ' For the combo boxes the caret is also moved to the start of the text.
        Me.cmbBase64data.SelectionStart = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
    '
    Private Sub picBase64Filename_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBase64Filename.MouseDown

        Me.cmbBase64Filename.Focus()
        Me.cmbBase64Filename.SelectionStart = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
    '
    Private Sub picXMLtag_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picXMLtag.MouseDown

        Me.cmbXMLtag.Focus()
        Me.cmbXMLtag.SelectionStart = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
    '
    Private Sub picXMLfilename_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picXMLfilename.MouseDown
        Me.txtXMLfilename.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    '
    Private Sub cmdRefreshXMLinfo_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefreshXMLinfo.Click

        Dim d As New DatabaseXML
        Try
            ' The lists are cleared first so they reflect only the current file, and they stay
            ' empty if opening or querying fails.
            Me.cmbXMLtag.Items.Clear()
            Me.cmbBase64data.Items.Clear()
            Me.cmbBase64Filename.Items.Clear()
            With d
                .XMLfile = Me.txtXMLfile.Text
                .HorizontalOutput = False
                If .Open(False) Then
                    If .Query("- DESCRIBE FIRST LEVEL NODES") Then
                        For Each r As Object In d.ReadDataset().Tables(0).Rows
                            ' Blank and repeated names are skipped, checked against cmbXMLtag
                            ' only, so all three lists get the same names in the same order; rows
                            ' named a, b, a give a, b in each list.
                            If r("name").ToString <> cBlank AndAlso Not Me.cmbXMLtag.Items.Contains(r("name").ToString) Then
                                Me.cmbXMLtag.Items.Add(r("name").ToString)
                                Me.cmbBase64data.Items.Add(r("name").ToString)
                                Me.cmbBase64Filename.Items.Add(r("name").ToString)
                            End If
                        Next
                        ' The first name is preselected in all three combos. When no rows qualify,
                        ' the typed texts are left as they were.
                        If Me.cmbXMLtag.Items.Count > 0 Then
                            Me.cmbXMLtag.Text = CStr(Me.cmbXMLtag.Items(0))
                            Me.cmbBase64data.Text = CStr(Me.cmbBase64data.Items(0))
                            Me.cmbBase64Filename.Text = CStr(Me.cmbBase64Filename.Items(0))
                        End If
                    Else
                        ' A query failure and an open failure both show d.ErrorMessage, but under
                        ' different captions.
                        MessageBox.Show(.ErrorMessage, "Info", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBox.Show(d.ErrorMessage, cApplicationName & cSpace & cApplicationVer, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Catch ex As Exception
            ' An exception from any step, including ReadDataset or a missing "name" column, ends
            ' up here.
            MessageBox.Show(ex.Message, lMessageError, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Close runs even when Open failed, and any error it raises is swallowed so cleanup
            ' never adds a second message.
            Try
                If d IsNot Nothing Then
                    d.Close()
                End If
            Catch ex As Exception
            End Try
            d = Nothing
        End Try

    End Sub

End Class
