' Calls the plug-in the way the manager (LoadPlugins, SetupPlugin) and the daemon (ExecuteTrial) do.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Host

    Public Function NewDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "obla" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' The daemon's instance: created by name, then given its log settings.
    Public Function NewPlugin(ByVal logDir As String, Optional ByVal progId As String = "ixvoloroblaLio.comClass") As Object
        Dim p As Object = CreateObject(progId)
        p.Instance = "1"
        p.AutoLog = True
        p.LogDirectory = logDir
        p.EnableLogging = True
        p.WorkflowName = "wf"
        p.WorkflowID = "1"
        Return p
    End Function

    ' Setup data of SetVariable: the log-only flag, then per step variable, function, Data1 to Data4.
    Public Function Steps(ParamArray s()() As String) As String
        Dim data As String = "0"
        For Each st As String() In s
            ReDim Preserve st(5)
            data &= "]|[" & String.Join("]|[", st.Select(Function(x) If(x, "")))
        Next
        Return data
    End Function

    ' ExecuteTrial with the stored data, password marks (PWIDENT) removed, split after a leading "]|["
    ' and padded to MAXDATA, as the daemon does; returns the variables the daemon reads back.
    Public Function Run(ByVal p As Object, ByVal data As String, Optional ByVal cmd As String = "SetVariable") As Dictionary(Of String, String)
        Dim d() As String = Split("]|[" & Replace(data, "_$PW$_", ""), "]|[")
        ReDim Preserve d(50)
        p.ExecuteTrial(cmd, d, d)
        Dim vars As New Dictionary(Of String, String)
        Dim names() As String = p.UserVarName
        Dim values() As String = p.UserVarData
        For i As Integer = 0 To names.Length - 1
            If names(i) <> "" Then vars(names(i)) = values(i)
        Next
        Return vars
    End Function

    ' SetupPlugin's order; edit runs on the open dialog, which is then closed with Ok (or Cancel
    ' when Ok left it open). Returns SetupData, or Nothing when the setup was canceled.
    Public Function Setup(ByVal p As Object, ByVal cmd As String, ByVal data As String, ByVal vars As String, ByVal edit As Action(Of Form)) As String
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Application.OpenForms.Count = 0 Then Return
                               Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If Not f.Visible Then Return ' still loading
                               t.Stop()
                               Try
                                   edit(f)
                               Catch ex As Exception
                                   err = ex
                               End Try
                               CType(Ctl(f, "cmdOk"), Button).PerformClick()
                               If f.DialogResult = DialogResult.None Then CType(Ctl(f, "cmdCancel"), Button).PerformClick()
                           End Sub
        p.SetupInit()
        p.SetVariables(vars)
        p.SetVariablesShared("")
        p.Popup = New ContextMenuStrip
        t.Start()
        p.PropertiesTrial(cmd, data)
        t.Dispose()
        If err IsNot Nothing Then Throw err
        If CBool(p.SetupCanceled) Then Return Nothing
        Return CStr(p.SetupData)
    End Function

    Public Function Ctl(ByVal f As Form, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' A click on a button that the page it is on may hide.
    Public Sub Press(ByVal button As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    ' The user's mouse button on a pin.
    Public Sub PressPin(ByVal pic As Control)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
    End Sub

    ' A plain PDF with the given number of empty pages, its cross-reference table included.
    Public Function WritePdf(ByVal file As String, ByVal pages As Integer) As String
        Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(3, pages).Select(Function(i) i & " 0 R")) & "] /Count " & pages & " >>"}
        For i As Integer = 1 To pages
            objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 200 200] >>")
        Next
        Dim sb As New Text.StringBuilder("%PDF-1.4" & vbLf)
        Dim xref As String = "xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf
        For i As Integer = 0 To objs.Count - 1
            xref &= sb.Length.ToString("0000000000") & " 00000 n " & vbLf
            sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
        Next
        Dim start As Integer = sb.Length
        sb.Append(xref & "trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & start & vbLf & "%%EOF" & vbLf)
        IO.File.WriteAllText(file, sb.ToString, Text.Encoding.ASCII)
        Return file
    End Function

End Module
