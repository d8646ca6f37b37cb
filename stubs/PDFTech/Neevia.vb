' Stand-in for the Neevia PDFcompress COM server (namespace Neevia): only the members 014 names. The server is
' Windows-only and is created by its class id, which no class here answers to; its settings are kept and
' compressing or registering fails with a clear error.
Namespace Neevia

    Public Class PDFcompress
        Public Property CI As Object
        Public Property CN As Object
        Public Property CQ As Object
        Public Property CenterWindow As Object
        Public Property CreateObjectStreams As Object
        Public Property DocumentAuthor As Object
        Public Property DocumentCreator As Object
        Public Property DocumentKeywords As Object
        Public Property DocumentSubject As Object
        Public Property DocumentTitle As Object
        Public Property FitWindow As Object
        Public Property GI As Object
        Public Property GQ As Object
        Public Property HideMenuBar As Object
        Public Property HideToolbar As Object
        Public Property HideWindowUI As Object
        Public Property Linearize As Object
        Public Property MI As Object
        Public Property MQ As Object
        Public Property OpenMagnification As Object
        Public Property PDFEncrypt As Object
        Public Property PDFEncryptMetaData As Object
        Public Property PDFEncryptionType As Object
        Public Property PDFOwnerPassword As Object
        Public Property PDFPermissions As Object
        Public Property PDFUserPassword As Object
        Public Property PageLayout As Object
        Public Property PageMode As Object
        Public Property SN As Object
        Public Property UN As Object
        Public Property removeAcroForms As Object
        Public Property removeAnnotations As Object
        Public Property removeArticleThreads As Object
        Public Property removeBookmarks As Object
        Public Property removeLayers As Object
        Public Property removePageLabels As Object

        Public Function CompressPDF(ByVal inputFile As String, ByVal outputFile As String) As Integer
            Throw New NotSupportedException("The Neevia PDFcompress server is not installed here.")
        End Function

        Public Sub registerSN()
            Throw New NotSupportedException("The Neevia PDFcompress server is not installed here.")
        End Sub
    End Class

End Namespace
