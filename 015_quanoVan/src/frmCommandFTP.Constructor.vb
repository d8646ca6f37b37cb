''' <summary>
''' The designer's component container, which InitializeComponent fills and no file declared, and
''' the constructor that builds the controls (the designer file has neither).
''' </summary>
Partial Class frmCommandFTP

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
