Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheFtpCommands()
        Assert.Equal("FTP/FTP Download,FTP/FTP Upload,FTP/FTP Rename,FTP/FTP Delete,FTP/FTP Command", LoadAndList("ixvolorgarsaNia.comClass"))
        ' The manager looks each command's icons up by the command's name.
        Dim p As Object = CreateObject("ixvolorgarsaNia.comClass")
        p.Init()
        For i As Integer = 1 To CInt(p.ModCount)
            For Each icons As ImageList In {p.IconsSmall, p.IconsLarge, p.CatIconsSmall, p.CatIconsLarge}
                Assert.True(icons.Images.ContainsKey(CStr(p.ModName(i))), CStr(p.ModName(i)))
            Next
        Next
    End Sub

End Class
