' Edits a script held in the shared gData array. On load, the editor shows a template file if one
' exists, and any script already in gData(0) replaces it. OK writes the text and checkbox state
' back into gData, while Cancel leaves gData as it was.
#Region "Imports"

Imports System.IO
Imports System.Text

#End Region

Public Class frmCommandRunVBdotnetCode
#Region "Local variables"

#End Region

#Region "Form handlers"

    Private Sub frmCommandRunVBdotnetCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Try to load general language definitions file if exists (file is placed to bin folder)
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\Language.xml") Then 'VB Tag support
            rtScript.Document.LoadLanguageFromXml(System.Windows.Forms.Application.StartupPath + "\Language.xml", 0)
        End If
        '.........................................................................................

        'Try to load script
        If System.IO.File.Exists(Application.StartupPath & "\Scripts\Template.vb") Then
            rtScript.Text = File.ReadAllText(Application.StartupPath & "\Scripts\Template.vb")
        End If

        With Me
            ' Stored scripts keep line breaks as "~~" markers, and this reverses cmdOk's encoding,
            ' so "a~~b" shows as two lines.
            If gData(0) <> "" Then
                .rtScript.Text = Replace(gData(0), "~~", vbNewLine, 1, -1, CompareMethod.Binary)
            End If

            'Verobose logging
            If gData(1) <> "" Then .chkShowScript.Checked = CBool(gData(1))
        End With
    End Sub

#End Region

#Region "Command handlera"

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' ReDim without Preserve clears the earlier contents and leaves exactly indices 0 and 1.
        ReDim gData(1)

        gData(0) = Replace(rtScript.Text, vbNewLine, "~~", 1, -1, CompareMethod.Binary)
        If chkShowScript.Checked Then
            ' The flag is stored as text so that the load handler can read it back with CBool.
            gData(1) = CStr(True)
        Else
            gData(1) = CStr(False)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        With OpenFileDialog
            ' If the dialog is cancelled, the editor text stays unchanged.
            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            ' The file is read with the platform's default encoding.
            Using sr As StreamReader = New StreamReader(.FileName, Encoding.Default)
                rtScript.Text = sr.ReadToEnd()
            End Using
        End With
    End Sub

#End Region

#Region "Pick up a filename handler"
    Private Sub picScript_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picScript.MouseDown
        rtScript.Focus()
        ' e.Location is relative to the clicked control, so the shared menu opens at the pointer.
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region

End Class
