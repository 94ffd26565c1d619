Imports ICSharpCode.SharpZipLib.Zip

Public Class CompressTests

    ''' <summary>
    ''' Opens the main window and a CompressCourse form, points TCX_Path at the output folder and
    ''' presses Start, then returns the files found there. Messages is cleared after the main window
    ''' loads, so the empty check below covers only what compressing reported.
    ''' </summary>
    Private Function Compress(ByVal output As String) As String()
        IO.Directory.CreateDirectory(output)
        ' Set inside the Run delegate because the form is local to it; False means the form closed
        ' itself after packing.
        Dim stillOpen As Boolean
        Run(Sub()
                MainWindow().Show()
                Messages.Clear()
                Dim form As New CompressCourse()
                form.Show()
                form.TCX_Path.Text = output
                form.StartBtn.PerformClick()
                stillOpen = form.Visible
            End Sub)
        ' Every caller relies on a quiet run that closes its own form; any message or a form left
        ' open fails the test before the archive is read.
        Assert.Empty(Messages)
        Assert.False(stillOpen)
        Return IO.Directory.GetFiles(output)
    End Function

    ''' <summary>
    ''' Reads each entry's uncompressed bytes into memory, keyed by the entry name as stored in the
    ''' archive, so tests can compare names and contents directly.
    ''' </summary>
    Private Function Entries(ByVal tcx As String) As Dictionary(Of String, Byte())
        Dim result As New Dictionary(Of String, Byte())
        Using archive As New ZipFile(tcx)
            For Each entry As ZipEntry In archive
                Using data = archive.GetInputStream(entry), copy As New IO.MemoryStream()
                    data.CopyTo(copy)
                    result(entry.Name) = copy.ToArray()
                End Using
            Next
        End Using
        Return result
    End Function

    <Fact>
    Public Sub PacksEveryFileOfTheCourseUnderItsShortenedName()
        Fresh()
        Dim folder = IO.Path.Combine(Work, "Augusta")
        ' The name is 27 characters long. The expected archive name "Augusta CC Esta" has Country
        ' Club shortened to CC and is cut to 15 characters, while the .ini entry keeps the full
        ' name.
        Dim course = MakeGameFile(IO.Path.Combine(folder, "Augusta.tcr"), GuidOf(1), "Augusta Country Club Estate")
        ' Each file holds its own relative name as text, so a packed entry can be traced back to
        ' its source; cls/cls.tbf lies in a subfolder and is expected flat as cls.tbf.
        For Each name In {"flag.dds", "logo.dds", "splash.tga", "course.txt", "Augusta Country Club Estate.ini", "cls/cls.tbf"}
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.Combine(folder, name)))
            IO.File.WriteAllText(IO.Path.Combine(folder, name), name)
        Next
        Seed("Courses", GuidOf(1), "Augusta Country Club Estate", 0, course)
        ' Points the course's Flag, Logo, Picture and Text values at the files; the splash named
        ' in Picture is expected back as picture.tga, keeping its own extension.
        Using key = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\EA Sports\Tiger Woods PGA TOUR 08\Courses\" & GuidOf(1), True)
            key.SetValue("Flag", IO.Path.Combine(folder, "flag.dds"))
            key.SetValue("Logo", IO.Path.Combine(folder, "logo.dds"))
            key.SetValue("Picture", IO.Path.Combine(folder, "splash.tga"))
            key.SetValue("Text", IO.Path.Combine(folder, "course.txt"))
        End Using
        Dim output = IO.Path.Combine(Work, "out")
        Assert.Equal({IO.Path.Combine(output, "Augusta CC Esta.tcx")}, Compress(output))
        Dim packed = Entries(IO.Path.Combine(output, "Augusta CC Esta.tcx"))
        Assert.Equal({"Augusta CC Esta.tcr", "Augusta Country Club Estate.ini", "cls.tbf", "course.txt", "flag.dds", "logo.dds", "picture.tga"}, packed.Keys.OrderBy(Function(k) k, StringComparer.Ordinal))
        Assert.Equal(IO.File.ReadAllBytes(course), packed("Augusta CC Esta.tcr"))
        Assert.Equal("splash.tga", Text.Encoding.ASCII.GetString(packed("picture.tga")))
        Assert.Equal("cls/cls.tbf", Text.Encoding.ASCII.GetString(packed("cls.tbf")))
    End Sub

    <Fact>
    Public Sub PacksTheBuiltInFilesForMissingOnes()
        Fresh()
        Dim course = MakeGameFile(IO.Path.Combine(Work, "Oak", "Oak.tcr"), GuidOf(2), "Oak Hill")
        Seed("Courses", GuidOf(2), "Oak Hill", 0, course)
        Dim output = IO.Path.Combine(Work, "out")
        Compress(output)
        Dim packed = Entries(IO.Path.Combine(output, "Oak Hill.tcx"))
        ' No image or text values were set, so built-in files fill in: flag and picture hold the
        ' same DDS data, and course.txt is generated from the course name. Oak Hill is short
        ' enough to keep its name.
        Assert.Equal({"Oak Hill.tcr", "course.txt", "flag.dds", "logo.dds", "picture.dds"}, packed.Keys.OrderBy(Function(k) k, StringComparer.Ordinal))
        Assert.Equal("DDS ", Text.Encoding.ASCII.GetString(packed("flag.dds"), 0, 4))
        Assert.Equal(packed("flag.dds"), packed("picture.dds"))
        Assert.Contains("did not have a text file included", Text.Encoding.ASCII.GetString(packed("course.txt")))
        Assert.StartsWith("Oak Hill", Text.Encoding.ASCII.GetString(packed("course.txt")))
    End Sub

    <Fact>
    Public Sub ClearingAnOptionalFieldThatShowedAnErrorEnablesStartAgain()
        Fresh()
        Seed("Courses", GuidOf(2), "Oak Hill", 0, MakeGameFile(IO.Path.Combine(Work, "Oak", "Oak.tcr"), GuidOf(2), "Oak Hill"))
        Run(Sub()
                MainWindow().Show()
                Dim form As New CompressCourse()
                form.Show()
                ' For each optional box, a path that does not exist disables Start, and emptying
                ' the box enables it again; box.Name tells which box failed.
                For Each box In {form.Flag, form.CLSFile, form.INIFile}
                    box.Text = IO.Path.Combine(Work, "gone")
                    Assert.False(form.StartBtn.Enabled)
                    box.Text = ""
                    Assert.True(form.StartBtn.Enabled, box.Name)
                Next
            End Sub)
    End Sub
End Class
