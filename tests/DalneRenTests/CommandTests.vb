' One test per command through the comClass as the hosts call it, then the rules the commands rest on.
Public Class CommandTests

    Private ReadOnly dir As String = NewDir()
    Private ReadOnly p As Object = NewPlugin("ixvolordalneRen.comClass", dir)

    Private Function Touch(ByVal name As String, Optional ByVal text As String = "x") As String
        Dim f As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        File.WriteAllText(f, text)
        Return f
    End Function

    Private Function Names(ByVal d As String) As String
        Return String.Join(",", Directory.GetFileSystemEntries(Path.Combine(dir, d), "*", SearchOption.AllDirectories).Select(Function(x) x.Substring(dir.Length + d.Length + 2)).OrderBy(Function(x) x))
    End Function

    Private Function Check(ByVal f As Form, ByVal name As String) As CheckBox
        Return CType(Ctl(f, name), CheckBox)
    End Function

    <Fact>
    Public Sub Manager_ListsTheCommandsWithTheirIcons()
        Assert.Equal("MoveFile,PurgeFile,CreateDirectory,RemoveDirectory", ListCommands("ixvolordalneRen.comClass"))
    End Sub

    <Fact>
    Public Sub MoveFile_DialogKeepsDataAndRunMovesMaskIntoNewFolder()
        Touch("in/a.txt") : Touch("in/b.txt") : Touch("in/c.log")
        Dim shown As String = ""
        Dim data As String = Setup(p, "MoveFile", dir & "/in/*.txt]|[" & dir & "/out/new]|[1]|[0]|[1", Sub(f)
                                                                                                       shown = Ctl(f, "txtDestination").Text & "|" & Check(f, "chkOverwrite").Checked & Check(f, "chkNewer").Checked
                                                                                                       Check(f, "chkAutoCreate").Checked = True
                                                                                                   End Sub)
        Assert.Equal(dir & "/out/new|TrueTrue", shown)
        Assert.Equal(dir & "/in/*.txt]|[" & dir & "/out/new]|[1]|[1]|[1", data)
        Run(p, "MoveFile", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("a.txt,b.txt", Names("out/new"))
        Assert.Equal("c.log", Names("in"))
    End Sub

    <Fact>
    Public Sub MoveFile_ExistingTargetNeedsOverwriteAndANewerOneCanBeKept()
        Touch("a.txt", "src") : Touch("out/a.txt", "old")
        Run(p, "MoveFile", dir & "/a.txt]|[" & dir & "/out/]|[0]|[0]|[0")
        Assert.Equal("old", File.ReadAllText(dir & "/out/a.txt"))
        File.SetLastWriteTime(dir & "/out/a.txt", Date.Now.AddDays(1))
        Run(p, "MoveFile", dir & "/a.txt]|[" & dir & "/out/]|[1]|[0]|[1")
        Assert.Equal("old", File.ReadAllText(dir & "/out/a.txt"))
        Run(p, "MoveFile", dir & "/a.txt]|[" & dir & "/out/b.txt]|[1]|[0]|[1")
        Assert.Equal("src", File.ReadAllText(dir & "/out/b.txt"))
        Assert.False(File.Exists(dir & "/a.txt"))
        Assert.False(CBool(p.RunError))
    End Sub

    <Fact>
    Public Sub PurgeFile_DialogKeepsDataAndRunPurgesTheTopFolderByAge()
        Touch("tree/a.txt") : Touch("tree/.hidden") : Touch("tree/sub/b.txt")
        Dim saved As String = "1]|[" & dir & "/tree]|[DIR]|[0]|[0]|[0]|[0]|[]|[0"
        Dim data As String = Setup(p, "PurgeFile", saved, Sub(f)
                                                              Assert.True(CType(Ctl(f, "optDir"), RadioButton).Checked)
                                                              Assert.Equal("1", Ctl(f, "txtDays").Text)
                                                          End Sub)
        Assert.Equal(saved, data)
        Run(p, "PurgeFile", data)
        Assert.Equal(".hidden,a.txt,sub,sub/b.txt", Names("tree"))
        Run(p, "PurgeFile", data.Replace("1]|[" & dir, "0]|[" & dir))
        Assert.Equal(".hidden,sub,sub/b.txt", Names("tree"))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
    End Sub

    <Fact>
    Public Sub PurgeFile_RecursionHiddenAndEmptyFoldersAndMoveKeepingSubfolders()
        Touch("tree/.hidden") : Touch("tree/sub/b.txt") : Directory.CreateDirectory(dir & "/tree/empty/deeper")
        Run(p, "PurgeFile", "0]|[" & dir & "/tree]|[DIR]|[1]|[0]|[1]|[1]|[" & dir & "/old]|[1")
        Assert.Equal(".hidden", Names("tree"))
        Assert.Equal("sub,sub/b.txt", Names("old"))
        Run(p, "PurgeFile", "0]|[" & dir & "/tree/.hidden]|[FILE]|[0]|[0]|[0]|[0]|[]|[0")
        Assert.Equal("", Names("tree"))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
    End Sub

    <Fact>
    Public Sub PurgeFile_SingleFileMovesIntoTheDestinationAndALaterIdleRunSaysNothingToDo()
        Touch("a.txt") : Touch("b.txt")
        Run(p, "PurgeFile", "0]|[" & dir & "/a.txt]|[FILE]|[0]|[0]|[0]|[1]|[" & dir & "/old]|[1")
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("a.txt", Names("old"))
        Assert.False(File.Exists(dir & "/a.txt"))
        Run(p, "PurgeFile", "5]|[" & dir & "/b.txt]|[FILE]|[0]|[0]|[0]|[0]|[]|[0")
        Assert.True(File.Exists(dir & "/b.txt"))
        Assert.Contains("Nothing to do.", String.Join("", Directory.GetFiles(dir, "*.log", SearchOption.AllDirectories).Select(Function(f) File.ReadAllText(f))))
    End Sub

    <Fact>
    Public Sub MissingSource_MoveAndPurgeFail_RemoveDirectoryOnlyWarns()
        Run(p, "MoveFile", dir & "/none.txt]|[" & dir & "/out/]|[1]|[1]|[0")
        Assert.True(CBool(p.RunError))
        Assert.Equal(6, Split(Split(CStr(p.ErrorList), "}|{")(0), "]|[").Length)
        Run(p, "PurgeFile", "0]|[" & dir & "/none]|[DIR]|[1]|[1]|[1]|[0]|[]|[0")
        Assert.True(CBool(p.RunError))
        Run(p, "RemoveDirectory", dir & "/none]|[1]|[0")
        Assert.False(CBool(p.RunError))
        Assert.False(Directory.Exists(dir & "/out"))
    End Sub

    <Fact>
    Public Sub CreateDirectory_DialogKeepsDataAndRunCreatesTheTree()
        Dim data As String = Setup(p, "CreateDirectory", dir & "/x", Sub(f)
                                                                         Assert.Equal(dir & "/x", Ctl(f, "txtDirectory").Text)
                                                                         Ctl(f, "txtDirectory").Text = dir & "/a/b/c"
                                                                     End Sub)
        Assert.Equal(dir & "/a/b/c", data)
        Run(p, "CreateDirectory", data)
        Run(p, "CreateDirectory", data)
        Assert.True(Directory.Exists(dir & "/a/b/c"))
        Assert.False(CBool(p.RunError))
    End Sub

    <Fact>
    Public Sub RemoveDirectory_DialogKeepsDataAndRunRemovesEmptyFoldersOrTheTree()
        Touch("tree/full/a.txt") : Directory.CreateDirectory(dir & "/tree/empty/deeper")
        Dim data As String = Setup(p, "RemoveDirectory", dir & "/tree]|[1]|[0", Sub(f)
                                                                                    Assert.True(Check(f, "chkTree").Checked)
                                                                                    Check(f, "chkTree").Checked = False
                                                                                    Check(f, "chkKeepRoot").Checked = True
                                                                                End Sub)
        Assert.Equal(dir & "/tree]|[0]|[1", data)
        Run(p, "RemoveDirectory", data)
        Assert.Equal("full,full/a.txt", Names("tree"))
        Run(p, "RemoveDirectory", dir & "/tree]|[1]|[1")
        Assert.Equal("", Names("tree"))
        Run(p, "RemoveDirectory", dir & "/tree]|[1]|[0")
        Assert.False(Directory.Exists(dir & "/tree"))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
    End Sub

End Class
