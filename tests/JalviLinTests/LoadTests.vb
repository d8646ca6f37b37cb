Public Class LoadTests

    ' The manager's LoadPlugins: create by name, Init, then the command list. (The daemon's ACR list is
    ' split on separators from the plug-in's hidden string table, which stands for its numbers, so the
    ' plug-in cannot read a list; the daemon loads it and the plug-ins after it all the same.)
    <Fact>
    Public Sub HostsCreateAndListTheWindowsCommands()
        Dim p As Object = CreateObject("ixvolorjalviLin.comClass")
        p.Init()
        Assert.Equal(2, CInt(p.ModCount))
        Assert.Equal("ServicesControl/Windows", CStr(p.ModName(1)) & "/" & CStr(p.ModCat(1)))
        Assert.Equal("RegEdit/Windows", CStr(p.ModName(2)) & "/" & CStr(p.ModCat(2)))
    End Sub

End Class
