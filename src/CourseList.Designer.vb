<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CourseList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CourseList))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnalyzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CourseDownloadscomMyLibrariesSyncToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MyLibrariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportCourseListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownloadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CourseDownloadscomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CourseDownloadsHome = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.CourseDownloadsCourses = New System.Windows.Forms.ToolStripMenuItem
        Me.CourseDownloadsLibraries = New System.Windows.Forms.ToolStripMenuItem
        Me.CourseDownloadsUtilities = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CourseDownloadsLeaderboards = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CourseDownloadsCDT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.CourseDownloadsForum = New System.Windows.Forms.ToolStripMenuItem
        Me.TigerWoodsCommunityTWCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TWCHomePage = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstalledCourses = New System.Windows.Forms.GroupBox
        Me.RefeshCourses = New System.Windows.Forms.Button
        Me.CompressCourseBtn = New System.Windows.Forms.Button
        Me.UninstallCourse = New System.Windows.Forms.Button
        Me.CoursePropBtn = New System.Windows.Forms.Button
        Me.InstallCourseBTN = New System.Windows.Forms.Button
        Me.CourseListBox = New System.Windows.Forms.ListBox
        Me.InstalledLibraries = New System.Windows.Forms.GroupBox
        Me.RefreshLibs = New System.Windows.Forms.Button
        Me.UninstallLibrary = New System.Windows.Forms.Button
        Me.LibraryPropBtn = New System.Windows.Forms.Button
        Me.InstallLibraryBTN = New System.Windows.Forms.Button
        Me.LibraryListBox = New System.Windows.Forms.ListBox
        Me.SelectCourse = New System.Windows.Forms.OpenFileDialog
        Me.CoursePrintBtn = New System.Windows.Forms.Button
        Me.LibraryPrintBtn = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.InstalledCourses.SuspendLayout()
        Me.InstalledLibraries.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.DownloadsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstallToolStripMenuItem, Me.AnalyzeToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        resources.ApplyResources(Me.FileToolStripMenuItem, "FileToolStripMenuItem")
        '
        'InstallToolStripMenuItem
        '
        Me.InstallToolStripMenuItem.Name = "InstallToolStripMenuItem"
        resources.ApplyResources(Me.InstallToolStripMenuItem, "InstallToolStripMenuItem")
        '
        'AnalyzeToolStripMenuItem
        '
        Me.AnalyzeToolStripMenuItem.Name = "AnalyzeToolStripMenuItem"
        resources.ApplyResources(Me.AnalyzeToolStripMenuItem, "AnalyzeToolStripMenuItem")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertiesToolStripMenuItem, Me.CourseDownloadscomMyLibrariesSyncToolStripMenuItem, Me.ExportCourseListToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        resources.ApplyResources(Me.PropertiesToolStripMenuItem, "PropertiesToolStripMenuItem")
        '
        'CourseDownloadscomMyLibrariesSyncToolStripMenuItem
        '
        Me.CourseDownloadscomMyLibrariesSyncToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MyLibrariesToolStripMenuItem})
        Me.CourseDownloadscomMyLibrariesSyncToolStripMenuItem.Name = "CourseDownloadscomMyLibrariesSyncToolStripMenuItem"
        resources.ApplyResources(Me.CourseDownloadscomMyLibrariesSyncToolStripMenuItem, "CourseDownloadscomMyLibrariesSyncToolStripMenuItem")
        '
        'MyLibrariesToolStripMenuItem
        '
        Me.MyLibrariesToolStripMenuItem.Name = "MyLibrariesToolStripMenuItem"
        resources.ApplyResources(Me.MyLibrariesToolStripMenuItem, "MyLibrariesToolStripMenuItem")
        '
        'ExportCourseListToolStripMenuItem
        '
        Me.ExportCourseListToolStripMenuItem.Name = "ExportCourseListToolStripMenuItem"
        resources.ApplyResources(Me.ExportCourseListToolStripMenuItem, "ExportCourseListToolStripMenuItem")
        '
        'DownloadsToolStripMenuItem
        '
        Me.DownloadsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CourseDownloadscomToolStripMenuItem, Me.TigerWoodsCommunityTWCToolStripMenuItem})
        Me.DownloadsToolStripMenuItem.Name = "DownloadsToolStripMenuItem"
        resources.ApplyResources(Me.DownloadsToolStripMenuItem, "DownloadsToolStripMenuItem")
        '
        'CourseDownloadscomToolStripMenuItem
        '
        Me.CourseDownloadscomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CourseDownloadsHome, Me.ToolStripSeparator8, Me.CourseDownloadsCourses, Me.CourseDownloadsLibraries, Me.CourseDownloadsUtilities, Me.ToolStripSeparator5, Me.CourseDownloadsLeaderboards, Me.ToolStripSeparator6, Me.CourseDownloadsCDT, Me.ToolStripSeparator7, Me.CourseDownloadsForum})
        Me.CourseDownloadscomToolStripMenuItem.Name = "CourseDownloadscomToolStripMenuItem"
        resources.ApplyResources(Me.CourseDownloadscomToolStripMenuItem, "CourseDownloadscomToolStripMenuItem")
        '
        'CourseDownloadsHome
        '
        Me.CourseDownloadsHome.Name = "CourseDownloadsHome"
        resources.ApplyResources(Me.CourseDownloadsHome, "CourseDownloadsHome")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'CourseDownloadsCourses
        '
        Me.CourseDownloadsCourses.Name = "CourseDownloadsCourses"
        resources.ApplyResources(Me.CourseDownloadsCourses, "CourseDownloadsCourses")
        '
        'CourseDownloadsLibraries
        '
        Me.CourseDownloadsLibraries.Name = "CourseDownloadsLibraries"
        resources.ApplyResources(Me.CourseDownloadsLibraries, "CourseDownloadsLibraries")
        '
        'CourseDownloadsUtilities
        '
        Me.CourseDownloadsUtilities.Name = "CourseDownloadsUtilities"
        resources.ApplyResources(Me.CourseDownloadsUtilities, "CourseDownloadsUtilities")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'CourseDownloadsLeaderboards
        '
        Me.CourseDownloadsLeaderboards.Name = "CourseDownloadsLeaderboards"
        resources.ApplyResources(Me.CourseDownloadsLeaderboards, "CourseDownloadsLeaderboards")
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'CourseDownloadsCDT
        '
        Me.CourseDownloadsCDT.Name = "CourseDownloadsCDT"
        resources.ApplyResources(Me.CourseDownloadsCDT, "CourseDownloadsCDT")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'CourseDownloadsForum
        '
        Me.CourseDownloadsForum.Name = "CourseDownloadsForum"
        resources.ApplyResources(Me.CourseDownloadsForum, "CourseDownloadsForum")
        '
        'TigerWoodsCommunityTWCToolStripMenuItem
        '
        Me.TigerWoodsCommunityTWCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TWCHomePage})
        Me.TigerWoodsCommunityTWCToolStripMenuItem.Name = "TigerWoodsCommunityTWCToolStripMenuItem"
        resources.ApplyResources(Me.TigerWoodsCommunityTWCToolStripMenuItem, "TigerWoodsCommunityTWCToolStripMenuItem")
        '
        'TWCHomePage
        '
        Me.TWCHomePage.Name = "TWCHomePage"
        resources.ApplyResources(Me.TWCHomePage, "TWCHomePage")
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserGuideToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        resources.ApplyResources(Me.HelpToolStripMenuItem, "HelpToolStripMenuItem")
        '
        'UserGuideToolStripMenuItem
        '
        Me.UserGuideToolStripMenuItem.Name = "UserGuideToolStripMenuItem"
        resources.ApplyResources(Me.UserGuideToolStripMenuItem, "UserGuideToolStripMenuItem")
        '
        'InstalledCourses
        '
        Me.InstalledCourses.BackColor = System.Drawing.Color.Transparent
        Me.InstalledCourses.Controls.Add(Me.CoursePrintBtn)
        Me.InstalledCourses.Controls.Add(Me.RefeshCourses)
        Me.InstalledCourses.Controls.Add(Me.CompressCourseBtn)
        Me.InstalledCourses.Controls.Add(Me.UninstallCourse)
        Me.InstalledCourses.Controls.Add(Me.CoursePropBtn)
        Me.InstalledCourses.Controls.Add(Me.InstallCourseBTN)
        Me.InstalledCourses.Controls.Add(Me.CourseListBox)
        resources.ApplyResources(Me.InstalledCourses, "InstalledCourses")
        Me.InstalledCourses.Name = "InstalledCourses"
        Me.InstalledCourses.TabStop = False
        '
        'RefeshCourses
        '
        resources.ApplyResources(Me.RefeshCourses, "RefeshCourses")
        Me.RefeshCourses.Name = "RefeshCourses"
        Me.RefeshCourses.UseVisualStyleBackColor = True
        '
        'CompressCourseBtn
        '
        resources.ApplyResources(Me.CompressCourseBtn, "CompressCourseBtn")
        Me.CompressCourseBtn.Name = "CompressCourseBtn"
        Me.CompressCourseBtn.UseVisualStyleBackColor = True
        '
        'UninstallCourse
        '
        Me.UninstallCourse.BackColor = System.Drawing.Color.Transparent
        Me.UninstallCourse.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.UninstallCourse, "UninstallCourse")
        Me.UninstallCourse.Name = "UninstallCourse"
        Me.UninstallCourse.UseVisualStyleBackColor = False
        '
        'CoursePropBtn
        '
        resources.ApplyResources(Me.CoursePropBtn, "CoursePropBtn")
        Me.CoursePropBtn.Name = "CoursePropBtn"
        Me.CoursePropBtn.UseVisualStyleBackColor = True
        '
        'InstallCourseBTN
        '
        resources.ApplyResources(Me.InstallCourseBTN, "InstallCourseBTN")
        Me.InstallCourseBTN.Name = "InstallCourseBTN"
        Me.InstallCourseBTN.UseVisualStyleBackColor = True
        '
        'CourseListBox
        '
        Me.CourseListBox.FormattingEnabled = True
        resources.ApplyResources(Me.CourseListBox, "CourseListBox")
        Me.CourseListBox.Name = "CourseListBox"
        Me.CourseListBox.Sorted = True
        '
        'InstalledLibraries
        '
        Me.InstalledLibraries.BackColor = System.Drawing.Color.Transparent
        Me.InstalledLibraries.Controls.Add(Me.LibraryPrintBtn)
        Me.InstalledLibraries.Controls.Add(Me.RefreshLibs)
        Me.InstalledLibraries.Controls.Add(Me.UninstallLibrary)
        Me.InstalledLibraries.Controls.Add(Me.LibraryPropBtn)
        Me.InstalledLibraries.Controls.Add(Me.InstallLibraryBTN)
        Me.InstalledLibraries.Controls.Add(Me.LibraryListBox)
        Me.InstalledLibraries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.InstalledLibraries, "InstalledLibraries")
        Me.InstalledLibraries.Name = "InstalledLibraries"
        Me.InstalledLibraries.TabStop = False
        '
        'RefreshLibs
        '
        resources.ApplyResources(Me.RefreshLibs, "RefreshLibs")
        Me.RefreshLibs.Name = "RefreshLibs"
        Me.RefreshLibs.UseVisualStyleBackColor = True
        '
        'UninstallLibrary
        '
        Me.UninstallLibrary.BackColor = System.Drawing.Color.Transparent
        Me.UninstallLibrary.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.UninstallLibrary, "UninstallLibrary")
        Me.UninstallLibrary.Name = "UninstallLibrary"
        Me.UninstallLibrary.UseVisualStyleBackColor = False
        '
        'LibraryPropBtn
        '
        resources.ApplyResources(Me.LibraryPropBtn, "LibraryPropBtn")
        Me.LibraryPropBtn.Name = "LibraryPropBtn"
        Me.LibraryPropBtn.UseVisualStyleBackColor = True
        '
        'InstallLibraryBTN
        '
        resources.ApplyResources(Me.InstallLibraryBTN, "InstallLibraryBTN")
        Me.InstallLibraryBTN.Name = "InstallLibraryBTN"
        Me.InstallLibraryBTN.UseVisualStyleBackColor = True
        '
        'LibraryListBox
        '
        Me.LibraryListBox.FormattingEnabled = True
        resources.ApplyResources(Me.LibraryListBox, "LibraryListBox")
        Me.LibraryListBox.Name = "LibraryListBox"
        Me.LibraryListBox.Sorted = True
        '
        'SelectCourse
        '
        Me.SelectCourse.Multiselect = True
        Me.SelectCourse.RestoreDirectory = True
        resources.ApplyResources(Me.SelectCourse, "SelectCourse")
        '
        'CoursePrintBtn
        '
        Me.CoursePrintBtn.BackColor = System.Drawing.Color.Transparent
        Me.CoursePrintBtn.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.CoursePrintBtn, "CoursePrintBtn")
        Me.CoursePrintBtn.Name = "CoursePrintBtn"
        Me.CoursePrintBtn.UseVisualStyleBackColor = False
        '
        'LibraryPrintBtn
        '
        Me.LibraryPrintBtn.BackColor = System.Drawing.Color.Transparent
        Me.LibraryPrintBtn.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.LibraryPrintBtn, "LibraryPrintBtn")
        Me.LibraryPrintBtn.Name = "LibraryPrintBtn"
        Me.LibraryPrintBtn.UseVisualStyleBackColor = False
        '
        'CourseList
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.Resources.main_bg
        Me.Controls.Add(Me.InstalledLibraries)
        Me.Controls.Add(Me.InstalledCourses)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "CourseList"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.InstalledCourses.ResumeLayout(False)
        Me.InstalledLibraries.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents InstalledCourses As System.Windows.Forms.GroupBox
    Friend WithEvents CourseListBox As System.Windows.Forms.ListBox
    Friend WithEvents CoursePropBtn As System.Windows.Forms.Button
    Friend WithEvents InstallCourseBTN As System.Windows.Forms.Button
    Friend WithEvents RefeshCourses As System.Windows.Forms.Button
    Friend WithEvents UninstallCourse As System.Windows.Forms.Button
    Friend WithEvents InstalledLibraries As System.Windows.Forms.GroupBox
    Friend WithEvents RefreshLibs As System.Windows.Forms.Button
    Friend WithEvents UninstallLibrary As System.Windows.Forms.Button
    Friend WithEvents LibraryPropBtn As System.Windows.Forms.Button
    Friend WithEvents LibraryListBox As System.Windows.Forms.ListBox
    Friend WithEvents SelectCourse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalyzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CourseDownloadscomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CourseDownloadsHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CourseDownloadsCourses As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CourseDownloadsLibraries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CourseDownloadsUtilities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CourseDownloadsLeaderboards As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CourseDownloadsCDT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CourseDownloadsForum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TigerWoodsCommunityTWCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TWCHomePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompressCourseBtn As System.Windows.Forms.Button
    Friend WithEvents InstallLibraryBTN As System.Windows.Forms.Button
    Friend WithEvents CourseDownloadscomMyLibrariesSyncToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MyLibrariesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportCourseListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoursePrintBtn As System.Windows.Forms.Button
    Friend WithEvents LibraryPrintBtn As System.Windows.Forms.Button
End Class
