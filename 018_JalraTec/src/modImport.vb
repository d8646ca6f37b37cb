''' <summary>
''' Shows an import status message on the import form's status strip, repainting and processing
''' pending window messages so it appears during long work.
''' </summary>
Module modImport

    Friend Sub LogImport(ByVal strMessage As String)
        My.Forms.frmImport.stMain.Text = strMessage
        My.Forms.frmImport.StatusStrip1.Refresh()
        System.Threading.Thread.Sleep(50)
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Module
