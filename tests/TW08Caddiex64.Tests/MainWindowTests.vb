''' <summary>
''' Checks the main window against seeded registry entries. Both lists are sorted by name, and
''' entries seeded with 1 are stock and hide their Uninstall button unless HideUninstallBtn is off.
''' Empty lists raise "No Courses Found" and "No Libraries Found", and the SaveSettings option
''' decides whether settings are saved on exit.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub ListsSeededCoursesAndLibrariesByName()
        Fresh()
        Seed("Courses", GuidOf(1), "Pebble Test", 1)
        Seed("Courses", GuidOf(2), "Augusta Test", 0)
        Seed("Libraries", GuidOf(3), "Zeta Lib", 0)
        Seed("Libraries", GuidOf(4), "Alpha Lib", 1)
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                Assert.Equal({"Augusta Test", "Pebble Test"}, main.CourseListBox.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                Assert.Equal({"Alpha Lib", "Zeta Lib"}, main.LibraryListBox.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                ' Alpha Lib is stock and selected first, so its Uninstall button is hidden.
                Assert.False(main.UninstallLibrary.Visible)
                Assert.True(main.UninstallCourse.Visible)
                ' Index 1 is the stock Pebble Test, since the list is sorted; selecting it hides
                ' Uninstall.
                main.CourseListBox.SelectedIndex = 1
                Assert.False(main.UninstallCourse.Visible)
                ' An empty selection leaves the buttons as they are.
                main.CourseListBox.SelectedIndex = -1
                main.LibraryListBox.SelectedIndex = -1
                Assert.False(main.UninstallCourse.Visible)
                ' A course seeded while the window is open shows only after the refresh button is
                ' pressed.
                Seed("Courses", GuidOf(5), "Carnoustie Test", 0)
                main.RefeshCourses.PerformClick()
                Assert.Equal(3, main.CourseListBox.Items.Count)
            End Sub)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub ShowsNoCoursesFoundWhenNoneAreInstalled()
        Fresh()
        Run(Sub() MainWindow().Show())
        Assert.Contains("No Courses Found", Messages)
        Assert.Contains("No Libraries Found", Messages)
    End Sub

    <Fact>
    Public Sub ShowsEveryUninstallButtonWhenHidingIsOff()
        Fresh()
        Seed("Courses", GuidOf(1), "Pebble Test", 1)
        ' Seeded as stock, yet its button is visible because hiding is switched off.
        TW08Caddiex64.My.MySettings.Default.HideUninstallBtn = False
        Run(Sub()
                Dim main = MainWindow()
                main.Show()
                Assert.True(main.UninstallCourse.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAreSavedAtExitOnlyWhenTheirBoxIsTicked()
        Fresh()
        TW08Caddiex64.My.MySettings.Default.SaveSettings = False
        Run(Sub()
                Dim app = TW08Caddiex64.My.MyProject.Application
                ' OnCreateMainForm is not public, so it is called through reflection. Run with
                ' SaveSettings off, it leaves SaveMySettingsOnExit False, and saving the ticked
                ' option from Properties sets it True.
                app.GetType().GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
                Assert.False(app.SaveMySettingsOnExit)
                Dim options As New TW08Caddiex64.Properties()
                options.Show()
                options.SaveSettings.Checked = True
                options.SaveBtn.PerformClick()
                Assert.True(app.SaveMySettingsOnExit)
            End Sub)
    End Sub
End Class
