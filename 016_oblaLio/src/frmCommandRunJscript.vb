' Dialog that edits four settings for running a script: the script text, an allow-UI flag, a
' timeout and a show-script flag. They travel through the shared gData array at indexes 0 to 3.
' Load fills the controls from gData. OK rebuilds gData and closes with OK, while Cancel closes
' without touching it.
Imports System.IO
Imports System.Text
Public Class frmCommandRunJscript

    Private Sub frmCommandRunJscript_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IO.File.Exists(Application.StartupPath & "\scriptlangs.syn") = True Then
            Me.rtScript.Document.LoadLanguageFromXml(Application.StartupPath & "\scriptlangs.syn", 0)
        End If
        Me.rtScript.Text = "try{}catch(e){}"

        ' gData must already hold at least four entries here; an empty entry keeps the control's
        ' default, such as the try/catch skeleton.
        If gData(0) <> "" Then
            Me.rtScript.Text = gData(0)
        End If
        If gData(1) <> "" Then
            Me.chkAllowUI.Checked = CBool(gData(1))
        End If
        If gData(2) <> "" Then
            Me.txtTimeout.Text = gData(2)
        End If
        If gData(3) <> "" Then
            Me.chkShowScript.Checked = CBool(gData(3))
        End If

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' ReDim without Preserve drops the old contents and leaves exactly four slots, 0 to 3.
        ReDim gData(3)
        ' Every colon is stored as a line break, and Load shows the stored line breaks as they are.
        gData(0) = Replace(Me.rtScript.Text, ":", vbCrLf)
        ' Flags are stored as "True"/"False" so that CBool in Load reads them back.
        If Me.chkAllowUI.Checked = True Then
            gData(1) = "True"
        Else
            gData(1) = "False"
        End If
        gData(2) = Me.txtTimeout.Text
        If Me.chkShowScript.Checked = True Then
            gData(3) = "True"
        Else
            gData(3) = "False"
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        Dim sDir As StreamReader

        With Me.OpenFileDialog

            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Encoding.Default reads the file in the system's ANSI code page, and the text
            ' replaces the editor contents entirely.
            sDir = New StreamReader(.FileName, Encoding.Default)

            Try
                Me.rtScript.Text = sDir.ReadToEnd
            Finally
                If sDir Is Nothing = False Then sDir.Dispose()
            End Try

        End With
    End Sub
    Private Sub picTimeout_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        ' Focus moves to the field beside the picture before the shared menu opens at the click
        ' point.
        Me.txtTimeout.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picScript_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picScript.MouseDown
        Me.rtScript.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
End Class
