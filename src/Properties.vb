''' <summary>
''' Edits the application's saved preferences: default folders, default replacement logo, splash and
''' flag files, and several on/off options. Load copies each My.Settings value into its control.
''' Save writes them back, persists them, and asks the CourseList form to reload its courses and
''' libraries. Three checkboxes turn their file pickers on and off through EnableDisable. The browse
''' buttons share one FolderBrowser and one FileBrowser, so any dialog property set by one button
''' stays set for the next until the form closes and disposes them.
''' </summary>
Public Class Properties

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        ' Closing without touching My.Settings discards every edit made on the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each of the three "use default" checkboxes enables or disables its own path box, browse
    ''' button and label together, so a file can only be picked while its option is on.
    ''' </summary>
    Private Sub EnableDisable()
        If UseLogoMissing.Checked = True Then
            DefaultLogodds.Enabled = True
            DefaultLogoddsbtn.Enabled = True
            LogoText.Enabled = True
        Else
            DefaultLogodds.Enabled = False
            DefaultLogoddsbtn.Enabled = False
            LogoText.Enabled = False
        End If

        If UseSplashMissing.Checked = True Then
            DefaultSplashbtn.Enabled = True
            DefaultSplash.Enabled = True
            SplashText.Enabled = True
        Else
            DefaultSplashbtn.Enabled = False
            DefaultSplash.Enabled = False
            SplashText.Enabled = False
        End If

        If UseDefaultFlag.Checked = True Then
            DefaultFlagBtn.Enabled = True
            DefaultFlag.Enabled = True
            FlagText.Enabled = True
        Else
            DefaultFlagBtn.Enabled = False
            DefaultFlag.Enabled = False
            FlagText.Enabled = False
        End If
    End Sub

    Private Sub Properties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.cs_icon

        With My.Settings
            DefaultDownLdDir.Text = .DefaultDownLdDir
            DefaultFlag.Text = .DefaultFlag
            DefaultInstDir.Text = .DefaultInstDir
            DefaultLibDir.Text = .DefaultLibInstDir
            DefaultLogodds.Text = .DefaultLogodds
            DefaultSplash.Text = .DefaultSplash

            AskTargetDir.Checked = .AskTargetDir
            InstallLibsSubFldr.Checked = .InstallLibsSubFldr
            SaveSettings.Checked = .SaveSettings
            UseDefaultFlag.Checked = .UseDefaultFlag
            UseLogoMissing.Checked = .UseLogoMissing
            UseSplashMissing.Checked = .UseSplashMissing
            WarnDupFiles.Checked = .WarnDupFiles
            SaveDownldDir.Checked = .SaveDownldDir
            HideUninstallBtn.Checked = .HideUninstallBtn

            ' Setting Checked above raises CheckedChanged only when the value actually changes, so
            ' this explicit call is still needed when a checkbox keeps its designer default.
            EnableDisable()
        End With
    End Sub

    Private Sub SaveBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBtn.Click
        With My.Settings
            .DefaultDownLdDir = DefaultDownLdDir.Text
            .DefaultFlag = DefaultFlag.Text
            .DefaultInstDir = DefaultInstDir.Text
            .DefaultLibInstDir = DefaultLibDir.Text
            .DefaultLogodds = DefaultLogodds.Text
            .DefaultSplash = DefaultSplash.Text
            ' CheckState converts to the Boolean setting by its numeric value: Checked (1) becomes
            ' True and Unchecked (0) becomes False.
            .AskTargetDir = AskTargetDir.CheckState
            .InstallLibsSubFldr = InstallLibsSubFldr.CheckState
            .SaveSettings = SaveSettings.CheckState
            ' This must follow the SaveSettings assignment above, otherwise it would copy the
            ' previous value; it decides whether settings changed later in the session are written
            ' again on exit.
            My.Application.SaveMySettingsOnExit = .SaveSettings
            .UseDefaultFlag = UseDefaultFlag.CheckState
            .UseLogoMissing = UseLogoMissing.CheckState
            .UseSplashMissing = UseSplashMissing.CheckState
            .WarnDupFiles = WarnDupFiles.CheckState
            .SaveDownldDir = SaveDownldDir.CheckState
            .HideUninstallBtn = HideUninstallBtn.CheckState
            ' Save persists immediately, whatever SaveSettings says, and it runs before the
            ' CourseList reloads so they see the new values.
            .Save()
            My.Forms.CourseList.LoadCourses()
            My.Forms.CourseList.LoadLibraries()
            Close()
        End With
    End Sub

    ''' <summary>
    ''' One handler serves all three checkboxes, because EnableDisable recomputes every group from
    ''' scratch.
    ''' </summary>
    Private Sub UseLogoMissing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseLogoMissing.CheckedChanged, UseSplashMissing.CheckedChanged, UseDefaultFlag.CheckedChanged
        EnableDisable()
    End Sub

    Private Sub DefaultInstallDirButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultInstallDirButton.Click
        With FolderBrowser
            .Description = "Instructions: " & vbNewLine & "Please Locate your Tiger Woods PGA Tour 08 Courses Folder"
            .RootFolder = Environment.SpecialFolder.MyComputer
            ' The starting folder comes from the saved setting, not from the text box, so an
            ' unsaved edit in DefaultInstDir is not where browsing begins.
            If Folders.Exists(My.Settings.DefaultInstDir) = True Then
                .SelectedPath = My.Settings.DefaultInstDir
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Only OK updates the text box; nothing is saved until SaveBtn is clicked.
                DefaultInstDir.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub DefaultLibDirBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultLibDirBtn.Click
        With FolderBrowser
            ' The FolderBrowser is shared, so once this sets ShowNewFolderButton it stays True for
            ' the other folder buttons on this form instance.
            .ShowNewFolderButton = True
            .Description = "Instructions: " & vbNewLine & "Please Locate your Tiger Woods PGA Tour 08 Library Folder"
            .RootFolder = Environment.SpecialFolder.MyComputer
            If Folders.Exists(My.Settings.DefaultLibInstDir) = True Then
                .SelectedPath = My.Settings.DefaultLibInstDir
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                DefaultLibDir.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub DefaultDownLdDirBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultDownLdDirBtn.Click
        With FolderBrowser
            .Description = "Instructions: " & vbNewLine & "Please Locate your Default course download directory"
            ' The root differs from the other folder pickers: browsing is limited to the Desktop
            ' tree rather than My Computer.
            .RootFolder = Environment.SpecialFolder.Desktop
            If Folders.Exists(My.Settings.DefaultDownLdDir) = True Then
                .SelectedPath = My.Settings.DefaultDownLdDir
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                DefaultDownLdDir.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub DefaultLogoddsbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultLogoddsbtn.Click
        With FileBrowser
            .Title = "Select Default Logo.dds if logo is missing in Course File"
            ' The pattern matches only files named logo.dds, so any other .dds file is hidden.
            .Filter = "DirectDraw Surface - Logo.dds|logo.dds"
            ' Unlike the folder pickers, this starts from the path currently typed in the box. If
            ' that file does not exist, InitialDirectory keeps whatever the shared FileBrowser
            ' held from an earlier browse.
            If Folders.FileExists(DefaultLogodds.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(DefaultLogodds.Text)
            End If
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                DefaultLogodds.Text = .FileName
            End If
        End With
    End Sub

    Private Sub DefaultSplashbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultSplashbtn.Click
        With FileBrowser
            .Title = "Select Default Splash Screen if splash screen is missing in Course File"
            .Filter = "DirectDraw Surface (*.dds)|*.dds|Truevision Targa Graphic (*.tga)|*.tga|All Files (*.dds, *.tga)|*.dds;*.tga"
            If Folders.FileExists(DefaultSplash.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(DefaultSplash.Text)
            End If
            ' FilterIndex is 1-based, so 2 preselects the Targa (*.tga) entry of the three
            ' filters.
            .FilterIndex = 2
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                DefaultSplash.Text = .FileName
            End If
        End With
    End Sub

    Private Sub DefaultFlagBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultFlagBtn.Click
        With FileBrowser
            .Title = "Select Default flag.dds if flag file is missing in Course File"
            ' As with the logo picker, only files named flag.dds are shown.
            .Filter = "DirectDraw Surface - Flag.dds|flag.dds"
            If Folders.FileExists(DefaultFlag.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(DefaultFlag.Text)
            End If
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                DefaultFlag.Text = .FileName
            End If
        End With
    End Sub

    Private Sub Properties_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Both dialog components are shared by all browse buttons, so they are released once here
        ' when the form closes.
        FolderBrowser.Dispose()
        FileBrowser.Dispose()
        Me.Dispose()
    End Sub

End Class
