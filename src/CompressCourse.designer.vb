<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompressCourse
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CoursenameLabel = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextFilePic = New System.Windows.Forms.PictureBox
        Me.LogoPic = New System.Windows.Forms.PictureBox
        Me.FilenamePic = New System.Windows.Forms.PictureBox
        Me.PicturePic = New System.Windows.Forms.PictureBox
        Me.CourseTextBtn = New System.Windows.Forms.Button
        Me.SplashScreenBtn = New System.Windows.Forms.Button
        Me.CourseLogoBtn = New System.Windows.Forms.Button
        Me.FilePathBtn = New System.Windows.Forms.Button
        Me.TextFile = New System.Windows.Forms.TextBox
        Me.Picture = New System.Windows.Forms.TextBox
        Me.Logo = New System.Windows.Forms.TextBox
        Me.Filename = New System.Windows.Forms.TextBox
        Me.CourseTextLabel = New System.Windows.Forms.Label
        Me.SplashScreenLabel = New System.Windows.Forms.Label
        Me.CourseLogoLabel = New System.Windows.Forms.Label
        Me.FileNameLable = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CLSFilePic = New System.Windows.Forms.PictureBox
        Me.INIFilePic = New System.Windows.Forms.PictureBox
        Me.FlagPic = New System.Windows.Forms.PictureBox
        Me.CLSFileBtn = New System.Windows.Forms.Button
        Me.INIFileBtn = New System.Windows.Forms.Button
        Me.CourseFlagBtn = New System.Windows.Forms.Button
        Me.CLSFile = New System.Windows.Forms.TextBox
        Me.INIFile = New System.Windows.Forms.TextBox
        Me.Flag = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TCX_PathBtn = New System.Windows.Forms.Button
        Me.TCX_Path = New System.Windows.Forms.TextBox
        Me.StartBtn = New System.Windows.Forms.Button
        Me.CancelBTN = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.StatusTextLabel = New System.Windows.Forms.Label
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TextFilePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilenamePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicturePic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.CLSFilePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.INIFilePic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlagPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PictureBox1.BackgroundImage = My.Resources.compress_background
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(641, 77)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'CoursenameLabel
        '
        Me.CoursenameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoursenameLabel.Location = New System.Drawing.Point(12, 92)
        Me.CoursenameLabel.Name = "CoursenameLabel"
        Me.CoursenameLabel.Size = New System.Drawing.Size(581, 25)
        Me.CoursenameLabel.TabIndex = 6
        Me.CoursenameLabel.Text = "Course Name Here"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextFilePic)
        Me.GroupBox1.Controls.Add(Me.LogoPic)
        Me.GroupBox1.Controls.Add(Me.FilenamePic)
        Me.GroupBox1.Controls.Add(Me.PicturePic)
        Me.GroupBox1.Controls.Add(Me.CourseTextBtn)
        Me.GroupBox1.Controls.Add(Me.SplashScreenBtn)
        Me.GroupBox1.Controls.Add(Me.CourseLogoBtn)
        Me.GroupBox1.Controls.Add(Me.FilePathBtn)
        Me.GroupBox1.Controls.Add(Me.TextFile)
        Me.GroupBox1.Controls.Add(Me.Picture)
        Me.GroupBox1.Controls.Add(Me.Logo)
        Me.GroupBox1.Controls.Add(Me.Filename)
        Me.GroupBox1.Controls.Add(Me.CourseTextLabel)
        Me.GroupBox1.Controls.Add(Me.SplashScreenLabel)
        Me.GroupBox1.Controls.Add(Me.CourseLogoLabel)
        Me.GroupBox1.Controls.Add(Me.FileNameLable)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 177)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(609, 130)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Required Files"
        '
        'TextFilePic
        '
        Me.TextFilePic.Location = New System.Drawing.Point(85, 99)
        Me.TextFilePic.Name = "TextFilePic"
        Me.TextFilePic.Size = New System.Drawing.Size(16, 16)
        Me.TextFilePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.TextFilePic.TabIndex = 24
        Me.TextFilePic.TabStop = False
        '
        'LogoPic
        '
        Me.LogoPic.Location = New System.Drawing.Point(85, 47)
        Me.LogoPic.Name = "LogoPic"
        Me.LogoPic.Size = New System.Drawing.Size(16, 16)
        Me.LogoPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPic.TabIndex = 23
        Me.LogoPic.TabStop = False
        '
        'FilenamePic
        '
        Me.FilenamePic.Location = New System.Drawing.Point(85, 21)
        Me.FilenamePic.Name = "FilenamePic"
        Me.FilenamePic.Size = New System.Drawing.Size(16, 16)
        Me.FilenamePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FilenamePic.TabIndex = 21
        Me.FilenamePic.TabStop = False
        '
        'PicturePic
        '
        Me.PicturePic.Location = New System.Drawing.Point(85, 73)
        Me.PicturePic.Name = "PicturePic"
        Me.PicturePic.Size = New System.Drawing.Size(16, 16)
        Me.PicturePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicturePic.TabIndex = 20
        Me.PicturePic.TabStop = False
        '
        'CourseTextBtn
        '
        Me.CourseTextBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseTextBtn.Location = New System.Drawing.Point(580, 95)
        Me.CourseTextBtn.Name = "CourseTextBtn"
        Me.CourseTextBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseTextBtn.TabIndex = 14
        Me.CourseTextBtn.Text = "..."
        Me.CourseTextBtn.UseVisualStyleBackColor = True
        '
        'SplashScreenBtn
        '
        Me.SplashScreenBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplashScreenBtn.Location = New System.Drawing.Point(580, 69)
        Me.SplashScreenBtn.Name = "SplashScreenBtn"
        Me.SplashScreenBtn.Size = New System.Drawing.Size(23, 23)
        Me.SplashScreenBtn.TabIndex = 13
        Me.SplashScreenBtn.Text = "..."
        Me.SplashScreenBtn.UseVisualStyleBackColor = True
        '
        'CourseLogoBtn
        '
        Me.CourseLogoBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseLogoBtn.Location = New System.Drawing.Point(580, 44)
        Me.CourseLogoBtn.Name = "CourseLogoBtn"
        Me.CourseLogoBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseLogoBtn.TabIndex = 12
        Me.CourseLogoBtn.Text = "..."
        Me.CourseLogoBtn.UseVisualStyleBackColor = True
        '
        'FilePathBtn
        '
        Me.FilePathBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FilePathBtn.Location = New System.Drawing.Point(580, 17)
        Me.FilePathBtn.Name = "FilePathBtn"
        Me.FilePathBtn.Size = New System.Drawing.Size(23, 23)
        Me.FilePathBtn.TabIndex = 10
        Me.FilePathBtn.Text = "..."
        Me.FilePathBtn.UseVisualStyleBackColor = True
        '
        'TextFile
        '
        Me.TextFile.Location = New System.Drawing.Point(104, 97)
        Me.TextFile.Name = "TextFile"
        Me.TextFile.Size = New System.Drawing.Size(470, 20)
        Me.TextFile.TabIndex = 9
        '
        'Picture
        '
        Me.Picture.Location = New System.Drawing.Point(104, 71)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(470, 20)
        Me.Picture.TabIndex = 8
        '
        'Logo
        '
        Me.Logo.Location = New System.Drawing.Point(104, 45)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(470, 20)
        Me.Logo.TabIndex = 7
        '
        'Filename
        '
        Me.Filename.Location = New System.Drawing.Point(104, 19)
        Me.Filename.Name = "Filename"
        Me.Filename.Size = New System.Drawing.Size(470, 20)
        Me.Filename.TabIndex = 5
        '
        'CourseTextLabel
        '
        Me.CourseTextLabel.Location = New System.Drawing.Point(1, 97)
        Me.CourseTextLabel.Name = "CourseTextLabel"
        Me.CourseTextLabel.Size = New System.Drawing.Size(82, 20)
        Me.CourseTextLabel.TabIndex = 4
        Me.CourseTextLabel.Text = "Course Text:"
        Me.CourseTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplashScreenLabel
        '
        Me.SplashScreenLabel.Location = New System.Drawing.Point(1, 71)
        Me.SplashScreenLabel.Name = "SplashScreenLabel"
        Me.SplashScreenLabel.Size = New System.Drawing.Size(82, 20)
        Me.SplashScreenLabel.TabIndex = 3
        Me.SplashScreenLabel.Text = "Splash Screen:"
        Me.SplashScreenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CourseLogoLabel
        '
        Me.CourseLogoLabel.Location = New System.Drawing.Point(1, 45)
        Me.CourseLogoLabel.Name = "CourseLogoLabel"
        Me.CourseLogoLabel.Size = New System.Drawing.Size(82, 20)
        Me.CourseLogoLabel.TabIndex = 2
        Me.CourseLogoLabel.Text = "Course Logo:"
        Me.CourseLogoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FileNameLable
        '
        Me.FileNameLable.Location = New System.Drawing.Point(1, 19)
        Me.FileNameLable.Name = "FileNameLable"
        Me.FileNameLable.Size = New System.Drawing.Size(82, 20)
        Me.FileNameLable.TabIndex = 0
        Me.FileNameLable.Text = "File Path:"
        Me.FileNameLable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CLSFilePic)
        Me.GroupBox2.Controls.Add(Me.INIFilePic)
        Me.GroupBox2.Controls.Add(Me.FlagPic)
        Me.GroupBox2.Controls.Add(Me.CLSFileBtn)
        Me.GroupBox2.Controls.Add(Me.INIFileBtn)
        Me.GroupBox2.Controls.Add(Me.CourseFlagBtn)
        Me.GroupBox2.Controls.Add(Me.CLSFile)
        Me.GroupBox2.Controls.Add(Me.INIFile)
        Me.GroupBox2.Controls.Add(Me.Flag)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 313)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 105)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Optional FIles"
        '
        'CLSFilePic
        '
        Me.CLSFilePic.Location = New System.Drawing.Point(85, 73)
        Me.CLSFilePic.Name = "CLSFilePic"
        Me.CLSFilePic.Size = New System.Drawing.Size(16, 16)
        Me.CLSFilePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CLSFilePic.TabIndex = 23
        Me.CLSFilePic.TabStop = False
        '
        'INIFilePic
        '
        Me.INIFilePic.Location = New System.Drawing.Point(85, 47)
        Me.INIFilePic.Name = "INIFilePic"
        Me.INIFilePic.Size = New System.Drawing.Size(16, 16)
        Me.INIFilePic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.INIFilePic.TabIndex = 22
        Me.INIFilePic.TabStop = False
        '
        'FlagPic
        '
        Me.FlagPic.Location = New System.Drawing.Point(85, 21)
        Me.FlagPic.Name = "FlagPic"
        Me.FlagPic.Size = New System.Drawing.Size(16, 16)
        Me.FlagPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FlagPic.TabIndex = 21
        Me.FlagPic.TabStop = False
        '
        'CLSFileBtn
        '
        Me.CLSFileBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CLSFileBtn.Location = New System.Drawing.Point(580, 70)
        Me.CLSFileBtn.Name = "CLSFileBtn"
        Me.CLSFileBtn.Size = New System.Drawing.Size(23, 23)
        Me.CLSFileBtn.TabIndex = 12
        Me.CLSFileBtn.Text = "..."
        Me.CLSFileBtn.UseVisualStyleBackColor = True
        '
        'INIFileBtn
        '
        Me.INIFileBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.INIFileBtn.Location = New System.Drawing.Point(580, 44)
        Me.INIFileBtn.Name = "INIFileBtn"
        Me.INIFileBtn.Size = New System.Drawing.Size(23, 23)
        Me.INIFileBtn.TabIndex = 11
        Me.INIFileBtn.Text = "..."
        Me.INIFileBtn.UseVisualStyleBackColor = True
        '
        'CourseFlagBtn
        '
        Me.CourseFlagBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseFlagBtn.Location = New System.Drawing.Point(580, 17)
        Me.CourseFlagBtn.Name = "CourseFlagBtn"
        Me.CourseFlagBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseFlagBtn.TabIndex = 10
        Me.CourseFlagBtn.Text = "..."
        Me.CourseFlagBtn.UseVisualStyleBackColor = True
        '
        'CLSFile
        '
        Me.CLSFile.Location = New System.Drawing.Point(104, 71)
        Me.CLSFile.Name = "CLSFile"
        Me.CLSFile.Size = New System.Drawing.Size(470, 20)
        Me.CLSFile.TabIndex = 7
        '
        'INIFile
        '
        Me.INIFile.Location = New System.Drawing.Point(104, 45)
        Me.INIFile.Name = "INIFile"
        Me.INIFile.Size = New System.Drawing.Size(470, 20)
        Me.INIFile.TabIndex = 6
        '
        'Flag
        '
        Me.Flag.Location = New System.Drawing.Point(104, 19)
        Me.Flag.Name = "Flag"
        Me.Flag.Size = New System.Drawing.Size(470, 20)
        Me.Flag.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Course CLS:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(1, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Course .INI:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(1, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Course Flag:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TCX_PathBtn)
        Me.GroupBox3.Controls.Add(Me.TCX_Path)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(610, 51)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Compressed Course File Path"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(85, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 20)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "TCX Path:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TCX_PathBtn
        '
        Me.TCX_PathBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.TCX_PathBtn.Location = New System.Drawing.Point(580, 17)
        Me.TCX_PathBtn.Name = "TCX_PathBtn"
        Me.TCX_PathBtn.Size = New System.Drawing.Size(23, 23)
        Me.TCX_PathBtn.TabIndex = 27
        Me.TCX_PathBtn.Text = "..."
        Me.TCX_PathBtn.UseVisualStyleBackColor = True
        '
        'TCX_Path
        '
        Me.TCX_Path.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TCX_Path.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.TCX_Path.Location = New System.Drawing.Point(104, 19)
        Me.TCX_Path.Name = "TCX_Path"
        Me.TCX_Path.Size = New System.Drawing.Size(470, 20)
        Me.TCX_Path.TabIndex = 26
        '
        'StartBtn
        '
        Me.StartBtn.Location = New System.Drawing.Point(466, 424)
        Me.StartBtn.Name = "StartBtn"
        Me.StartBtn.Size = New System.Drawing.Size(75, 23)
        Me.StartBtn.TabIndex = 31
        Me.StartBtn.Text = "Start"
        Me.StartBtn.UseVisualStyleBackColor = True
        '
        'CancelBTN
        '
        Me.CancelBTN.Location = New System.Drawing.Point(547, 424)
        Me.CancelBTN.Name = "CancelBTN"
        Me.CancelBTN.Size = New System.Drawing.Size(75, 23)
        Me.CancelBTN.TabIndex = 32
        Me.CancelBTN.Text = "Cancel"
        Me.CancelBTN.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Enabled = False
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 430)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(215, 15)
        Me.ProgressBar1.TabIndex = 33
        '
        'StatusTextLabel
        '
        Me.StatusTextLabel.Location = New System.Drawing.Point(233, 427)
        Me.StatusTextLabel.Name = "StatusTextLabel"
        Me.StatusTextLabel.Size = New System.Drawing.Size(227, 20)
        Me.StatusTextLabel.TabIndex = 29
        Me.StatusTextLabel.Text = "Sample Text"
        Me.StatusTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StatusTextLabel.Visible = False
        '
        'FolderBrowser
        '
        Me.FolderBrowser.RootFolder = System.Environment.SpecialFolder.DesktopDirectory
        '
        'CompressCourse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 458)
        Me.Controls.Add(Me.StatusTextLabel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.CancelBTN)
        Me.Controls.Add(Me.StartBtn)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CoursenameLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "CompressCourse"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZalriNo.com - TCX Course Compiler"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TextFilePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilenamePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicturePic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.CLSFilePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.INIFilePic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlagPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CoursenameLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextFilePic As System.Windows.Forms.PictureBox
    Friend WithEvents LogoPic As System.Windows.Forms.PictureBox
    Friend WithEvents FilenamePic As System.Windows.Forms.PictureBox
    Friend WithEvents PicturePic As System.Windows.Forms.PictureBox
    Friend WithEvents CourseTextBtn As System.Windows.Forms.Button
    Friend WithEvents SplashScreenBtn As System.Windows.Forms.Button
    Friend WithEvents CourseLogoBtn As System.Windows.Forms.Button
    Friend WithEvents FilePathBtn As System.Windows.Forms.Button
    Friend WithEvents CourseText As System.Windows.Forms.TextBox
    Friend WithEvents Picture As System.Windows.Forms.TextBox
    Friend WithEvents Logo As System.Windows.Forms.TextBox
    Friend WithEvents Filename As System.Windows.Forms.TextBox
    Friend WithEvents CourseTextLabel As System.Windows.Forms.Label
    Friend WithEvents SplashScreenLabel As System.Windows.Forms.Label
    Friend WithEvents CourseLogoLabel As System.Windows.Forms.Label
    Friend WithEvents FileNameLable As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CLSFilePic As System.Windows.Forms.PictureBox
    Friend WithEvents INIFilePic As System.Windows.Forms.PictureBox
    Friend WithEvents FlagPic As System.Windows.Forms.PictureBox
    Friend WithEvents CLSFileBtn As System.Windows.Forms.Button
    Friend WithEvents INIFileBtn As System.Windows.Forms.Button
    Friend WithEvents CourseFlagBtn As System.Windows.Forms.Button
    Friend WithEvents CLSFile As System.Windows.Forms.TextBox
    Friend WithEvents INIFile As System.Windows.Forms.TextBox
    Friend WithEvents Flag As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TCX_PathBtn As System.Windows.Forms.Button
    Friend WithEvents TCX_Path As System.Windows.Forms.TextBox
    Friend WithEvents StartBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBTN As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusTextLabel As System.Windows.Forms.Label
    Friend WithEvents TextFile As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FileBrowser As System.Windows.Forms.OpenFileDialog
End Class
