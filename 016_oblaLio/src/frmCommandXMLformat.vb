' Edits an XML formatting command through the shared gData array, where gData(0) holds the source
' entries joined by semicolons, gData(1) the output path and gData(2) the append flag as text.
' Load fills the controls from gData. OK validates the fields, writes them back to gData and
' closes with DialogResult OK, while Cancel leaves gData as it was.
Imports System.IO

Public Class frmCommandXMLformat

#Region "frmCommandXMLedit --> class variables"
#End Region

#Region "frmCommandXMLedit --> class procedures"
#End Region

#Region "frmCommandXMLedit --> form events"
    Private Sub frmCommandXMLformat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        With Me
            If gData(0) <> "" Then
                ' Each semicolon-separated entry is shown on its own line.
                .txtXML.Text = Replace(gData(0), ";", vbNewLine)
            End If
            .txtXMLoutput.Text = gData(1)
            If gData(2) <> "" Then
                ' The string is converted implicitly to Boolean, matching the "True"/"False" text
                ' that OK writes.
                .chkAppend.Checked = gData(2)
            End If
        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        If txtXML.Text = "" Then
            ' The output field is checked only once the source is filled, so at most one error
            ' shows per click.
            ErrorProvider1.SetError(txtXML, "this field can not be left white")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtXML, "")
            If txtXMLoutput.Text = "" Then
                ErrorProvider1.SetError(txtXMLoutput, "this field can not be left white")
                Exit Sub
            End If
        End If
        ErrorProvider1.SetError(txtXMLoutput, "")

        ' Replaces gData with a new three-element array, dropping any extra entries the caller
        ' passed in.
        ReDim gData(2)
        ' Lines "a" and "b" are stored as "a;b", and Load splits them back into lines.
        gData(0) = Replace(txtXML.Text, vbNewLine, ";")
        gData(1) = txtXMLoutput.Text

        If chkAppend.Checked Then
            gData(2) = "True"
        Else
            gData(2) = "False"
        End If

        Me.DialogResult = DialogResult.OK

    End Sub

#End Region

#Region "frmCommandXMLedit --> [source] picXML"
    Private Sub picXML_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picXML.MouseDown
        txtXML.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
#End Region

#Region "frmCommandXMLedit --> [output] picXMLoutput"
    Private Sub picXMLoutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picXMLoutput.MouseDown
        txtXMLoutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
#End Region

#Region "frmCommandXMLedit --> [export options] btnMore"
    Private Sub cmdBrowseXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseXML.Click
        With SaveFileDialog1
            .Filter = "XML files (*.xml)|*.xml"
            ' For "C:\out\a.xml" the dialog opens in "C:\out" with the name "a.xml". Text without
            ' a backslash starts with an empty name.
            If txtXMLoutput.Text <> "" And txtXMLoutput.Text.Contains("\") Then
                .InitialDirectory = Path.GetDirectoryName(txtXMLoutput.Text)
                .FileName = Path.GetFileName(txtXMLoutput.Text)
            Else
                .FileName = ""
            End If
            ' Cancelling the dialog keeps the current path.
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            txtXMLoutput.Text = .FileName
        End With
    End Sub
#End Region

End Class
