' SetVariable's GetFileContent with line numbers at the file's edges, and RegExpReplaceGroup on a
' short numbered variable, run through the comClass as the daemon does.
Public Class OblaLioFileContentTests

    Private ReadOnly dir As String = NewDir()

    <Fact>
    Public Sub GetFileContent_FirstAndLastLineNumbers_AndAnEndPastTheFile_KeepTheLines()
        Dim lines As String = Path.Combine(dir, "lines.txt")
        File.WriteAllText(lines, "one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf)
        Dim p As Object = NewPlugin(dir)
        Dim v As Dictionary(Of String, String) = Run(p, Steps(
            {"<A>", "GetFileContent", lines, "START", "3"},
            {"<B>", "GetFileContent", lines, "1", "END"},
            {"<C>", "GetFileContent", lines, "1", "2"},
            {"<D>", "GetFileContent", lines, "2", "9"}))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf, "one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf,
                      "one" & vbCrLf & "two" & vbCrLf, "two" & vbCrLf & "three" & vbCrLf}, {v("<A>"), v("<B>"), v("<C>"), v("<D>")})
    End Sub

    <Fact>
    Public Sub RegExpReplaceGroup_OneLetterAndOneDigitName_FillsTheNumberedVariables()
        Dim p As Object = NewPlugin(dir)
        Dim v As Dictionary(Of String, String) = Run(p, Steps({"<V1>", "RegExpReplaceGroup", "ab", "(a)(b)", "$2 $1", ""}))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"b", "a"}, {v("<V1>"), v("<V2>")})
    End Sub

End Class
