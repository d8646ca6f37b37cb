Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheImagingCommands()
        Assert.Equal("Imaging/CMYK2Composite,Imaging/SimpleImageConvert", LoadAndList("ixvoloralvaNex.comClass"))
    End Sub

End Class
