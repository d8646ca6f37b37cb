' Shared by the tests of plug-ins whose commands the edition's whitelist keeps out of both hosts:
' such a plug-in is only created by name and listed, as the manager and the daemon load it.
Public Module HiddenHost

    ' The manager's LoadPlugins (Init, then each command and category, the plug-in's details) and the
    ' daemon's (a second instance given its log and crash-recovery settings). Returns "cat/name,...".
    Public Function LoadAndList(ByVal progId As String) As String
        Dim p As Object = CreateObject(progId)
        p.Init()
        Dim names As New List(Of String)
        For i As Integer = 1 To CInt(p.ModCount)
            names.Add(CStr(p.ModCat(i)) & "/" & CStr(p.ModName(i)))
        Next
        Assert.NotEmpty(CStr(p.Version) & CStr(p.Info) & CStr(p.Author))

        Dim d As Object = CreateObject(progId)
        d.Instance = "1"
        d.AutoLog = True
        d.LogDirectory = Path.GetTempPath()
        d.EnableLogging = True
        d.ACR = True
        d.SetACRlist("disk full]~[restart on a full disk]|[timeout]~[restart on a timeout")
        d.LogAll = True
        Return String.Join(",", names)
    End Function

End Module
