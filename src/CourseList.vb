Public Class CourseList
    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        ' Show is modeless, so the handler returns at once. Clearing x does not close the form.
        Dim x As New Properties() 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable            
    End Sub

    ''' <summary>
    ''' Double-clicking a course also opens its properties, the same as the button.
    ''' </summary>
    Public Sub CoursePropBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoursePropBtn.Click, CourseListBox.DoubleClick
        If CourseListBox.SelectedIndex = -1 Then Exit Sub 'No course selected
        Dim x As New CourseProperties 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable
    End Sub

    Private Sub LibraryPropBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibraryPropBtn.Click, LibraryListBox.DoubleClick
        If LibraryListBox.SelectedIndex = -1 Then Exit Sub 'No library selected
        Dim x As New LibraryProperties 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable
    End Sub

    Private Sub AnalyzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeToolStripMenuItem.Click
        Dim x As New AnalyseInstall 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable
    End Sub

    Private Sub CompressCourseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompressCourseBtn.Click
        If CourseListBox.SelectedIndex = -1 Then Exit Sub 'No course selected
        Dim x As New CompressCourse 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable
    End Sub

    Private Sub MyLibrariesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyLibrariesToolStripMenuItem.Click
        Dim x As New MyLibraries 'Create Form Variable
        x.Show() 'Show Form
        x = Nothing 'Discard Form Variable
    End Sub

    Public Sub LoadCourses()
        GC.Collect() 'Force Garbage Collection

        CourseListBox.Items.Clear() 'Clear Course List Box

        Dim strCourses As Array
        strCourses = GetCourses() 'Get Array of Course Reg Id's

        If strCourses Is Nothing Then
            MsgBox("No Courses Found")
        Else
            Dim y As Integer
            Dim x As Integer = UBound(strCourses)
            Dim strCourseName As String
            For y = 0 To x
                strCourseName = GetCourseInfo(strCourses(y), "Name") 'Get Course Name and return to sting 

                ' In VB a String compared to Nothing is also True for "", so a missing name and an
                ' empty name both become a single space.
                If strCourseName = Nothing Then
                    strCourseName = " " 'If sting is empty then enter a space
                End If

                ' Each item carries its own ID because the sorted list stops matching the array's
                ' order. Uninstall and the Visible check read the ID from the item for this
                ' reason.
                CourseListBox.Items.Add(New InstalledCourses(strCourses(y), strCourseName)) ' add to listbox with ID embeded
                strCourseName = Nothing
            Next y
            ' Setting the index raises SelectedIndexChanged, which sets the uninstall button's
            ' visibility. The list is Sorted, so index 0 is the first name alphabetically, not the
            ' first registry ID.
            CourseListBox.SelectedIndex = 0 'Select the first course in list

            x = Nothing
            y = Nothing

        End If
        If strCourses IsNot Nothing Then
            Array.Clear(strCourses, 0, 0) 'Clear Array
        End If
        strCourses = Nothing 'Discard Array
    End Sub

    Public Sub LoadLibraries()
        GC.Collect() 'Force Garbage Collection
        LibraryListBox.Items.Clear()

        Dim strLibraries As Array
        strLibraries = GetLibraries()

        If strLibraries Is Nothing Then
            MsgBox("No Libraries Found")
        Else
            Dim y As Integer
            Dim x As Integer = UBound(strLibraries)
            Dim strLibraryName As String
            For y = 0 To x
                strLibraryName = GetLibraryInfo(strLibraries(y), "Name") 'Get Library Name and return to sting 

                If strLibraryName = Nothing Then
                    strLibraryName = " " 'If sting is empty then enter a space
                End If


                LibraryListBox.Items.Add(New InstalledLibraries(strLibraries(y), strLibraryName)) ' add to listbox with ID embeded

            Next y
            ' This raises LibraryListBox_SelectedIndexChanged, the same way as in LoadCourses.
            LibraryListBox.SelectedIndex = 0 'Select the first library in list
            x = Nothing
            y = Nothing

        End If
        If strLibraries IsNot Nothing Then
            Array.Clear(strLibraries, 0, 0) 'Clear Array
        End If
        strLibraries = Nothing 'Discard Array
    End Sub
    Sub CourseList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.DoubleBuffer, True)

        Me.Activate() 'Bring form to the front

        SplashScreen1.Close() 'In the chance the sutup is teminated without the install totaly completeing.

        'Test for Install Arguments --> Mainly for .reg file association
        If My.Application.CommandLineArgs.Count > 0 Then
            Me.Hide() 'Hide CourseList
            Dim ShowInstallDialog As New InstallDialog() 'Create Install Dialog Form Variable
            If ShowInstallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Show Form
                Application.ExitThread()
                Application.Exit()
            End If
        End If

        Me.Icon = My.Resources.cs_icon
        LoadCourses()
        LoadLibraries()
        Me.Focus() 'Bring form to the front
    End Sub

    Private Sub RefeshCourses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefeshCourses.Click
        LoadCourses()
    End Sub

    Private Sub RefreshLibs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshLibs.Click
        LoadLibraries()
    End Sub

    Private Sub DownloadCoursesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsCourses.Click
        ' Process.Start with a URL opens it in the default browser.
        Process.Start("http://www.coursedownloads.com/coursesource/game_main.asp?gameid=11")
    End Sub

    Private Sub DownloadLibrariesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsLibraries.Click
        Process.Start("http://www.coursedownloads.com/coursesource/libraries.asp?gameid=11")
    End Sub

    Private Sub UtilitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsUtilities.Click
        Process.Start("http://www.coursedownloads.com/extras/viewcat.asp?gameid=11")
    End Sub

    Private Sub LiveLeaderboardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsLeaderboards.Click
        Process.Start("http://www.leaderboards.coursedownloads.com")
    End Sub

    Private Sub CDTOnlineTourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsCDT.Click
        Process.Start("http://www.coursedownloads.com/tour/index.asp")
    End Sub

    Private Sub ForumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsForum.Click
        Process.Start("http://www.coursedownloads.com/forum/index.asp")
    End Sub

    Private Sub HomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseDownloadsHome.Click
        Process.Start("http://www.coursedownloads.com")
    End Sub

    Private Sub HomePageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TWCHomePage.Click
        Process.Start("http://www.tigerwoodscommunity.net")
    End Sub

    ''' <summary>
    ''' Opens the install dialog, the same as both Install buttons.
    ''' </summary>
    Private Sub InstallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallToolStripMenuItem.Click
        'Open install dialog from the menu
        Me.Hide() 'Hide CourseList
        Dim ShowInstallDialog As New InstallDialog() 'Create Install Dialog Form Variable
        ' Both lists reload on OK, since one install can add courses and libraries alike.
        If ShowInstallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Show Form
            LoadCourses()
            LoadLibraries()
            Me.Show() 'Show CourseList
        Else
            Me.Show() 'Show CourseList
        End If
        ShowInstallDialog.Dispose() 'Release the hidden dialog, so it is never finalized
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub UninstallCourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallCourse.Click
        ' The ID comes from the item and not from a list position, since sorting reorders the
        ' items.
        If CourseListBox.SelectedIndex = -1 Then Exit Sub 'No course selected
        Dim item As InstalledCourses = CourseListBox.Items(CourseListBox.SelectedIndex) 'Get Selected course
        Dim ReturnID As String = item.ID 'Get Course ID
        GetRegInfo.UninstallCourse(ReturnID) 'Uninstall Course
        LoadCourses() 'Refresh Course List
    End Sub

    Private Sub UninstallLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UninstallLibrary.Click
        If LibraryListBox.SelectedIndex = -1 Then Exit Sub 'No library selected
        Dim item As InstalledLibraries = LibraryListBox.Items(LibraryListBox.SelectedIndex) 'Get Selected library
        Dim ReturnID As String = item.ID 'Get Library ID
        GetRegInfo.UninstallLibrary(ReturnID) 'Uninstall Library
        LoadLibraries() 'Refresh Library List
    End Sub

    Private Sub CourseListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseListBox.SelectedIndexChanged
        ' With the setting off, the button is always shown and the registry is not read. An empty
        ' selection, as while the list is cleared, leaves the button as it is.
        If CourseListBox.SelectedIndex = -1 Then Exit Sub
        If My.Settings.HideUninstallBtn Then
            Dim inHouse As Boolean
            Dim item As InstalledCourses = CourseListBox.Items(CourseListBox.SelectedIndex) 'Get Selected course
            Dim CourseID As String = item.ID 'Get ID from Select Course

            ' An "inHouse" value of True hides the uninstall button. False is the fallback passed
            ' in for a missing value, which leaves the button visible.
            inHouse = isNULLBoolean(GetCourseInfo(CourseID, "inHouse"), False)

            If inHouse = True Then
                UninstallCourse.Visible = False
            Else
                UninstallCourse.Visible = True
            End If
        Else
            UninstallCourse.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The Install button in the Libraries box runs the same install dialog as InstallCourseBTN.
    ''' </summary>
    Private Sub InstallLibraryBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallLibraryBTN.Click
        Me.Hide() 'Hide CourseList
        Dim ShowInstallDialog As New InstallDialog() 'Create Install Dialog Form Variable
        If ShowInstallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Show Form
            LoadCourses()
            LoadLibraries()
            Me.Show() 'Show CourseList
        Else
            Me.Show() 'Show CourseList
        End If
        ShowInstallDialog.Dispose() 'Release the hidden dialog, so it is never finalized
    End Sub

    Private Sub InstallCourseBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallCourseBTN.Click
        Me.Hide() 'Hide CourseList
        Dim ShowInstallDialog As New InstallDialog() 'Create Install Dialog Form Variable
        If ShowInstallDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Show Form
            LoadCourses()
            LoadLibraries()
            Me.Show() 'Show CourseList
        Else
            Me.Show() 'Show CourseList
        End If
        ShowInstallDialog.Dispose() 'Release the hidden dialog, so it is never finalized
    End Sub

    Private Sub LibraryListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibraryListBox.SelectedIndexChanged
        If LibraryListBox.SelectedIndex = -1 Then Exit Sub
        If My.Settings.HideUninstallBtn Then
            Dim inHouse As Boolean
            Dim item As InstalledLibraries = LibraryListBox.Items(LibraryListBox.SelectedIndex) 'Get Selected library
            Dim LibraryID As String = item.ID 'Get ID from Selected Library

            inHouse = isNULLBoolean(GetLibraryInfo(LibraryID, "inHouse"), False)

            If inHouse = True Then
                UninstallLibrary.Visible = False
            Else
                UninstallLibrary.Visible = True
            End If
        Else
            UninstallLibrary.Visible = True
        End If
    End Sub

    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        ' The guide lies beside the program, whatever the working directory. The file opens in
        ' whatever program is associated with .pdf files.
        Process.Start(Application.StartupPath & "\UserGuide.pdf")
    End Sub
End Class
