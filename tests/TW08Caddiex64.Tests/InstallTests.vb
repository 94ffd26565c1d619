Imports ICSharpCode.SharpZipLib.Zip

Public Class InstallTests
    ''' <summary>
    ''' The shared default settings instance; a value set in a test stays in force for every later
    ''' Run in that test.
    ''' </summary>
    Private ReadOnly Settings As TW08Caddiex64.My.MySettings = TW08Caddiex64.My.MySettings.Default

    <Fact>
    Public Sub InstallButtonInstallsEveryPickedFile()
        Fresh()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        Dim library = MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")
        Dim course = MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course", GuidOf(7), "Pines Lib")
        ' The install button's file picker returns both files, the library first.
        FilesToPick = {library, course}
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                main.InstallCourseBTN.PerformClick()
                ' Checked inside Run: right after the click the lists already show the new course
                ' and library without a manual refresh, and the main window stays visible.
                Assert.Equal({"Pines Course"}, main.CourseListBox.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                Assert.Equal({"Pines Lib"}, main.LibraryListBox.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                Assert.True(main.Visible)
            End Sub)
        ' The message names the file type's description and then the name read from inside the
        ' file.
        Assert.Contains("EA SPORTS Course Library File (*.tcl): Pines Lib has been installed.", Messages)
        ' Each file goes into a subfolder named after the name stored inside it, not after its
        ' file name: PinesLib.tcl lands in "Pines Lib".
        Assert.True(IO.File.Exists(IO.Path.Combine(Work, "Libraries", "Pines Lib", "PinesLib.tcl")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Work, "Courses", "Pines Course", "Pines.tcr")))
    End Sub

    <Fact>
    Public Sub EveryInstallEntryPointDisposesItsDialog()
        Fresh()
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                main.InstallCourseBTN.PerformClick()
                main.InstallLibraryBTN.PerformClick()
                main.InstallToolStripMenuItem.PerformClick()
                Assert.True(main.Visible)
            End Sub)
        ' A dialog left undisposed is finalized after the lists' GC.Collect, which ends the program
        ' under Mono.
        Dim dialogs = KeptForms.OfType(Of InstallDialog)().ToList()
        ' One InstallDialog per click, and each must be disposed once its entry point returns.
        Assert.Equal(3, dialogs.Count)
        Assert.All(dialogs, Sub(d) Assert.True(d.IsDisposed))
    End Sub

    <Fact>
    Public Sub CourseFileGivenOnTheCommandLineIsInstalledWithDefaults()
        Fresh()
        ' Answers the single folder question that the command-line install raises.
        FolderToPick = IO.Path.Combine(Work, "Courses")
        Dim course = MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course")
        ' The course path becomes the program's command line, so merely showing the main window
        ' installs it.
        SetCommandLine(course)
        Run(Sub() MainWindow().Show())
        ' No folder was set, so the program asked for one and keeps it for the next install.
        Assert.Equal(1, FolderQuestions.Count)
        Assert.Equal(FolderToPick, Settings.DefaultInstDir)
        Dim folder = IO.Path.Combine(FolderToPick, "Pines Course")
        ' The bare .tcr carries no images or text, so built-in flag, logo, splash and course.txt
        ' are written beside it; course.txt begins with the course name.
        For Each name In {"Pines.tcr", "flag.dds", "logo.dds", "splash.dds", "course.txt"}
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, name)), name)
        Next
        Assert.StartsWith("Pines Course", IO.File.ReadAllText(IO.Path.Combine(folder, "course.txt")))
        Assert.Equal("Pines Course", RegValue("Courses", GuidOf(1), "Name"))
        ' inHouse 0 marks a user-installed course; stock entries elsewhere in these tests are
        ' seeded with 1.
        Assert.Equal(0, RegValue("Courses", GuidOf(1), "inHouse"))
        ' Registry paths are joined with a backslash, so the expected values are built by
        ' concatenation rather than Path.Combine.
        Assert.Equal(FolderToPick & "\Pines Course\Pines.tcr", RegValue("Courses", GuidOf(1), "Filename"))
        Assert.Equal(FolderToPick & "\Pines Course\splash.dds", RegValue("Courses", GuidOf(1), "Picture"))
        Assert.Equal(FolderToPick & "\Pines Course\course.txt", RegValue("Courses", GuidOf(1), "Text"))
        Assert.Contains(Messages, Function(m) m.Contains("Pines Course has been installed successfully!"))
    End Sub

    <Fact>
    Public Sub LibraryGoesToItsOwnSubFolderOnlyWhenSet()
        Fresh()
        FolderToPick = IO.Path.Combine(Work, "Libraries")
        SetCommandLine(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib"))
        Run(Sub() MainWindow().Show())
        ' With the subfolder setting left at its default, the library gets a folder of its own
        ' name.
        Assert.Equal(FolderToPick & "\Pines Lib\PinesLib.tcl", RegValue("Libraries", GuidOf(7), "Filename"))
        Assert.True(IO.File.Exists(IO.Path.Combine(FolderToPick, "Pines Lib", "PinesLib.tcl")))

        ' Turning the setting off puts the next library straight into the saved library folder.
        Settings.InstallLibsSubFldr = False
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "OakLib.tcl"), GuidOf(8), "Oak Lib")))
        ' The folder chosen the first time is used again without asking.
        Assert.Equal(1, FolderQuestions.Count)
        Assert.Equal(FolderToPick & "\OakLib.tcl", RegValue("Libraries", GuidOf(8), "Filename"))
    End Sub

    <Fact>
    Public Sub EachFolderQuestionOpensWithTheFolderSavedForItsOwnKind()
        Fresh()
        Dim courses = IO.Path.Combine(Work, "Courses")
        Dim libraries = IO.Path.Combine(Work, "Libraries")
        FolderToPick = courses
        Run(Sub() InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course")))
        FolderToPick = libraries
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")))
        ' Clearing the saved course folder makes the third install ask again.
        Settings.DefaultInstDir = ""
        FolderToPick = courses
        Run(Sub() InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Oak.tcr"), GuidOf(2), "Oak Course")))
        ' AskTargetDir makes the library install ask even though a library folder has been saved
        ' by now.
        Settings.AskTargetDir = True
        Settings.InstallLibsSubFldr = False
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "OakLib.tcl"), GuidOf(8), "Oak Lib")))
        ' Each entry records what a question opened with. Course questions give the saved course
        ' folder; library questions give the saved library folder, a bar and the subfolder
        ' setting. In order: first course "", first library "|True", the course after clearing "",
        ' and the forced library question libraries & "|False".
        Assert.Equal({"", "|True", "", libraries & "|False"}, FolderQuestions)
    End Sub

    <Fact>
    Public Sub ArchiveInstallsItsCourseWithItsOwnFilesAndItsLibraries()
        Fresh()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        Dim content = IO.Path.Combine(Work, "content")
        ' The course needs Pines Lib, whose file sits in the lib subfolder of the archive content.
        MakeGameFile(IO.Path.Combine(content, "Pines.tcr"), GuidOf(1), "Pines Course", GuidOf(7), "Pines Lib")
        MakeGameFile(IO.Path.Combine(content, "lib", "PinesLib.tcl"), GuidOf(7), "Pines Lib")
        For Each name In {"flag.dds", "logo.dds", "picture.dds", "readme.txt", "Pines Course.ini", "cls.tbf", "cls.ini"}
            IO.File.WriteAllText(IO.Path.Combine(content, name), name)
        Next
        Dim tcx = IO.Path.Combine(Work, "Pines.tcx")
        ' The .tcx is a zip of content with its subfolders. It is built outside content and then
        ' moved to outer, so the outer .zip holds only the .tcx and the install must open an
        ' archive inside an archive.
        Call New FastZip().CreateZip(tcx, content, True, "")
        IO.Directory.CreateDirectory(IO.Path.Combine(Work, "outer"))
        IO.File.Move(tcx, IO.Path.Combine(Work, "outer", "Pines.tcx"))
        Dim zip = IO.Path.Combine(Work, "Pines.zip")
        Call New FastZip().CreateZip(zip, IO.Path.Combine(Work, "outer"), False, "")
        SetCommandLine(zip)
        Run(Sub() MainWindow().Show())
        Dim folder = IO.Path.Combine(Work, "Courses", "Pines Course")
        ' Files are renamed on install: picture.dds becomes splash.dds, readme.txt becomes
        ' course.txt, and cls.tbf and cls.ini move into a cls subfolder.
        Assert.Equal("picture.dds", IO.File.ReadAllText(IO.Path.Combine(folder, "splash.dds")))
        Assert.Equal("readme.txt", IO.File.ReadAllText(IO.Path.Combine(folder, "course.txt")))
        Assert.Equal("flag.dds", IO.File.ReadAllText(IO.Path.Combine(folder, "flag.dds")))
        Assert.Equal("Pines Course.ini", IO.File.ReadAllText(IO.Path.Combine(folder, "Pines Course.ini")))
        Assert.Equal("cls.tbf", IO.File.ReadAllText(IO.Path.Combine(folder, "cls", "cls.tbf")))
        Assert.Equal("cls.ini", IO.File.ReadAllText(IO.Path.Combine(folder, "cls", "cls.ini")))
        Assert.Equal("Pines Lib", RegValue("Libraries", GuidOf(7), "Name"))
        ' Only the library's registry entry and file are checked, not where its folder lies.
        Assert.True(IO.File.Exists(CStr(RegValue("Libraries", GuidOf(7), "Filename"))))
        Assert.Equal(Settings.DefaultInstDir & "\Pines Course\flag.dds", RegValue("Courses", GuidOf(1), "Flag"))
        ' The library was installed before the course, so nothing is reported missing.
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("You are missing"))
    End Sub

    <Fact>
    Public Sub ArchiveSkipsACourseAlreadyInstalledAndKeepsTheFlagOutOfTheSplash()
        Fresh()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        ' Registered with another file name, so an unchanged Filename below shows that the
        ' archive's copy was skipped.
        Seed("Courses", GuidOf(1), "Pines Course", 0, "elsewhere.tcr")
        Dim content = IO.Path.Combine(Work, "content")
        MakeGameFile(IO.Path.Combine(content, "Pines.tcr"), GuidOf(1), "Pines Course")
        MakeGameFile(IO.Path.Combine(content, "Ash.tcr"), GuidOf(2), "Ash Course")
        For Each name In {"flag.dds", "logo.dds"}
            IO.File.WriteAllText(IO.Path.Combine(content, name), name)
        Next
        Dim zip = IO.Path.Combine(Work, "Two.zip")
        ' A flat archive holding two courses plus a flag and a logo, with no picture.
        Call New FastZip().CreateZip(zip, content, False, "")
        SetCommandLine(zip)
        Run(Sub() MainWindow().Show())
        ' Each course in the archive is handled on its own: the registered one is reported and
        ' left alone, and the other is installed.
        Assert.Contains(Messages, Function(m) m.StartsWith("Pines Course is already installed:"))
        Assert.Equal("elsewhere.tcr", RegValue("Courses", GuidOf(1), "Filename"))
        Dim folder = IO.Path.Combine(Work, "Courses", "Ash Course")
        Assert.Equal(Settings.DefaultInstDir & "\Ash Course\Ash.tcr", RegValue("Courses", GuidOf(2), "Filename"))
        ' With no picture in the archive, the built-in splash is used, not the flag.
        Assert.Equal("DDS ", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(IO.Path.Combine(folder, "splash.dds")), 0, 4))
        Assert.Equal("flag.dds", IO.File.ReadAllText(IO.Path.Combine(folder, "flag.dds")))
    End Sub

    <Fact>
    Public Sub MissingLibrariesAreReportedAndListed()
        Fresh()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Seed("Libraries", GuidOf(7), "Pines Lib", 0)
        ' Yes answers the offer to open the missing-libraries report.
        Answer(DialogResult.Yes)
        Run(Sub()
                Try
                    InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course", GuidOf(7), "Pines Lib", GuidOf(9), "Oak & Ash Lib"))
                Catch ex As ComponentModel.Win32Exception
                    ' Opening the report is the browser's, which Mono's Process.Start cannot reach.
                End Try
            End Sub)
        ' Pines Lib is seeded, so only the library with & in its name counts as missing, giving a
        ' count of 1.
        Assert.Contains(Messages, Function(m) m.StartsWith("You are missing 1 libraries required for Pines Course:") AndAlso m.Contains("Oak & Ash Lib") AndAlso Not m.Contains("Pines Lib"))
        Dim report = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "missingfiles.html"))
        ' The name is shown as text and passed whole in the search link.
        Assert.Contains("<br>Oak &amp; Ash Lib - <a title=""Search ZalriNo.com for Oak &amp; Ash Lib""", report)
        ' In the link the same name is percent-encoded, space as %20 and & as %26, so it stays one
        ' query value.
        Assert.Contains("libname=Oak%20%26%20Ash%20Lib&src", report)
        Assert.Contains(GuidOf(9), report)
        Assert.DoesNotContain("libname=Pines Lib", report)
    End Sub

    <Fact>
    Public Sub WithDuplicateWarningsOffAnExistingFileIsReplacedAndYesMakesANewCourseFolder()
        Fresh()
        Settings.WarnDupFiles = False
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Settings.DefaultLibInstDir = IO.Path.Combine(Work, "Libraries")
        Dim oldLibrary = IO.Path.Combine(Work, "Libraries", "Pines Lib", "PinesLib.tcl")
        Dim oldCourse = IO.Path.Combine(Work, "Courses", "Pines Course", "Pines.tcr")
        For Each old In {oldLibrary, oldCourse, IO.Path.Combine(Work, "Courses", "Oak Course", "notes.txt")}
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(old))
            IO.File.WriteAllText(old, "old")
        Next
        Dim library = MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")
        Dim course = MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course")
        ' The existing course folder is kept when its question is answered No.
        Run(Sub()
                InstallFiles.InstallLibrary(library)
                InstallFiles.InstallCoursetcr(course)
            End Sub)
        ' With duplicate warnings off, the library file that was already there is overwritten by
        ' the new one without a question.
        Assert.Equal(IO.File.ReadAllBytes(library), IO.File.ReadAllBytes(oldLibrary))
        Assert.Equal(Settings.DefaultLibInstDir & "\Pines Lib\PinesLib.tcl", RegValue("Libraries", GuidOf(7), "Filename"))
        Assert.Equal(IO.File.ReadAllBytes(course), IO.File.ReadAllBytes(oldCourse))
        ' The Oak Course folder already holds a file; answering Yes to its question gives the
        ' course a new folder with _0 appended.
        Answer(DialogResult.Yes)
        Run(Sub() InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Oak.tcr"), GuidOf(2), "Oak Course")))
        Assert.Equal(Settings.DefaultInstDir & "\Oak Course_0\Oak.tcr", RegValue("Courses", GuidOf(2), "Filename"))
        Assert.True(IO.File.Exists(IO.Path.Combine(Work, "Courses", "Oak Course_0", "Oak.tcr")))
    End Sub

    <Fact>
    Public Sub CancellingTheFolderQuestionInstallsNothing()
        Fresh()
        Run(Sub()
                InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib"))
                InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course"))
            End Sub)
        ' Each folder question is cancelled, so each install asks once and then stops, leaving no
        ' registry entry and no message.
        Assert.Equal(2, FolderQuestions.Count)
        Assert.False(GetRegInfo.isLibraryInstalled(GuidOf(7)))
        Assert.False(GetRegInfo.isCourseInstalled(GuidOf(1)))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub CourseAlreadyInstalledIsRefused()
        Fresh()
        Settings.DefaultInstDir = IO.Path.Combine(Work, "Courses")
        Seed("Courses", GuidOf(1), "Pines Course", 0, "elsewhere.tcr")
        Run(Sub() InstallFiles.InstallCoursetcr(MakeGameFile(IO.Path.Combine(Work, "dl", "Pines.tcr"), GuidOf(1), "Pines Course")))
        Assert.Contains(Messages, Function(m) m.StartsWith("Pines Course is already installed:"))
        ' Refused before any copying: the course folder is never created and the existing registry
        ' path stays.
        Assert.False(IO.Directory.Exists(IO.Path.Combine(Work, "Courses")))
        Assert.Equal("elsewhere.tcr", RegValue("Courses", GuidOf(1), "Filename"))
    End Sub

    <Fact>
    Public Sub SettingsSavedInPropertiesSteerTheNextInstall()
        Fresh()
        Dim target = IO.Path.Combine(Work, "MyLibs")
        Run(Sub()
                Dim options As New TW08Caddiex64.Properties()
                options.Show()
                options.DefaultLibDir.Text = target
                options.InstallLibsSubFldr.Checked = False
                ' SaveBtn writes the form's values into Settings, which the asserts below read
                ' directly.
                options.SaveBtn.PerformClick()
            End Sub)
        Assert.Equal(target, Settings.DefaultLibInstDir)
        Assert.False(Settings.InstallLibsSubFldr)
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "PinesLib.tcl"), GuidOf(7), "Pines Lib")))
        ' A saved library folder with AskTargetDir unticked means no question is asked.
        Assert.Equal(0, FolderQuestions.Count)
        Assert.Equal(target & "\PinesLib.tcl", RegValue("Libraries", GuidOf(7), "Filename"))

        Run(Sub()
                Dim options As New TW08Caddiex64.Properties()
                options.Show()
                Assert.Equal(target, options.DefaultLibDir.Text)
                options.AskTargetDir.Checked = True
                options.SaveBtn.PerformClick()
            End Sub)
        FolderToPick = IO.Path.Combine(Work, "Asked")
        ' With AskTargetDir saved as ticked, the same kind of install now asks even though a
        ' folder is set.
        Run(Sub() InstallFiles.InstallLibrary(MakeGameFile(IO.Path.Combine(Work, "dl", "OakLib.tcl"), GuidOf(8), "Oak Lib")))
        Assert.Equal(1, FolderQuestions.Count)
    End Sub
End Class
