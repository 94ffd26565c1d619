''' <summary>
''' Covers the CourseProperties, LibraryProperties and AnalyseInstall forms over entries installed
''' through InstallFiles or seeded straight into the registry. InstallPines leaves Pines Course
''' needing the installed Pines Lib and the absent Oak Lib, a setup several tests share. Most tests
''' open the main window in its own Run before creating a form, and only messages raised after setup
''' are checked.
''' </summary>
Public Class PropertiesTests
    Private ReadOnly Settings As TW08Caddiex64.My.MySettings = TW08Caddiex64.My.MySettings.Default

    ''' <summary>
    ''' Installs Pines Lib and a course that needs it and the missing Oak Lib, as the program does.
    ''' </summary>
    Private Sub InstallPines()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        Run(Sub()
                InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib"))
                InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course", GuidOf(7), "Pines Lib", GuidOf(9), "Oak Lib"))
            End Sub)
        ' The course install reports Oak Lib missing; clearing Messages keeps that out of each
        ' test's checks.
        Messages.Clear()
    End Sub

    Private Sub OpenMainWindow()
        Run(Sub() MainWindow().Show())
    End Sub

    <Fact>
    Public Sub CoursePropertiesListsLibrariesAndSavesAnotherCopyOfTheCourse()
        Fresh()
        InstallPines()
        Dim copy = IO.Path.Combine(Work, "moved", "Pines.tcr")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(copy))
        ' The copy duplicates the installed course file byte for byte, so it carries the same GUID
        ' and is accepted.
        IO.File.Copy(CStr(RegValue("Courses", GuidOf(1), "Filename")), copy)
        OpenMainWindow()
        Run(Sub()
                Dim form As New CourseProperties()
                form.Show()
                ' Each row reads name=installed=pink: Oak Lib is not installed and is shown pink,
                ' while Pines Lib is installed and not pink.
                Dim rows = Function() form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & "=" & r.SubItems(1).Text & "=" & (r.BackColor = Drawing.Color.Pink))
                Assert.Equal({"Oak Lib=False=True", "Pines Lib=True=False"}, rows())
                Assert.Null(form.FilePathPic.Image)
                ' Apply is enabled only by a change to the path and is disabled again once the
                ' change is applied.
                Assert.False(form.ApplyButton.Enabled)
                form.FilePath.Text = copy
                Assert.True(form.ApplyButton.Enabled)
                form.ApplyButton.PerformClick()
                Assert.False(form.ApplyButton.Enabled)
                ' Apply reloads the form, and each row keeps its own install state.
                Assert.Equal({"Oak Lib=False=True", "Pines Lib=True=False"}, rows())
                form.OKBtn.PerformClick()
            End Sub)
        Assert.Empty(Messages)
        ' Apply alone stored the copy's path in the registry.
        Assert.Equal(copy, RegValue("Courses", GuidOf(1), "Filename"))
    End Sub

    <Fact>
    Public Sub CoursePropertiesRefusesAWrongExtensionAMissingFileAndAnotherCourse()
        Fresh()
        InstallPines()
        Dim installed = CStr(RegValue("Courses", GuidOf(1), "Filename"))
        Dim other = MakeGameFile(IO.Path.Combine(Work, "other", "Oak.tcr"), GuidOf(2), "Oak Course")
        Dim text = IO.Path.Combine(Work, "notes.txt")
        IO.File.WriteAllText(text, "x")
        OpenMainWindow()
        Run(Sub()
                Dim form As New CourseProperties()
                form.Show()
                ' Three rejected paths in turn: a non-.tcr file, a .tcr that does not exist, and a
                ' real course of another GUID; Messages(0) to Messages(2) hold their answers in
                ' that order.
                form.FilePath.Text = text
                form.ApplyButton.PerformClick()
                form.FilePath.Text = IO.Path.Combine(Work, "gone.tcr")
                form.ApplyButton.PerformClick()
                form.FilePath.Text = other
                form.ApplyButton.PerformClick()
                ' A course file of another GUID puts the stored path back.
                Assert.Equal(installed, form.FilePath.Text)
            End Sub)
        Assert.Equal("Invlaid file extension for Course File." & vbNewLine & vbNewLine & "Please locate a valid course file (*.tcr).", Messages(0))
        Assert.Equal("Invlaid file path given for Course File.", Messages(1))
        Assert.StartsWith("You are trying to install a new course", Messages(2))
        ' None of the rejected paths reaches the registry.
        Assert.Equal(installed, RegValue("Courses", GuidOf(1), "Filename"))
    End Sub

    <Fact>
    Public Sub StockCourseIsLockedUntilUnlocked()
        Fresh()
        ' Seeded with 1, so the course is stock and its path controls start locked.
        Seed("Courses", GuidOf(3), "Stock Course", 1, MakeGameFile(IO.Path.Combine(Work, "stock", "Stock.tcr"), GuidOf(3), "Stock Course"))
        OpenMainWindow()
        Run(Sub()
                Dim form As New CourseProperties()
                form.Show()
                Assert.False(form.FilePath.Enabled)
                Assert.False(form.FilePathBtn.Enabled)
                Assert.True(form.EnableStock.Visible)
                ' No to the warning leaves the controls locked; Yes after unticking unlocks them
                ' and hides the box.
                Answer(DialogResult.No)
                form.EnableStock.Checked = True
                Assert.False(form.FilePath.Enabled)
                form.EnableStock.Checked = False
                Answer(DialogResult.Yes)
                form.EnableStock.Checked = True
                Assert.True(form.FilePath.Enabled)
                Assert.False(form.EnableStock.Visible)
            End Sub)
        Assert.Contains("We warned you!!!", Messages)
    End Sub

    <Fact>
    Public Sub LibraryPropertiesListsItsCoursesAndSavesAnotherCopy()
        Fresh()
        InstallPines()
        Dim copy = IO.Path.Combine(Work, "moved", "PinesLib.tcl")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(copy))
        IO.File.Copy(CStr(RegValue("Libraries", GuidOf(7), "Filename")), copy)
        ' A library file of 3 GB; the file system stores it sparse.
        Using data As New IO.FileStream(copy, IO.FileMode.Open)
            ' Grows the copy to 3 GB without writing data, to check the size display.
            data.SetLength(3L * 1024 * 1024 * 1024)
        End Using
        Dim other = MakeGameFile(IO.Path.Combine(Work, "other", "OakLib.tcl"), GuidOf(9), "Oak Lib")
        OpenMainWindow()
        Run(Sub()
                Dim form As New LibraryProperties()
                form.Show()
                Assert.Equal({"Pines Course"}, form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text))
                Assert.Null(form.FilePathPic.Image)
                ' Another library's file is rejected with one message before the copy's path is
                ' typed in.
                form.FilePath.Text = other
                form.FilePath.Text = copy
                ' 3 x 1024 x 1024 x 1024 bytes divided by 1024 x 1024 x 1024 gives 3, shown with
                ' two decimals and the GB unit.
                Assert.Equal("3.00 GB", form.FileSize.Text)
                form.ApplyButton.PerformClick()
                Assert.False(form.ApplyButton.Enabled)
            End Sub)
        Assert.Equal({"You are trying to install a new library, please select the same library, or use the library install feature."}, Messages)
        Assert.Equal(copy, RegValue("Libraries", GuidOf(7), "Filename"))
    End Sub

    <Fact>
    Public Sub AnalyzeReportsMissingFilesAndMissingAndMisnamedLibraries()
        Fresh()
        InstallPines()
        ' Birch Lib v2 points at a file that does not exist, and Birch Course asks for the same
        ' GUID under the name Birch Lib, so this one library gives two problems.
        Seed("Libraries", GuidOf(8), "Birch Lib v2", 0, IO.Path.Combine(Work, "gone.tcl"))
        Seed("Courses", GuidOf(2), "Birch Course", 0, MakeGameFile(IO.Path.Combine(Work, "birch", "Birch.tcr"), GuidOf(2), "Birch Course", GuidOf(8), "Birch Lib"))
        Seed("Courses", GuidOf(5), "Lost Course", 0, IO.Path.Combine(Work, "lost.tcr"))
        Dim report As String = Nothing
        Run(Sub()
                Dim form As New AnalyseInstall()
                form.Show()
                form.StartBtn.PerformClick()
                report = form.RichTextBox1.Text
                form.Copy2Clipboard.PerformClick()
            End Sub)
        Assert.Contains("Lost Course: Missing or invalid file path.", report)
        ' Each missing library name is followed by ", " on a tabbed line under the course.
        Assert.Contains("Pines Course: is missing required libraries, the following libraries are required to play this course." & vbNewLine & vbTab & "Oak Lib, ", report)
        Assert.Contains("Birch Course: is using mis-named library files.  This could cause undesired effects while playing." & vbNewLine & vbTab & "Birch Lib is actually named Birch Lib v2", report)
        Assert.Contains("Birch Lib v2: Missing or invalid file path.", report)
        ' Pines Lib is installed and named as required, so it gets no line.
        Assert.DoesNotContain("Pines Lib:", report)
        Assert.Contains(Messages, Function(m) m.StartsWith("The Contents of this report have been copied to your clipboard."))
    End Sub

    <Fact>
    Public Sub AnalyzeWarnsWhenNoLibraryIsInstalled()
        Fresh()
        Seed("Courses", GuidOf(2), "Birch Course", 0, MakeGameFile(IO.Path.Combine(Work, "birch", "Birch.tcr"), GuidOf(2), "Birch Course"))
        Run(Sub()
                Dim form As New AnalyseInstall()
                form.Show()
                form.StartBtn.PerformClick()
                ' With courses but no library at all, the report opens with this warning and Done
                ' is still enabled.
                Assert.StartsWith("WARNING! No Libraries installed.", form.RichTextBox1.Text)
                Assert.True(form.DoneBtn.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnalyzeCongratulatesWhenNothingIsWrong()
        Fresh()
        ' The library is installed for real so its file exists, and the seeded course asks for it
        ' by the same GUID and name.
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")))
        Seed("Courses", GuidOf(2), "Birch Course", 0, MakeGameFile(IO.Path.Combine(Work, "birch", "Birch.tcr"), GuidOf(2), "Birch Course", GuidOf(7), "Pines Lib"))
        Run(Sub()
                Dim form As New AnalyseInstall()
                form.Show()
                form.StartBtn.PerformClick()
                Assert.Equal("Congratulations!  No Problems found.", form.RichTextBox1.Text)
                ' With nothing reported, copying is not offered.
                Assert.False(form.Copy2Clipboard.Enabled)
            End Sub)
    End Sub
End Class
