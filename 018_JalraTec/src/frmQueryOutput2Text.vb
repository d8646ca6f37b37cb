' Dialog that takes an output text file path and a fixed-length option from the user, then runs
' Output2Textfile when OK is pressed. Browse fills the path box through a save dialog limited to
' .txt files, and ticking fixed length unlocks the field-length list box.
Imports System.IO

Public Class frmQueryOutput2Text
    ''' <summary>
    ''' Friend so that code outside this class can set the dataset.
    ''' </summary>
    Friend localDataset As System.Data.DataSet

#Region " Variables "
    Dim lFixedLength As Collection

#End Region

#Region " Events "
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' If Output2Textfile throws, DialogResult is never set to OK.
        Output2Textfile()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseTextfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTextfile.Click
        With SaveFileDialog1
            ' An existing path reopens the dialog in that folder with that name; otherwise the
            ' name is cleared.
            If Not txtTextfile.Text = "" Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtTextfile.Text)
                .FileName = System.IO.Path.GetFileName(txtTextfile.Text)
            Else
                .FileName = ""
            End If
            .Filter = ("Textfiles |*.txt")

            ' Cancelling keeps the earlier path.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtTextfile.Text = .FileName
            End If
        End With
    End Sub


    Private Sub chkFixedLength_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFixedLength.CheckedChanged
        txtFixedLengthList.Enabled = chkFixedLength.Checked
    End Sub

#End Region

#Region " Private "
    ''' <summary>
    ''' Holds one fixed-length field's name, type and length.
    ''' </summary>
    Private Class clsFixedLength
        ' This will hold the information about the fixed length fields
        Public strName As String
        Public strType As String
        Public iLen As Integer
    End Class

#End Region

#Region " Friend "

#End Region

#Region " Protected "

#End Region

End Class
