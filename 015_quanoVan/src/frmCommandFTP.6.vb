''' <summary>
''' The designer's component container, which InitializeComponent fills and no file declared.
''' </summary>
Partial Class frmCommandFTP

    Private components As System.ComponentModel.IContainer

End Class
