''' <summary>
''' Edits one automation command's settings through the shared gData array. Load spreads slots 0 to
''' 6 into the controls, OK rebuilds the same seven slots from them and closes with OK, and Cancel
''' closes without touching them. Slot 5 is packed as enable;width;height;resolution and slot 6 as
''' enable,path, so Load and cmdOk_Click must keep the same separators and field order. Save options
''' travel as a string whose text before the first colon is the file type; they are held in
''' strSaveOptions and exchanged with the shared gSaveOptions around the frmSaveOptions dialog.
''' </summary>
Public Class frmCommandPhotoshopAutomation

  ''' <summary>
  ''' Written back to gData(3) on OK. It changes only when the options dialog returns OK, so a file
  ''' type picked in the combo box without opening that dialog is not stored.
  ''' </summary>
  Dim strSaveOptions As String

  Private Sub frmCommandPhotoshopAutomation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    With Me
      .txtDocumentIn.Text = gData(0)
      .txtDocumentOut.Text = gData(1)
      'CHECK OVERWRITE
      If gData(2) <> "" Then
        ' The string is converted implicitly to Boolean, so the "1" or "0" written by cmdOk_Click
        ' maps to checked or unchecked.
        .chkOverwrite.Checked = gData(2)
      End If
      .cmbFileType.Text = "Select an item"
      .cmbUnitValue.Text = "PIXELS"

      'SaveOptions
      strSaveOptions = gData(3)
      ' Seeds the shared value that cmdFileTypeOptions_Click compares against the combo box.
      gSaveOptions = strSaveOptions
      If strSaveOptions <> "" Then
        ' The file type is the text before the first colon, so a stored "TIFF:x" shows TIFF.
        .cmbFileType.Text = strSaveOptions.Split(":")(0)
      End If

      'Unit Value
      If gData(4) <> "" Then
        .cmbUnitValue.Text = gData(4)
      End If

      'PRE FLIGHT OPTION
      If gData(5) <> "" Then
        Dim strTemp() As String
        ' Expects at least four fields in the order cmdOk_Click writes them: "1;800;600;72" ticks
        ' the box and gives width 800, height 600 and resolution 72.
        strTemp = Split(gData(5), ";", -1, CompareMethod.Text)
        .chkEnable1.Checked = CBool(strTemp(0))
        .txtWidth.Text = strTemp(1)
        .txtHeight.Text = strTemp(2)
        .txtResolution.Text = strTemp(3)
      End If

      'COMPOSITE CFILE
      If Not gData(6) = "" Then
        Dim strTemp() As String
        ' The "1,path," form written on OK splits into three parts because of its trailing comma;
        ' only the first two are read.
        strTemp = Split(gData(6), ",", -1, CompareMethod.Text)
        .chkEnable2.Checked = CBool(strTemp(0))
        .txtCompCfile.Text = strTemp(1)
      End If

    End With

  End Sub

  Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    ' ReDim without Preserve replaces the shared array with seven empty slots, so every slot is
    ' rewritten below.
    ReDim gData(6)
    With Me
      gData(0) = .txtDocumentIn.Text
      gData(1) = .txtDocumentOut.Text
      If .chkOverwrite.Checked = True Then
        gData(2) = "1"
      Else
        gData(2) = "0"
      End If
      ' Taken from the form's copy rather than gSaveOptions, so changes from a cancelled options
      ' dialog are dropped.
      gData(3) = strSaveOptions
      gData(4) = .cmbUnitValue.Text

      If .chkEnable1.Checked = True Then
        gData(5) = "1" & ";"
      Else
        gData(5) = "0" & ";"
      End If
      ' Fields are stored as typed, without checking that they are numbers.
      gData(5) &= .txtWidth.Text & ";" & .txtHeight.Text & ";" & .txtResolution.Text

      If .chkEnable2.Checked Then
        gData(6) = "1" & ","
      Else
        gData(6) = "0" & ","
      End If
      gData(6) &= .txtCompCfile.Text & ","

      ' Setting DialogResult closes the modal form and tells the caller to read gData.
      Me.DialogResult = Windows.Forms.DialogResult.OK
    End With
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub cmdBrowseDocumentIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseDocumentIn.Click

    With OpenFileDialog1
      ' The dialog opens in the current folder only when the text contains a backslash; otherwise
      ' it starts with no file name.
      If Me.txtDocumentIn.Text <> "" And Me.txtDocumentIn.Text.Contains("\") Then
        .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtDocumentIn.Text)
        .FileName = System.IO.Path.GetFileName(Me.txtDocumentIn.Text)
      Else
        .FileName = ""
      End If

      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtDocumentIn.Text = .FileName
      End If
    End With
  End Sub

  Private Sub cmdBrowseDocumentOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseDocumentOut.Click
    With SaveFileDialog1
      .Filter = "GEM File Type (*.gem)|*.gem|All Files (*.*)|*.*"
      If Me.txtDocumentOut.Text <> "" And Me.txtDocumentOut.Text.Contains("\") Then
        .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtDocumentOut.Text)
        .FileName = System.IO.Path.GetFileName(Me.txtDocumentOut.Text)
      Else
        .FileName = ""
      End If
      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtDocumentOut.Text = .FileName
      End If
    End With
  End Sub

  Private Sub chkEnable1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable1.CheckedChanged
    ' The resize fields are editable only while this is ticked; a change to Checked made in Load
    ' raises this too.
    panelResize.Enabled = chkEnable1.Checked
  End Sub

  Private Sub cmdFileTypeOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileTypeOptions.Click
    ' A fresh "type:" string is started when nothing is stored or the stored type differs from the
    ' combo box, so one type's options are not carried to another.
    If gSaveOptions = "" Then
      gSaveOptions = cmbFileType.Text & ":"
    Else
      If Not gSaveOptions.Split(":")(0) = cmbFileType.Text Then
        gSaveOptions = cmbFileType.Text & ":"
      End If
    End If

    Dim frmOptions As New frmSaveOptions
    ' Only OK copies the shared string back into the form's copy.
    If frmOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
      strSaveOptions = gSaveOptions
    End If
  End Sub

  Private Sub picDocumentIn_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDocumentIn.MouseDown
    Me.txtDocumentIn.Focus()
    ' Focuses the box this picture belongs to, then shows the shared context menu at the click
    ' point.
    gCMmain.Show(sender, e.Location)
  End Sub

  Private Sub picDocumentOut_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDocumentOut.MouseDown
    Me.txtDocumentOut.Focus()
    gCMmain.Show(sender, e.Location)
  End Sub

  Private Sub picHeight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeight.MouseDown
    Me.txtHeight.Focus()
    gCMmain.Show(sender, e.Location)
  End Sub

  Private Sub picResolution_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picResolution.MouseDown
    Me.txtResolution.Focus()
    gCMmain.Show(sender, e.Location)
  End Sub

  Private Sub picWidth_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWidth.MouseDown
    Me.txtWidth.Focus()
    gCMmain.Show(sender, e.Location)
  End Sub


  Private Sub chkEnable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable2.CheckedChanged
    panelComposite.Enabled = chkEnable2.Checked
  End Sub

  ''' <summary>
  ''' Uses the same open dialog as the input document to fill the composite file box.
  ''' </summary>
  Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    With OpenFileDialog1
      If Me.txtCompCfile.Text <> "" And Not Me.txtCompCfile.Text.Contains("\") Then
        .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtCompCfile.Text)
        .FileName = System.IO.Path.GetFileName(Me.txtCompCfile.Text)
      Else
        .FileName = ""
      End If

      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtCompCfile.Text = .FileName
      End If
    End With
  End Sub


End Class
