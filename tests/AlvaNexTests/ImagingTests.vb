' The imaging commands as the hosts call them: the dialog through PropertiesTrial (Ok gives SetupData,
' which reopens the dialog with the same fields), then ExecuteTrial on that data.
Public Class ImagingTests

    Private Shared Function NewImage(ByVal dir As String, ByVal name As String, ByVal c As Color) As String
        Dim file As String = Path.Combine(dir, name)
        Using bmp As New Bitmap(40, 20)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            bmp.Save(file, If(name.EndsWith(".bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png))
        End Using
        Return file
    End Function

    Private Shared Function Reopen(ByVal p As Object, ByVal cmd As String, ByVal data As String, ByVal ParamArray fields() As String) As String
        Return Setup(p, cmd, data, Sub(f)
                                       For i As Integer = 0 To fields.Length - 1 Step 2
                                           Assert.Equal(fields(i + 1), Ctl(f, fields(i)).Text)
                                       Next
                                   End Sub)
    End Function

    <Fact>
    Public Sub SimpleImageConvert_ConvertsEachImageToTheChosenFormat()
        Dim dir As String = NewDir()
        Dim p As Object = NewPlugin("ixvoloralvaNex.comClass", dir)
        For Each pair In {({"a.png", "a.jpeg"}), ({"b.bmp", "b.gif"})}
            Dim source As String = NewImage(dir, pair(0), Color.Red), target As String = Path.Combine(dir, pair(1))
            Dim data As String = Setup(p, "SimpleImageConvert", "", Sub(f)
                                                                        Ctl(f, "txtSource").Text = source
                                                                        Ctl(f, "txtDestination").Text = target
                                                                    End Sub)
            Assert.Equal(data, Reopen(p, "SimpleImageConvert", data, "txtSource", source, "txtDestination", target))
            Run(p, "SimpleImageConvert", data)
            Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
            Using img As Image = Image.FromFile(target)
                Assert.Equal(If(pair(1).EndsWith(".jpeg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Gif).Guid, img.RawFormat.Guid)
                Assert.Equal(New Size(40, 20), img.Size)
            End Using
        Next
    End Sub

    <Theory>
    <InlineData("a.jpg")>
    <InlineData("a.tif")>
    Public Sub SimpleImageConvert_ShortExtensionReplacesAnExistingTarget(ByVal name As String)
        Dim dir As String = NewDir()
        Dim p As Object = NewPlugin("ixvoloralvaNex.comClass", dir)
        Dim source As String = NewImage(dir, "a.png", Color.Red), target As String = Path.Combine(dir, name)
        File.WriteAllText(target, "old")
        Run(p, "SimpleImageConvert", source & "]|[" & target)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Using img As Image = Image.FromFile(target)
            Assert.Equal(If(name.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Tiff).Guid, img.RawFormat.Guid)
        End Using
    End Sub

    <Theory>
    <InlineData("optPercentage", 20, 10)>
    <InlineData("optResize", 30, 10)>
    Public Sub CMYK2Composite_CombinesThePlatesAtTheChosenSize(ByVal mode As String, ByVal width As Integer, ByVal height As Integer)
        Dim dir As String = NewDir()
        Dim p As Object = NewPlugin("ixvoloralvaNex.comClass", dir)
        Dim plates() As String = {NewImage(dir, "c.png", Color.Black), NewImage(dir, "m.png", Color.White),
                                  NewImage(dir, "y.png", Color.White), NewImage(dir, "k.png", Color.White)}
        Dim output As String = Path.Combine(dir, "composite.png")
        Dim boxes() As String = {"txtCyan", "txtMagenta", "txtYellow", "txtBlack"}
        Dim data As String = Setup(p, "CMYK2Composite", "", Sub(f)
                                                                For i As Integer = 0 To 3
                                                                    Ctl(f, boxes(i)).Text = plates(i)
                                                                Next
                                                                Ctl(f, "txtOutput").Text = output
                                                                CType(Ctl(f, mode), RadioButton).Checked = True
                                                                Ctl(f, "cmbPercentage").Text = "50"
                                                                Ctl(f, "txtWidth").Text = "30"
                                                                Ctl(f, "txtHeight").Text = "10"
                                                            End Sub)
        Assert.Equal(data, Reopen(p, "CMYK2Composite", data, "txtCyan", plates(0), "txtOutput", output, "cmbPercentage", "50", "txtWidth", "30"))
        Run(p, "CMYK2Composite", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Using img As New Bitmap(output)
            Assert.Equal(New Size(width, height), img.Size)
            Assert.Equal(Color.FromArgb(255, 0, 255, 255), img.GetPixel(width \ 2, height \ 2))
        End Using

        File.Delete(plates(2))
        Run(p, "CMYK2Composite", data)
        Assert.True(CBool(p.RunError))
        Assert.Contains("Could not load image", CStr(p.ErrorMessage))
        ' the daemon's error list: Command]|[ID]|[Message]|[Logfile]|[Timestamp]|[Workflow}|{
        Assert.Equal({"CMYK2Composite", "1"}, Split(CStr(p.ErrorList), "]|[").Take(2))
        Assert.EndsWith("]|[wf}|{", CStr(p.ErrorList))
    End Sub

End Class
