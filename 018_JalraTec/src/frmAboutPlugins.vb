''' <summary>
''' Help - About Plugins: every command in gPlugins with its category, version, author and info.
''' </summary>
Public Class frmAboutPlugins

    Private Sub frmAboutPlugins_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lvPlugins.Items.Clear()
        For Each myPlugin As clsPlugin In gPlugins
            ' The entry of a library itself has no command; its modules are listed instead.
            If myPlugin.Command <> "" Then
                lvPlugins.Items.Add(New ListViewItem(New String() {myPlugin.Command, myPlugin.Category, myPlugin.Version, myPlugin.Author, myPlugin.Info}))
            End If
        Next
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
