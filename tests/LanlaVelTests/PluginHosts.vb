' Creates a command plug-in the way its hosts do and reads its command list.
Public Module PluginHosts

    ' The manager's LoadPlugins creates the comClass by name and calls Init, then reads ModCount and, per
    ' command, ModName and ModCat with Version, Info and Author. The daemon's LoadPlugins creates a second
    ' instance and hands it its log and crash-recovery settings, the ACR list in its "trigger]~[text]|[" form.
    ' Returns the commands as "name/category" joined by ",".
    Public Function ListCommands(ByVal progId As String) As String
        Dim p As Object = CreateObject(progId)
        p.Init()
        Dim d As Object = CreateObject(progId)
        d.Instance = "1"
        d.AutoLog = True
        d.LogDirectory = Path.GetTempPath()
        d.EnableLogging = True
        d.ACR = False
        d.SetACRlist("trigger1]~[first]|[trigger2]~[second]|[")
        d.LogAll = True
        Dim names As New List(Of String)
        For i As Integer = 1 To CInt(p.ModCount)
            names.Add(CStr(p.ModName(i)) & "/" & CStr(p.ModCat(i)))
        Next
        Assert.NotEqual("", CStr(p.Version) & CStr(p.Info) & CStr(p.Author))
        Return String.Join(",", names)
    End Function

End Module
