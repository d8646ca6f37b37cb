' SetVariable through the comClass as the manager and the daemon call it, then the rules its
' functions rest on; last the job ticket dialog's buttons and pins.
Public Class SetVariableTests

    Private ReadOnly dir As String = NewDir()

    Private Sub Pick(ByVal f As Form, ByVal n As Integer, ByVal var As String, ByVal fn As String, ParamArray data() As String)
        Ctl(f, "cmbVariable" & n).SelectedIndex = Ctl(f, "cmbVariable" & n).Items.IndexOf(var)
        Ctl(f, "cmbFunction" & n).SelectedIndex = Ctl(f, "cmbFunction" & n).Items.IndexOf(fn)
        For k As Integer = 1 To data.Length
            Ctl(f, "txtData" & n & k).Text = data(k - 1)
        Next
    End Sub

    <Fact>
    Public Sub SetVariable_ListedWithIcon_DialogStoresFiveSteps_DaemonRunSetsTheVariables()
        Dim p As Object = NewPlugin(dir)
        p.Init()
        Assert.Equal("SetVariable", CStr(p.ModName(CInt(p.ModCount))))
        Assert.Equal("Tools", CStr(p.ModCat(1)))
        Assert.NotNull(p.IconsLarge.Images.Item("SetVariable"))
        Assert.NotNull(p.IconsSmall.Images.Item("SetVariable"))

        Dim lines As String = Path.Combine(dir, "lines.txt")
        File.WriteAllText(lines, "one" & vbCrLf & "two" & vbCrLf & "three" & vbCrLf)
        Dim pdf As String = WritePdf(Path.Combine(dir, "two.pdf"), 2)
        Dim shown As String = ""
        Dim data As String = Setup(p, "SetVariable", Steps({"<Date>", "DateAdd", "2024-01-31", "M", "1", "yyyy-MM-dd"}),
                                   "Date]~[g]|[Name]~[g]|[Lines]~[g]|[Match]~[g]|[Pages]~[g",
                                   Sub(f)
                                       shown = Ctl(f, "cmbVariable1").Text & "|" & Ctl(f, "cmbFunction1").Text & "|" & Ctl(f, "txtData14").Text & "|" & Ctl(f, "lblData12").Values.Text
                                       Pick(f, 2, "<Name>", "UpperCase", "hello")
                                       Pick(f, 3, "<Lines>", "GetFileTotalLines", lines)
                                       Pick(f, 4, "<Match>", "RegExpReplace", "order-1234", "^\w+-(\d+)$", "$1")
                                       Pick(f, 5, "<Pages>", "GetPDFPageCount", pdf)
                                   End Sub)
        Assert.Equal("<Date>|DateAdd|yyyy-MM-dd|Interval (y q M d h m s) :", shown)
        Assert.Equal(Steps({"<Date>", "DateAdd", "2024-01-31", "M", "1", "yyyy-MM-dd"}, {"<Name>", "UpperCase", "hello"},
                           {"<Lines>", "GetFileTotalLines", lines}, {"<Match>", "RegExpReplace", "order-1234", "^\w+-(\d+)$", "$1"},
                           {"<Pages>", "GetPDFPageCount", pdf}), data)

        Dim vars As Dictionary(Of String, String) = Run(p, data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"2024-02-29", "HELLO", "3", "1234", "2"}, {vars("<Date>"), vars("<Name>"), vars("<Lines>"), vars("<Match>"), vars("<Pages>")})
    End Sub

    <Fact>
    Public Sub Dialog_KeepsAFunctionWithoutVariableOpen()
        Dim stillOpen As Boolean
        Dim data As String = Setup(NewPlugin(dir), "SetVariable", "", "A]~[g",
                                   Sub(f)
                                       Pick(f, 2, "", "SubString", "1", "2", "abc")
                                       Ctl(f, "cmdOk").PerformClick()
                                       stillOpen = (f.DialogResult = DialogResult.None)
                                   End Sub)
        Assert.True(stillOpen)
        Assert.Null(data)
    End Sub

    <Fact>
    Public Sub DateFunctions_FollowTheCaseOfTheIntervalCodeAndTheGivenFormat()
        Dim p As Object = NewPlugin(dir)
        Dim v As Dictionary(Of String, String) = Run(p, Steps(
            {"<A>", "DateAdd", "2024-01-31 10:00:00", "M", "1", "yyyy-MM-dd"},
            {"<B>", "DateAdd", "2024-01-31 10:00:00", "m", "90", "yyyy-MM-dd HH:mm"},
            {"<C>", "DateTimeDiff", "2024-03-01", "2024-02-01", "d"},
            {"<D>", "DateTimeFormat", "2024-02-29 13:05:00", "dd.MM.yyyy HH:mm"},
            {"<E>", "DateAdd", "2024-01-31", "x", "2", "yyyy"}))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"2024-02-29", "2024-01-31 11:30", "-29", "29.02.2024 13:05", "2026"}, {v("<A>"), v("<B>"), v("<C>"), v("<D>"), v("<E>")})
    End Sub

    <Fact>
    Public Sub RegExpFunctions_GroupsFillNumberedVariables_OptionIIgnoresCase()
        Dim report As String = Path.Combine(dir, "report.txt")
        File.WriteAllText(report, "head" & vbCrLf & "Total: 42 items" & vbCrLf)
        Dim p As Object = NewPlugin(dir)
        Dim v As Dictionary(Of String, String) = Run(p, Steps(
            {"<Part1>", "RegExpReplaceGroup", "abc-42", "^(\w+)-(\d+)$", "$2  $1", ""},
            {"<T>", "RegExpTest", "ABC", "^abc$", "i"},
            {"<F>", "RegExpTest", "ABC", "^abc$", ""},
            {"<R>", "RegExpReplace", "a1b22", "\d+", "#", ""},
            {"<X>", "ExtractStringFromFile", report, "^.*Total: (\d+).*$", "$1", ""}))
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"<F>", "<Part1>", "<Part2>", "<R>", "<T>", "<X>"}, v.Keys.OrderBy(Function(k) k, StringComparer.Ordinal).ToArray())
        Assert.Equal({"42", "abc", "1", "0", "a#b#", "42"}, {v("<Part1>"), v("<Part2>"), v("<T>"), v("<F>"), v("<R>"), v("<X>")})
    End Sub

    <Fact>
    Public Sub BadInput_IsAnErrorWithEmptyResult_AndTheOtherStepsStillRun()
        Dim notPdf As String = Path.Combine(dir, "not.pdf")
        File.WriteAllText(notPdf, "plain text")
        Dim p As Object = NewPlugin(dir)
        Dim v As Dictionary(Of String, String) = Run(p, Steps(
            {"<S>", "SubString", "5", "10", "abc"},
            {"", "UpperCase", "no variable: skipped"},
            {"<N>", "GetFileTotalLines", Path.Combine(dir, "none.txt")},
            {"<Grp>", "RegExpReplaceGroup", "ab", "(a)(b)", "$1", ""},
            {"<P>", "GetPDFPageCount", notPdf}))
        Assert.True(CBool(p.RunError))
        Assert.Equal(3, CInt(p.ErrorCounter))
        Assert.Equal({"<N>", "<P>", "<S>"}, v.Keys.OrderBy(Function(k) k, StringComparer.Ordinal).ToArray())
        Assert.True(v.Values.All(Function(x) String.IsNullOrEmpty(x)))
    End Sub

    ' Clicks Yes in the next confirmation box.
    Private Function AnswerYes() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   For Each b As Button In f.Controls.OfType(Of Button)()
                                       If b.Text.Replace("&", "") = "Yes" Then t.Stop() : b.PerformClick() : Return
                                   Next
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub JobTicketDialog_ButtonsClearImportAndEditTheTicket_PinsOpenTheVariableMenu()
        Dim ticket As String = Path.Combine(dir, "ticket.txt")
        File.WriteAllText(ticket, "Color:CMYK" & vbCrLf & "Pages:12" & vbCrLf)
        Dim data(35) As String
        data(0) = ticket : data(1) = "Color" : data(2) = "<V>" : data(11) = "Pages" : data(12) = "1" : data(21) = "New" : data(22) = "x" : data(31) = "Color"
        Dim p As Object = NewPlugin(dir)
        Dim menu As New ContextMenuStrip
        p.SetupInit()
        p.SetVariables("V]~[g")
        p.Popup = menu
        p.PropertiesTrial("JobTicket", String.Join("]|[", data.Select(Function(x) If(x, ""))))
        Using f As New oblaLio.frmCommandJobTicket
            f.Show()
            Application.DoEvents()
            Assert.Equal("Color|<V>", Ctl(f, "cmbReadTicketVar1").Text & "|" & Ctl(f, "cmbReadVar1").Text)
            Press(Ctl(f, "cmdClearReadVar1"))
            Press(Ctl(f, "cmdWriteClear1"))
            Press(Ctl(f, "cmdAddClear1"))
            Press(Ctl(f, "cmdRemoveClear1"))
            Assert.Equal("", String.Concat(Ctl(f, "cmbReadTicketVar1").Text, Ctl(f, "cmbReadVar1").Text, Ctl(f, "cmbWriteJobticketVar1").Text,
                                           Ctl(f, "txtWriteValue1").Text, Ctl(f, "txtAddVar1").Text, Ctl(f, "txtAddValue1").Text, Ctl(f, "cmbRemoveVar1").Text))

            Press(Ctl(f, "cmdImportJobticket"))
            Assert.Equal({"Color", "Pages"}, CType(Ctl(f, "cmbRemoveVar3").Items, IEnumerable).Cast(Of Object).Select(Function(x) x.ToString).ToArray())

            Ctl(f, "cmbInteractiveVariable").SelectedIndex = 1
            Ctl(f, "txtInteractiveValue").Text = "20"
            Using AnswerYes()
                Press(Ctl(f, "cmdInteractiveSave"))
            End Using
            Ctl(f, "cmbInteractiveVariable").SelectedIndex = 0
            Using AnswerYes()
                Press(Ctl(f, "cmdInteractiveRemove"))
            End Using
            Assert.Equal({"Pages:20"}, File.ReadAllLines(ticket))
            Assert.Equal({"Pages"}, CType(Ctl(f, "cmbInteractiveVariable").Items, IEnumerable).Cast(Of Object).Select(Function(x) x.ToString).ToArray())

            For Each pin As String In {"picJobticket", "picReadVar1", "picWriteVar5", "picWriteValue2", "picAddVar4", "picAddValue3", "picRemoveVar5"}
                PressPin(Ctl(f, pin))
                Assert.True(menu.Visible, pin)
                menu.Close()
            Next
            PressPin(Ctl(f, "picReadVar1"))
            Assert.True(Ctl(f, "cmbReadTicketVar1").ContainsFocus)
        End Using
    End Sub

    ' A name the ticket's pattern match cannot take ("C++") makes the save fail; the ticket is let go,
    ' so whatever writes it next (here a line added to it) still can.
    <Fact>
    Public Sub JobTicketDialog_SaveFailsOnOneName_TheTicketCanStillBeWritten()
        Dim ticket As String = Path.Combine(dir, "cpp.txt")
        File.WriteAllText(ticket, "C++:yes" & vbCrLf & "Pages:12" & vbCrLf)
        Dim data(35) As String
        data(0) = ticket
        Dim p As Object = NewPlugin(dir)
        p.SetupInit()
        p.SetVariables("")
        p.Popup = New ContextMenuStrip
        p.PropertiesTrial("JobTicket", String.Join("]|[", data.Select(Function(x) If(x, ""))))
        Using f As New oblaLio.frmCommandJobTicket
            f.Show()
            Application.DoEvents()
            Press(Ctl(f, "cmdImportJobticket"))
            Ctl(f, "cmbInteractiveVariable").SelectedIndex = 0
            Ctl(f, "txtInteractiveValue").Text = "no"
            Using AnswerYes()
                Press(Ctl(f, "cmdInteractiveSave"))
            End Using
            File.AppendAllText(ticket, "Copies:2" & vbCrLf)
            Assert.Equal({"C++:yes", "Pages:12", "Copies:2"}, File.ReadAllLines(ticket))
        End Using
    End Sub

End Class
