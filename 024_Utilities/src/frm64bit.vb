''' <summary>
''' The REGISTER switch's dialog (its caller only creates, shows and disposes it, so it holds
''' nothing more).
''' </summary>
Public Class frm64bit
    Inherits System.Windows.Forms.Form

End Class
