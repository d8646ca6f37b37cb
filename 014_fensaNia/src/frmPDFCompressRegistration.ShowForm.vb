Option Explicit On

''' <summary>
''' What frmCommandPDFCompress calls on this dialog and the class id it registers with, which no file held.
''' </summary>
Partial Class frmPDFCompressRegistration

    ' The compression server's class id: the same hidden text modPDFCompress creates the server by.
    Private ReadOnly tSerialNumberCLSID As String = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59050)

    ''' <summary>Shows the registration dialog and returns when it is closed.</summary>
    Friend Sub showForm()
        ShowDialog()
    End Sub

End Class
