''' <summary>
''' Tests uninstalling courses and libraries from the main window, plus the registry helpers. Each
''' test calls Fresh, installs into its own temp folder where needed, and then clicks buttons on the
''' UI thread. Message boxes take the queued answers in order, and any box left unanswered gets No.
''' Registry keys and folders are checked only after Run returns.
''' </summary>
Public Class UninstallTests
    Private ReadOnly Settings As TW08Caddiex64.My.MySettings = TW08Caddiex64.My.MySettings.Default

    ''' <summary>
    ''' Points the course install directory into this test's folder and installs a .tcr with GUID 1.
    ''' It then clears the install's messages so that later assertions see only uninstall messages.
    ''' The returned path is the folder the install is expected to create, named after the course
    ''' name stored in the file.
    ''' </summary>
    Private Function InstallCourse() As String
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Run(Sub() InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course")))
        Messages.Clear()
        Return IO.Path.Combine(Work, "Courses", "Pines Course")
    End Function

    <Fact>
    Public Sub UninstallingACourseRemovesItsKeyAndOnYesItsFiles()
        Fresh()
        Dim folder = InstallCourse()
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                ' The first Yes confirms the uninstall and the second agrees to delete the files.
                ' Reversing them changes the outcome, as the next test shows.
                Answer(DialogResult.Yes, DialogResult.Yes)
                main.UninstallCourse.PerformClick()
                ' Pines Course was the only course, so the list is empty once its key is gone.
                Assert.Equal(0, main.CourseListBox.Items.Count)
                ' With nothing left to select, these buttons do nothing.
                main.UninstallCourse.PerformClick()
                main.CoursePropBtn.PerformClick()
                main.CompressCourseBtn.PerformClick()
                Assert.True(main.Visible)
            End Sub)
        Assert.Null(RegValue("Courses", GuidOf(1), "Name"))
        Assert.False(IO.Directory.Exists(folder))
        Assert.Contains("Pines Course has been uninstalled from Tiger Woods PGA Tour Golf 08.", Messages)
    End Sub

    <Fact>
    Public Sub AnsweringNoKeepsTheFilesOrTheWholeCourse()
        Fresh()
        Dim folder = InstallCourse()
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                ' This No cancels at the first question, so the key survives for the second click
                ' to find.
                Answer(DialogResult.No)
                main.UninstallCourse.PerformClick()
                ' Yes uninstalls and No keeps the folder, so the key is removed while Pines.tcr
                ' stays on disk.
                Answer(DialogResult.Yes, DialogResult.No)
                main.UninstallCourse.PerformClick()
            End Sub)
        Assert.Contains("Process Canceled by user, no work was done.", Messages)
        Assert.Null(RegValue("Courses", GuidOf(1), "Name"))
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "Pines.tcr")))
    End Sub

    <Fact>
    Public Sub UninstallingALibraryRemovesItsKeyAndOnYesItsFile()
        Fresh()
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        ' Installs a library with GUID 7 into this test's Libraries folder.
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")))
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                Answer(DialogResult.Yes, DialogResult.Yes)
                main.UninstallLibrary.PerformClick()
                ' With nothing left to select, these buttons do nothing.
                main.UninstallLibrary.PerformClick()
                main.LibraryPropBtn.PerformClick()
                Assert.True(main.Visible)
            End Sub)
        Assert.Null(RegValue("Libraries", GuidOf(7), "Name"))
        Assert.False(IO.Directory.Exists(IO.Path.Combine(Work, "Libraries", "Pines Lib")))
    End Sub

    <Fact>
    Public Sub RegistryHelpersAnswerForMissingKeysAndValues()
        Fresh()
        Seed("Courses", GuidOf(1), "Pines Course", 0)
        Seed("Libraries", GuidOf(7), "Pines Lib", 0)
        Run(Sub()
                ' Missing course keys or values read as an empty string, while the library helpers
                ' return Nothing.
                Assert.Equal("", GetRegInfo.GetCourseInfo(GuidOf(2), "Name"))
                Assert.Equal("", GetRegInfo.GetCourseInfo(GuidOf(1), "Logo"))
                Assert.Null(GetRegInfo.GetLibraryInfo(GuidOf(8), "Name"))
                Assert.Null(GetRegInfo.GetLibraryInfo(GuidOf(7), "Filename"))
                Assert.True(GetRegInfo.isCourseInstalled(GuidOf(1)))
                Assert.False(GetRegInfo.isCourseInstalled(GuidOf(2)))
                Assert.True(GetRegInfo.isLibraryInstalled(GuidOf(7)))
                Assert.False(GetRegInfo.isLibraryInstalled(GuidOf(8)))
                ' No course refers to library 7, so the result is Nothing rather than an empty
                ' list.
                Assert.Null(GetRegInfo.GetCoursesUsed(GuidOf(7)))
                ' Writing to a library that is not installed skips it and creates no key.
                GetRegInfo.UpdateLibraryInfo(GuidOf(8), "Name", "Oak Lib")
                GetRegInfo.CreateStockLibs(GuidOf(8))
                Assert.False(GetRegInfo.isLibraryInstalled(GuidOf(8)))
            End Sub)
    End Sub
End Class
