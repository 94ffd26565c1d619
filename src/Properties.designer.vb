<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Properties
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
        Me.SaveBtn = New System.Windows.Forms.Button
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.HideUninstallBtn = New System.Windows.Forms.CheckBox
        Me.AskTargetDir = New System.Windows.Forms.CheckBox
        Me.SaveSettings = New System.Windows.Forms.CheckBox
        Me.WarnDupFiles = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DefaultLibDirBtn = New System.Windows.Forms.Button
        Me.DefaultLibDir = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.DefaultInstallDirButton = New System.Windows.Forms.Button
        Me.InstallLibsSubFldr = New System.Windows.Forms.CheckBox
        Me.DefaultInstDir = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DefaultDownLdDirBtn = New System.Windows.Forms.Button
        Me.SaveDownldDir = New System.Windows.Forms.CheckBox
        Me.DefaultDownLdDir = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.DefaultFlagBtn = New System.Windows.Forms.Button
        Me.UseDefaultFlag = New System.Windows.Forms.CheckBox
        Me.DefaultFlag = New System.Windows.Forms.TextBox
        Me.FlagText = New System.Windows.Forms.Label
        Me.DefaultSplashbtn = New System.Windows.Forms.Button
        Me.UseSplashMissing = New System.Windows.Forms.CheckBox
        Me.DefaultSplash = New System.Windows.Forms.TextBox
        Me.SplashText = New System.Windows.Forms.Label
        Me.DefaultLogoddsbtn = New System.Windows.Forms.Button
        Me.UseLogoMissing = New System.Windows.Forms.CheckBox
        Me.DefaultLogodds = New System.Windows.Forms.TextBox
        Me.LogoText = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBtn
        '
        Me.SaveBtn.Location = New System.Drawing.Point(225, 504)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(75, 23)
        Me.SaveBtn.TabIndex = 0
        Me.SaveBtn.Text = "Save"
        Me.SaveBtn.UseVisualStyleBackColor = True
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(306, 504)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 1
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.HideUninstallBtn)
        Me.GroupBox1.Controls.Add(Me.AskTargetDir)
        Me.GroupBox1.Controls.Add(Me.SaveSettings)
        Me.GroupBox1.Controls.Add(Me.WarnDupFiles)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 128)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Configuration Settings"
        '
        'HideUninstallBtn
        '
        Me.HideUninstallBtn.AutoSize = True
        Me.HideUninstallBtn.Checked = True
        Me.HideUninstallBtn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HideUninstallBtn.Location = New System.Drawing.Point(7, 89)
        Me.HideUninstallBtn.Name = "HideUninstallBtn"
        Me.HideUninstallBtn.Size = New System.Drawing.Size(308, 17)
        Me.HideUninstallBtn.TabIndex = 4
        Me.HideUninstallBtn.Text = "Protect Stock Courses and Libraries - Highly Recommended"
        Me.HideUninstallBtn.UseVisualStyleBackColor = True
        '
        'AskTargetDir
        '
        Me.AskTargetDir.AutoSize = True
        Me.AskTargetDir.Location = New System.Drawing.Point(7, 66)
        Me.AskTargetDir.Name = "AskTargetDir"
        Me.AskTargetDir.Size = New System.Drawing.Size(329, 17)
        Me.AskTargetDir.TabIndex = 3
        Me.AskTargetDir.Text = "Always ask for a target installation directory - Not Recommended"
        Me.AskTargetDir.UseVisualStyleBackColor = True
        '
        'SaveSettings
        '
        Me.SaveSettings.AutoSize = True
        Me.SaveSettings.Checked = True
        Me.SaveSettings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SaveSettings.Location = New System.Drawing.Point(7, 43)
        Me.SaveSettings.Name = "SaveSettings"
        Me.SaveSettings.Size = New System.Drawing.Size(229, 17)
        Me.SaveSettings.TabIndex = 2
        Me.SaveSettings.Text = "Save configuration settings on program exit"
        Me.SaveSettings.UseVisualStyleBackColor = True
        '
        'WarnDupFiles
        '
        Me.WarnDupFiles.AutoSize = True
        Me.WarnDupFiles.Checked = True
        Me.WarnDupFiles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WarnDupFiles.Location = New System.Drawing.Point(7, 20)
        Me.WarnDupFiles.Name = "WarnDupFiles"
        Me.WarnDupFiles.Size = New System.Drawing.Size(318, 17)
        Me.WarnDupFiles.TabIndex = 0
        Me.WarnDupFiles.Text = "Warn if overwriting files in the target directory - Recommended"
        Me.WarnDupFiles.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DefaultLibDirBtn)
        Me.GroupBox2.Controls.Add(Me.DefaultLibDir)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.DefaultInstallDirButton)
        Me.GroupBox2.Controls.Add(Me.InstallLibsSubFldr)
        Me.GroupBox2.Controls.Add(Me.DefaultInstDir)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(583, 93)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Default Installation Directory"
        '
        'DefaultLibDirBtn
        '
        Me.DefaultLibDirBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultLibDirBtn.Location = New System.Drawing.Point(554, 45)
        Me.DefaultLibDirBtn.Name = "DefaultLibDirBtn"
        Me.DefaultLibDirBtn.Size = New System.Drawing.Size(23, 23)
        Me.DefaultLibDirBtn.TabIndex = 8
        Me.DefaultLibDirBtn.Text = "..."
        Me.DefaultLibDirBtn.UseVisualStyleBackColor = True
        '
        'DefaultLibDir
        '
        Me.DefaultLibDir.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.DefaultLibDir.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystemDirectories
        Me.DefaultLibDir.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultLibDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.DefaultLibDir.Location = New System.Drawing.Point(64, 46)
        Me.DefaultLibDir.Name = "DefaultLibDir"
        Me.DefaultLibDir.Size = New System.Drawing.Size(484, 20)
        Me.DefaultLibDir.TabIndex = 7
        Me.DefaultLibDir.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Libraries:"
        '
        'DefaultInstallDirButton
        '
        Me.DefaultInstallDirButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultInstallDirButton.Location = New System.Drawing.Point(554, 19)
        Me.DefaultInstallDirButton.Name = "DefaultInstallDirButton"
        Me.DefaultInstallDirButton.Size = New System.Drawing.Size(23, 23)
        Me.DefaultInstallDirButton.TabIndex = 5
        Me.DefaultInstallDirButton.Text = "..."
        Me.DefaultInstallDirButton.UseVisualStyleBackColor = True
        '
        'InstallLibsSubFldr
        '
        Me.InstallLibsSubFldr.AutoSize = True
        Me.InstallLibsSubFldr.Checked = True
        Me.InstallLibsSubFldr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.InstallLibsSubFldr.Location = New System.Drawing.Point(66, 70)
        Me.InstallLibsSubFldr.Name = "InstallLibsSubFldr"
        Me.InstallLibsSubFldr.Size = New System.Drawing.Size(286, 17)
        Me.InstallLibsSubFldr.TabIndex = 4
        Me.InstallLibsSubFldr.Text = "Install Libraries in dedicated sub-folder - Recommended"
        Me.InstallLibsSubFldr.UseVisualStyleBackColor = True
        '
        'DefaultInstDir
        '
        Me.DefaultInstDir.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.DefaultInstDir.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystemDirectories
        Me.DefaultInstDir.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultInstDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.DefaultInstDir.Location = New System.Drawing.Point(64, 20)
        Me.DefaultInstDir.Name = "DefaultInstDir"
        Me.DefaultInstDir.Size = New System.Drawing.Size(484, 20)
        Me.DefaultInstDir.TabIndex = 1
        Me.DefaultInstDir.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Courses:"
        '
        'FolderBrowser
        '
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowser.ShowNewFolderButton = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DefaultDownLdDirBtn)
        Me.GroupBox3.Controls.Add(Me.SaveDownldDir)
        Me.GroupBox3.Controls.Add(Me.DefaultDownLdDir)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 245)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(583, 73)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Default Course Download Directory"
        '
        'DefaultDownLdDirBtn
        '
        Me.DefaultDownLdDirBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultDownLdDirBtn.Location = New System.Drawing.Point(554, 19)
        Me.DefaultDownLdDirBtn.Name = "DefaultDownLdDirBtn"
        Me.DefaultDownLdDirBtn.Size = New System.Drawing.Size(23, 23)
        Me.DefaultDownLdDirBtn.TabIndex = 5
        Me.DefaultDownLdDirBtn.Text = "..."
        Me.DefaultDownLdDirBtn.UseVisualStyleBackColor = True
        '
        'SaveDownldDir
        '
        Me.SaveDownldDir.AutoSize = True
        Me.SaveDownldDir.Checked = True
        Me.SaveDownldDir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SaveDownldDir.Location = New System.Drawing.Point(66, 44)
        Me.SaveDownldDir.Name = "SaveDownldDir"
        Me.SaveDownldDir.Size = New System.Drawing.Size(301, 17)
        Me.SaveDownldDir.TabIndex = 4
        Me.SaveDownldDir.Text = "Change this option to the last directory I installed a file from"
        Me.SaveDownldDir.UseVisualStyleBackColor = True
        '
        'DefaultDownLdDir
        '
        Me.DefaultDownLdDir.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.DefaultDownLdDir.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystemDirectories
        Me.DefaultDownLdDir.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultDownLdDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.DefaultDownLdDir.Location = New System.Drawing.Point(64, 20)
        Me.DefaultDownLdDir.Name = "DefaultDownLdDir"
        Me.DefaultDownLdDir.Size = New System.Drawing.Size(484, 20)
        Me.DefaultDownLdDir.TabIndex = 1
        Me.DefaultDownLdDir.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Folder:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DefaultFlagBtn)
        Me.GroupBox4.Controls.Add(Me.UseDefaultFlag)
        Me.GroupBox4.Controls.Add(Me.DefaultFlag)
        Me.GroupBox4.Controls.Add(Me.FlagText)
        Me.GroupBox4.Controls.Add(Me.DefaultSplashbtn)
        Me.GroupBox4.Controls.Add(Me.UseSplashMissing)
        Me.GroupBox4.Controls.Add(Me.DefaultSplash)
        Me.GroupBox4.Controls.Add(Me.SplashText)
        Me.GroupBox4.Controls.Add(Me.DefaultLogoddsbtn)
        Me.GroupBox4.Controls.Add(Me.UseLogoMissing)
        Me.GroupBox4.Controls.Add(Me.DefaultLogodds)
        Me.GroupBox4.Controls.Add(Me.LogoText)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 324)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(583, 167)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Missing File Options"
        '
        'DefaultFlagBtn
        '
        Me.DefaultFlagBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultFlagBtn.Location = New System.Drawing.Point(551, 119)
        Me.DefaultFlagBtn.Name = "DefaultFlagBtn"
        Me.DefaultFlagBtn.Size = New System.Drawing.Size(23, 23)
        Me.DefaultFlagBtn.TabIndex = 14
        Me.DefaultFlagBtn.Text = "..."
        Me.DefaultFlagBtn.UseVisualStyleBackColor = True
        '
        'UseDefaultFlag
        '
        Me.UseDefaultFlag.AutoSize = True
        Me.UseDefaultFlag.Checked = True
        Me.UseDefaultFlag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseDefaultFlag.Location = New System.Drawing.Point(66, 145)
        Me.UseDefaultFlag.Name = "UseDefaultFlag"
        Me.UseDefaultFlag.Size = New System.Drawing.Size(344, 17)
        Me.UseDefaultFlag.TabIndex = 13
        Me.UseDefaultFlag.Text = "Use this flag when no course flag is present - Valid flag.dds required"
        Me.UseDefaultFlag.UseVisualStyleBackColor = True
        '
        'DefaultFlag
        '
        Me.DefaultFlag.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultFlag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefaultFlag.Location = New System.Drawing.Point(64, 121)
        Me.DefaultFlag.Name = "DefaultFlag"
        Me.DefaultFlag.Size = New System.Drawing.Size(481, 20)
        Me.DefaultFlag.TabIndex = 12
        Me.DefaultFlag.WordWrap = False
        '
        'FlagText
        '
        Me.FlagText.AutoSize = True
        Me.FlagText.Location = New System.Drawing.Point(6, 124)
        Me.FlagText.Name = "FlagText"
        Me.FlagText.Size = New System.Drawing.Size(30, 13)
        Me.FlagText.TabIndex = 11
        Me.FlagText.Text = "Flag:"
        '
        'DefaultSplashbtn
        '
        Me.DefaultSplashbtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultSplashbtn.Location = New System.Drawing.Point(554, 69)
        Me.DefaultSplashbtn.Name = "DefaultSplashbtn"
        Me.DefaultSplashbtn.Size = New System.Drawing.Size(23, 23)
        Me.DefaultSplashbtn.TabIndex = 10
        Me.DefaultSplashbtn.Text = "..."
        Me.DefaultSplashbtn.UseVisualStyleBackColor = True
        '
        'UseSplashMissing
        '
        Me.UseSplashMissing.AutoSize = True
        Me.UseSplashMissing.Checked = True
        Me.UseSplashMissing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseSplashMissing.Location = New System.Drawing.Point(67, 95)
        Me.UseSplashMissing.Name = "UseSplashMissing"
        Me.UseSplashMissing.Size = New System.Drawing.Size(472, 17)
        Me.UseSplashMissing.TabIndex = 9
        Me.UseSplashMissing.Text = "Use this splash screen when no course splash screen is present - Valid .dds or .t" & _
            "ga file required"
        Me.UseSplashMissing.UseVisualStyleBackColor = True
        '
        'DefaultSplash
        '
        Me.DefaultSplash.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultSplash.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefaultSplash.Location = New System.Drawing.Point(64, 71)
        Me.DefaultSplash.Name = "DefaultSplash"
        Me.DefaultSplash.Size = New System.Drawing.Size(484, 20)
        Me.DefaultSplash.TabIndex = 8
        Me.DefaultSplash.WordWrap = False
        '
        'SplashText
        '
        Me.SplashText.AutoSize = True
        Me.SplashText.Location = New System.Drawing.Point(9, 74)
        Me.SplashText.Name = "SplashText"
        Me.SplashText.Size = New System.Drawing.Size(42, 13)
        Me.SplashText.TabIndex = 7
        Me.SplashText.Text = "Splash:"
        '
        'DefaultLogoddsbtn
        '
        Me.DefaultLogoddsbtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DefaultLogoddsbtn.Location = New System.Drawing.Point(554, 18)
        Me.DefaultLogoddsbtn.Name = "DefaultLogoddsbtn"
        Me.DefaultLogoddsbtn.Size = New System.Drawing.Size(23, 23)
        Me.DefaultLogoddsbtn.TabIndex = 6
        Me.DefaultLogoddsbtn.Text = "..."
        Me.DefaultLogoddsbtn.UseVisualStyleBackColor = True
        '
        'UseLogoMissing
        '
        Me.UseLogoMissing.AutoSize = True
        Me.UseLogoMissing.Checked = True
        Me.UseLogoMissing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseLogoMissing.Location = New System.Drawing.Point(68, 44)
        Me.UseLogoMissing.Name = "UseLogoMissing"
        Me.UseLogoMissing.Size = New System.Drawing.Size(369, 17)
        Me.UseLogoMissing.TabIndex = 4
        Me.UseLogoMissing.Text = "Use this logo when no course logo is present - Valid logo.dds file required"
        Me.UseLogoMissing.UseVisualStyleBackColor = True
        '
        'DefaultLogodds
        '
        Me.DefaultLogodds.BorderStyle = My.MySettings.Default.BorderStyle
        Me.DefaultLogodds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DefaultLogodds.Location = New System.Drawing.Point(64, 20)
        Me.DefaultLogodds.Name = "DefaultLogodds"
        Me.DefaultLogodds.Size = New System.Drawing.Size(484, 20)
        Me.DefaultLogodds.TabIndex = 1
        Me.DefaultLogodds.WordWrap = False
        '
        'LogoText
        '
        Me.LogoText.AutoSize = True
        Me.LogoText.Location = New System.Drawing.Point(9, 23)
        Me.LogoText.Name = "LogoText"
        Me.LogoText.Size = New System.Drawing.Size(34, 13)
        Me.LogoText.TabIndex = 0
        Me.LogoText.Text = "Logo:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.imagebg
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.propertiesicon_128x128
        Me.PictureBox1.Location = New System.Drawing.Point(467, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'FileBrowser
        '
        Me.FileBrowser.RestoreDirectory = True
        '
        'Properties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 538)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.SaveBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Properties"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Properties"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveSettings As System.Windows.Forms.CheckBox
    Friend WithEvents WarnDupFiles As System.Windows.Forms.CheckBox
    Friend WithEvents AskTargetDir As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents InstallLibsSubFldr As System.Windows.Forms.CheckBox
    Friend WithEvents DefaultInstDir As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DefaultInstallDirButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DefaultDownLdDirBtn As System.Windows.Forms.Button
    Friend WithEvents SaveDownldDir As System.Windows.Forms.CheckBox
    Friend WithEvents DefaultDownLdDir As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents UseLogoMissing As System.Windows.Forms.CheckBox
    Friend WithEvents DefaultLogodds As System.Windows.Forms.TextBox
    Friend WithEvents LogoText As System.Windows.Forms.Label
    Friend WithEvents DefaultLogoddsbtn As System.Windows.Forms.Button
    Friend WithEvents DefaultFlagBtn As System.Windows.Forms.Button
    Friend WithEvents UseDefaultFlag As System.Windows.Forms.CheckBox
    Friend WithEvents DefaultFlag As System.Windows.Forms.TextBox
    Friend WithEvents FlagText As System.Windows.Forms.Label
    Friend WithEvents DefaultSplashbtn As System.Windows.Forms.Button
    Friend WithEvents UseSplashMissing As System.Windows.Forms.CheckBox
    Friend WithEvents DefaultSplash As System.Windows.Forms.TextBox
    Friend WithEvents SplashText As System.Windows.Forms.Label
    Friend WithEvents FileBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DefaultLibDirBtn As System.Windows.Forms.Button
    Friend WithEvents DefaultLibDir As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HideUninstallBtn As System.Windows.Forms.CheckBox
End Class
