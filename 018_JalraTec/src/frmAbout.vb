''' <summary>
''' Help - About: product, edition, version and copyright.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & gInfo.ProductName
        lblProduct.Text = gInfo.ProductName & " (" & gInfo.Version & ")"
        lblVersion.Text = "Version " & Application.ProductVersion
        lblCopyright.Text = My.Application.Info.Copyright & " " & gInfo.Company
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
