' Shared by ObnoRioTests, DalneRenTests and QuanoVanTests. Calls a plug-in the way the manager (SetupPlugin) and the daemon (ExecuteTrial) do.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Host

    ' A temporary folder per test, also the daemon's log directory.
    Public Function NewDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "plug" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' The daemon's second instance: created by name, then given instance and log settings.
    Public Function NewPlugin(ByVal progId As String, ByVal logDir As String) As Object
        Dim p As Object = CreateObject(progId)
        p.Instance = "1"
        p.AutoLog = True
        p.LogDirectory = logDir
        p.EnableLogging = True
        p.LogAll = True
        p.CollectErrors = True
        p.WorkflowName = "wf"
        p.WorkflowID = "1"
        Return p
    End Function

    ' ExecuteTrial with the data a workflow stores: PWIDENT dropped, split after a leading "]|[", padded to MAXDATA.
    Public Sub Run(ByVal p As Object, ByVal cmd As String, ByVal data As String)
        Dim d() As String = Split("]|[" & Replace(data, "_$PW$_", ""), "]|[")
        ReDim Preserve d(50)
        p.ExecuteTrial(cmd, d, d)
    End Sub

    ' SetupPlugin's order, with the workflow's variables (name]~[group]|[...); edit runs on the open
    ' dialog, then Ok is clicked. Returns SetupData.
    Public Function Setup(ByVal p As Object, ByVal cmd As String, ByVal data As String, ByVal edit As Action(Of Form), Optional ByVal vars As String = "") As String
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If Not f.Visible Then Return ' still loading
                               ' A message box the dialog shows while it opens is answered with its first button.
                               If f.GetType().Name.Contains("MessageBox") Then f.Controls.OfType(Of Button)().First().PerformClick() : Return
                               t.Stop()
                               Try
                                   edit(f)
                               Catch ex As Exception
                                   err = ex
                               End Try
                               CType(Ctl(f, "cmdOk"), Button).PerformClick()
                               If f.Visible Then f.Close()
                           End Sub
        p.SetupInit()
        p.SetVariables(vars)
        p.SetVariablesShared("")
        p.Popup = New ContextMenuStrip
        t.Start()
        p.PropertiesTrial(cmd, data)
        t.Dispose()
        If err IsNot Nothing Then Throw err
        Assert.False(CBool(p.SetupCanceled))
        Return CStr(p.SetupData)
    End Function

    ' The manager's LoadPlugins: Init, then each command name with its icons keyed by that name.
    Public Function ListCommands(ByVal progId As String) As String
        Dim p As Object = CreateObject(progId)
        Dim names As New List(Of String)
        p.Init()
        For i As Integer = 1 To CInt(p.ModCount)
            names.Add(CStr(p.ModName(i)))
            For Each icons As ImageList In {p.IconsSmall, p.IconsLarge, p.CatIconsSmall, p.CatIconsLarge}
                Assert.NotNull(icons.Images.Item(names(i - 1)))
            Next
        Next
        Return String.Join(",", names)
    End Function

    ' A control by its name, or by the form's member of that name where the designer left the name empty.
    Public Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Dim found() As Control = f.Controls.Find(name, True)
        If found.Length > 0 Then Return found(0)
        Return CType(f.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Control)
    End Function

    ' A click on a button that the page it is on may hide.
    Public Sub Press(ByVal button As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    ' The user's mouse button on a pin.
    Public Sub PressPin(ByVal pic As Control)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
    End Sub

    ' A stand-in for an outside program, put first on the PATH: it appends its arguments to calls.txt.
    Public Function StandIn(ByVal dir As String, ByVal program As String) As String
        Dim bin As String = Path.Combine(dir, "standin")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, program), "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & bin & "/calls.txt""" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, program)).WaitForExit()
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(bin) Then Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(bin, "calls.txt")
    End Function

End Module
