<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CourseProperties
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
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.CoursenameLabel = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.FileSize = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CourseTextPic = New System.Windows.Forms.PictureBox()
        Me.CourseLogoPic = New System.Windows.Forms.PictureBox()
        Me.CourseFlagPic = New System.Windows.Forms.PictureBox()
        Me.FilePathPic = New System.Windows.Forms.PictureBox()
        Me.SplashScreenPic = New System.Windows.Forms.PictureBox()
        Me.CourseTextBtn = New System.Windows.Forms.Button()
        Me.SplashScreenBtn = New System.Windows.Forms.Button()
        Me.CourseLogoBtn = New System.Windows.Forms.Button()
        Me.CourseFlagBtn = New System.Windows.Forms.Button()
        Me.FilePathBtn = New System.Windows.Forms.Button()
        Me.CourseText = New System.Windows.Forms.TextBox()
        Me.SplashScreen = New System.Windows.Forms.TextBox()
        Me.CourseLogo = New System.Windows.Forms.TextBox()
        Me.CourseFlag = New System.Windows.Forms.TextBox()
        Me.FilePath = New System.Windows.Forms.TextBox()
        Me.CourseTextLabel = New System.Windows.Forms.Label()
        Me.SplashScreenLabel = New System.Windows.Forms.Label()
        Me.CourseLogoLabel = New System.Windows.Forms.Label()
        Me.CourseFlagLabel = New System.Windows.Forms.Label()
        Me.FilePathLabel = New System.Windows.Forms.Label()
        Me.OKBtn = New System.Windows.Forms.Button()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog()
        Me.EnableStock = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CourseTextPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CourseLogoPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CourseFlagPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilePathPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplashScreenPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(470, 378)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 2
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'CoursenameLabel
        '
        Me.CoursenameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoursenameLabel.Location = New System.Drawing.Point(8, 9)
        Me.CoursenameLabel.Name = "CoursenameLabel"
        Me.CoursenameLabel.Size = New System.Drawing.Size(417, 25)
        Me.CoursenameLabel.TabIndex = 5
        Me.CoursenameLabel.Text = "Course Name Here"
        '
        'ListView1
        '
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(14, 37)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(417, 164)
        Me.ListView1.TabIndex = 9
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'FileSize
        '
        Me.FileSize.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileSize.Location = New System.Drawing.Point(437, 9)
        Me.FileSize.Name = "FileSize"
        Me.FileSize.Size = New System.Drawing.Size(185, 25)
        Me.FileSize.TabIndex = 10
        Me.FileSize.Text = "File Size"
        Me.FileSize.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImage = My.Resources.Resources.imagebg
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(437, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(185, 164)
        Me.Panel1.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.nologo_dds
        Me.PictureBox1.Location = New System.Drawing.Point(2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(0, 12, 0, 12)
        Me.PictureBox1.Size = New System.Drawing.Size(185, 164)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CourseTextPic)
        Me.GroupBox1.Controls.Add(Me.CourseLogoPic)
        Me.GroupBox1.Controls.Add(Me.CourseFlagPic)
        Me.GroupBox1.Controls.Add(Me.FilePathPic)
        Me.GroupBox1.Controls.Add(Me.SplashScreenPic)
        Me.GroupBox1.Controls.Add(Me.CourseTextBtn)
        Me.GroupBox1.Controls.Add(Me.SplashScreenBtn)
        Me.GroupBox1.Controls.Add(Me.CourseLogoBtn)
        Me.GroupBox1.Controls.Add(Me.CourseFlagBtn)
        Me.GroupBox1.Controls.Add(Me.FilePathBtn)
        Me.GroupBox1.Controls.Add(Me.CourseText)
        Me.GroupBox1.Controls.Add(Me.SplashScreen)
        Me.GroupBox1.Controls.Add(Me.CourseLogo)
        Me.GroupBox1.Controls.Add(Me.CourseFlag)
        Me.GroupBox1.Controls.Add(Me.FilePath)
        Me.GroupBox1.Controls.Add(Me.CourseTextLabel)
        Me.GroupBox1.Controls.Add(Me.SplashScreenLabel)
        Me.GroupBox1.Controls.Add(Me.CourseLogoLabel)
        Me.GroupBox1.Controls.Add(Me.CourseFlagLabel)
        Me.GroupBox1.Controls.Add(Me.FilePathLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 208)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(609, 158)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Course File Locations"
        '
        'CourseTextPic
        '
        Me.CourseTextPic.Location = New System.Drawing.Point(85, 125)
        Me.CourseTextPic.Name = "CourseTextPic"
        Me.CourseTextPic.Size = New System.Drawing.Size(16, 16)
        Me.CourseTextPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CourseTextPic.TabIndex = 24
        Me.CourseTextPic.TabStop = False
        '
        'CourseLogoPic
        '
        Me.CourseLogoPic.Location = New System.Drawing.Point(85, 73)
        Me.CourseLogoPic.Name = "CourseLogoPic"
        Me.CourseLogoPic.Size = New System.Drawing.Size(16, 16)
        Me.CourseLogoPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CourseLogoPic.TabIndex = 23
        Me.CourseLogoPic.TabStop = False
        '
        'CourseFlagPic
        '
        Me.CourseFlagPic.Location = New System.Drawing.Point(85, 47)
        Me.CourseFlagPic.Name = "CourseFlagPic"
        Me.CourseFlagPic.Size = New System.Drawing.Size(16, 16)
        Me.CourseFlagPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CourseFlagPic.TabIndex = 22
        Me.CourseFlagPic.TabStop = False
        '
        'FilePathPic
        '
        Me.FilePathPic.Location = New System.Drawing.Point(85, 21)
        Me.FilePathPic.Name = "FilePathPic"
        Me.FilePathPic.Size = New System.Drawing.Size(16, 16)
        Me.FilePathPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FilePathPic.TabIndex = 21
        Me.FilePathPic.TabStop = False
        '
        'SplashScreenPic
        '
        Me.SplashScreenPic.Location = New System.Drawing.Point(85, 99)
        Me.SplashScreenPic.Name = "SplashScreenPic"
        Me.SplashScreenPic.Size = New System.Drawing.Size(16, 16)
        Me.SplashScreenPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SplashScreenPic.TabIndex = 20
        Me.SplashScreenPic.TabStop = False
        '
        'CourseTextBtn
        '
        Me.CourseTextBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseTextBtn.Location = New System.Drawing.Point(580, 121)
        Me.CourseTextBtn.Name = "CourseTextBtn"
        Me.CourseTextBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseTextBtn.TabIndex = 14
        Me.CourseTextBtn.Text = "..."
        Me.CourseTextBtn.UseVisualStyleBackColor = True
        '
        'SplashScreenBtn
        '
        Me.SplashScreenBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplashScreenBtn.Location = New System.Drawing.Point(580, 95)
        Me.SplashScreenBtn.Name = "SplashScreenBtn"
        Me.SplashScreenBtn.Size = New System.Drawing.Size(23, 23)
        Me.SplashScreenBtn.TabIndex = 13
        Me.SplashScreenBtn.Text = "..."
        Me.SplashScreenBtn.UseVisualStyleBackColor = True
        '
        'CourseLogoBtn
        '
        Me.CourseLogoBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseLogoBtn.Location = New System.Drawing.Point(580, 70)
        Me.CourseLogoBtn.Name = "CourseLogoBtn"
        Me.CourseLogoBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseLogoBtn.TabIndex = 12
        Me.CourseLogoBtn.Text = "..."
        Me.CourseLogoBtn.UseVisualStyleBackColor = True
        '
        'CourseFlagBtn
        '
        Me.CourseFlagBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CourseFlagBtn.Location = New System.Drawing.Point(580, 44)
        Me.CourseFlagBtn.Name = "CourseFlagBtn"
        Me.CourseFlagBtn.Size = New System.Drawing.Size(23, 23)
        Me.CourseFlagBtn.TabIndex = 11
        Me.CourseFlagBtn.Text = "..."
        Me.CourseFlagBtn.UseVisualStyleBackColor = True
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
        'CourseText
        '
        Me.CourseText.Location = New System.Drawing.Point(104, 123)
        Me.CourseText.Name = "CourseText"
        Me.CourseText.Size = New System.Drawing.Size(470, 20)
        Me.CourseText.TabIndex = 9
        '
        'SplashScreen
        '
        Me.SplashScreen.Location = New System.Drawing.Point(104, 97)
        Me.SplashScreen.Name = "SplashScreen"
        Me.SplashScreen.Size = New System.Drawing.Size(470, 20)
        Me.SplashScreen.TabIndex = 8
        '
        'CourseLogo
        '
        Me.CourseLogo.Location = New System.Drawing.Point(104, 71)
        Me.CourseLogo.Name = "CourseLogo"
        Me.CourseLogo.Size = New System.Drawing.Size(470, 20)
        Me.CourseLogo.TabIndex = 7
        '
        'CourseFlag
        '
        Me.CourseFlag.Location = New System.Drawing.Point(104, 45)
        Me.CourseFlag.Name = "CourseFlag"
        Me.CourseFlag.Size = New System.Drawing.Size(470, 20)
        Me.CourseFlag.TabIndex = 6
        '
        'FilePath
        '
        Me.FilePath.Location = New System.Drawing.Point(104, 19)
        Me.FilePath.Name = "FilePath"
        Me.FilePath.Size = New System.Drawing.Size(470, 20)
        Me.FilePath.TabIndex = 5
        '
        'CourseTextLabel
        '
        Me.CourseTextLabel.Location = New System.Drawing.Point(1, 123)
        Me.CourseTextLabel.Name = "CourseTextLabel"
        Me.CourseTextLabel.Size = New System.Drawing.Size(82, 20)
        Me.CourseTextLabel.TabIndex = 4
        Me.CourseTextLabel.Text = "Course Text:"
        Me.CourseTextLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplashScreenLabel
        '
        Me.SplashScreenLabel.Location = New System.Drawing.Point(1, 97)
        Me.SplashScreenLabel.Name = "SplashScreenLabel"
        Me.SplashScreenLabel.Size = New System.Drawing.Size(82, 20)
        Me.SplashScreenLabel.TabIndex = 3
        Me.SplashScreenLabel.Text = "Splash Screen:"
        Me.SplashScreenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CourseLogoLabel
        '
        Me.CourseLogoLabel.Location = New System.Drawing.Point(1, 71)
        Me.CourseLogoLabel.Name = "CourseLogoLabel"
        Me.CourseLogoLabel.Size = New System.Drawing.Size(82, 20)
        Me.CourseLogoLabel.TabIndex = 2
        Me.CourseLogoLabel.Text = "Course Logo:"
        Me.CourseLogoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CourseFlagLabel
        '
        Me.CourseFlagLabel.Location = New System.Drawing.Point(1, 45)
        Me.CourseFlagLabel.Name = "CourseFlagLabel"
        Me.CourseFlagLabel.Size = New System.Drawing.Size(82, 20)
        Me.CourseFlagLabel.TabIndex = 1
        Me.CourseFlagLabel.Text = "Course Flag:"
        Me.CourseFlagLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilePathLabel
        '
        Me.FilePathLabel.Location = New System.Drawing.Point(1, 19)
        Me.FilePathLabel.Name = "FilePathLabel"
        Me.FilePathLabel.Size = New System.Drawing.Size(82, 20)
        Me.FilePathLabel.TabIndex = 0
        Me.FilePathLabel.Text = "File Path:"
        Me.FilePathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OKBtn
        '
        Me.OKBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKBtn.Location = New System.Drawing.Point(389, 378)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(75, 23)
        Me.OKBtn.TabIndex = 12
        Me.OKBtn.Text = "OK"
        Me.OKBtn.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ApplyButton.Enabled = False
        Me.ApplyButton.Location = New System.Drawing.Point(551, 378)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(75, 23)
        Me.ApplyButton.TabIndex = 13
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'FileBrowser
        '
        Me.FileBrowser.RestoreDirectory = True
        Me.FileBrowser.Title = "File Browser"
        '
        'EnableStock
        '
        Me.EnableStock.AutoSize = True
        Me.EnableStock.BackColor = System.Drawing.Color.Transparent
        Me.EnableStock.Location = New System.Drawing.Point(17, 372)
        Me.EnableStock.Name = "EnableStock"
        Me.EnableStock.Size = New System.Drawing.Size(217, 17)
        Me.EnableStock.TabIndex = 14
        Me.EnableStock.Text = "Click Here to enable disabled form fields."
        Me.EnableStock.UseVisualStyleBackColor = False
        '
        'CourseProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 413)
        Me.Controls.Add(Me.EnableStock)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FileSize)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CoursenameLabel)
        Me.Controls.Add(Me.CancelBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CourseProperties"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Course Properties"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CourseTextPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CourseLogoPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CourseFlagPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilePathPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplashScreenPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CoursenameLabel As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents FileSize As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CourseTextLabel As System.Windows.Forms.Label
    Friend WithEvents SplashScreenLabel As System.Windows.Forms.Label
    Friend WithEvents CourseLogoLabel As System.Windows.Forms.Label
    Friend WithEvents CourseFlagLabel As System.Windows.Forms.Label
    Friend WithEvents FilePathLabel As System.Windows.Forms.Label
    Friend WithEvents CourseText As System.Windows.Forms.TextBox
    Friend WithEvents SplashScreen As System.Windows.Forms.TextBox
    Friend WithEvents CourseLogo As System.Windows.Forms.TextBox
    Friend WithEvents CourseFlag As System.Windows.Forms.TextBox
    Friend WithEvents FilePath As System.Windows.Forms.TextBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents FilePathBtn As System.Windows.Forms.Button
    Friend WithEvents CourseTextBtn As System.Windows.Forms.Button
    Friend WithEvents SplashScreenBtn As System.Windows.Forms.Button
    Friend WithEvents CourseLogoBtn As System.Windows.Forms.Button
    Friend WithEvents CourseFlagBtn As System.Windows.Forms.Button
    Friend WithEvents CourseTextPic As System.Windows.Forms.PictureBox
    Friend WithEvents CourseLogoPic As System.Windows.Forms.PictureBox
    Friend WithEvents CourseFlagPic As System.Windows.Forms.PictureBox
    Friend WithEvents FilePathPic As System.Windows.Forms.PictureBox
    Friend WithEvents SplashScreenPic As System.Windows.Forms.PictureBox
    Friend WithEvents FileBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents EnableStock As System.Windows.Forms.CheckBox
End Class
