' The manager's own XML database driver, as its handles use it: an XML file read with XPath.
Imports JalraTec

Public Class ManagerXmlDriverTests
    Implements IDisposable

    Private ReadOnly file As String = Path.Combine(Path.GetTempPath(), "managerxml" & Guid.NewGuid.ToString("N") & ".xml")

    Public Sub New()
        gInfo = New ProductInfo
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.File.Exists(file) Then IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub XmlPrefixDeclaredOnItsOwnLineIsQueried()
        ' the root element's attributes on lines of their own, as editors write them
        IO.File.WriteAllText(file, String.Join(vbLf, "<?xml version=""1.0""?>", "<orders", "xmlns:o=""urn:orders"">",
                                               "<o:order>A-1</o:order>", "</orders>", ""))
        Dim db As New DatabaseXML With {.XMLfile = file}
        Assert.True(db.Open(), db.ErrorMessage)

        Assert.True(db.Query("//o:order"), db.ErrorMessage)
        Assert.Equal("A-1", db.ReadDataset().Tables(0).Rows(0)("NameLocal").ToString)
    End Sub

End Class
