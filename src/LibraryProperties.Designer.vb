<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LibraryProperties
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
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.LibrarynameLabel = New System.Windows.Forms.Label
        Me.FileSize = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FilePathPic = New System.Windows.Forms.PictureBox
        Me.FilePathBtn = New System.Windows.Forms.Button
        Me.FilePath = New System.Windows.Forms.TextBox
        Me.FilePathLabel = New System.Windows.Forms.Label
        Me.OKBtn = New System.Windows.Forms.Button
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.FileBrowser = New System.Windows.Forms.OpenFileDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.GroupBox1.SuspendLayout()
        CType(Me.FilePathPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(470, 231)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 2
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'LibrarynameLabel
        '
        Me.LibrarynameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LibrarynameLabel.Location = New System.Drawing.Point(8, 9)
        Me.LibrarynameLabel.Name = "LibrarynameLabel"
        Me.LibrarynameLabel.Size = New System.Drawing.Size(417, 25)
        Me.LibrarynameLabel.TabIndex = 5
        Me.LibrarynameLabel.Text = "Library Name Here"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FilePathPic)
        Me.GroupBox1.Controls.Add(Me.FilePathBtn)
        Me.GroupBox1.Controls.Add(Me.FilePath)
        Me.GroupBox1.Controls.Add(Me.FilePathLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 171)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(609, 54)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Library File Locations"
        '
        'FilePathPic
        '
        Me.FilePathPic.Location = New System.Drawing.Point(58, 21)
        Me.FilePathPic.Name = "FilePathPic"
        Me.FilePathPic.Size = New System.Drawing.Size(16, 16)
        Me.FilePathPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FilePathPic.TabIndex = 21
        Me.FilePathPic.TabStop = False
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
        'FilePath
        '
        Me.FilePath.Location = New System.Drawing.Point(80, 19)
        Me.FilePath.Name = "FilePath"
        Me.FilePath.Size = New System.Drawing.Size(494, 20)
        Me.FilePath.TabIndex = 5
        '
        'FilePathLabel
        '
        Me.FilePathLabel.AutoSize = True
        Me.FilePathLabel.Location = New System.Drawing.Point(6, 23)
        Me.FilePathLabel.Name = "FilePathLabel"
        Me.FilePathLabel.Size = New System.Drawing.Size(51, 13)
        Me.FilePathLabel.TabIndex = 0
        Me.FilePathLabel.Text = "File Path:"
        Me.FilePathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OKBtn
        '
        Me.OKBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKBtn.Location = New System.Drawing.Point(389, 231)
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
        Me.ApplyButton.Location = New System.Drawing.Point(551, 231)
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
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.imagebg
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.package_graphics
        Me.PictureBox1.Location = New System.Drawing.Point(494, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.Location = New System.Drawing.Point(13, 37)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(475, 128)
        Me.ListView1.TabIndex = 15
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'LibraryProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 261)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FileSize)
        Me.Controls.Add(Me.LibrarynameLabel)
        Me.Controls.Add(Me.CancelBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LibraryProperties"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Library Properties"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FilePathPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents LibrarynameLabel As System.Windows.Forms.Label
    Friend WithEvents FileSize As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FilePathLabel As System.Windows.Forms.Label
    Friend WithEvents FilePath As System.Windows.Forms.TextBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents FilePathBtn As System.Windows.Forms.Button
    Friend WithEvents FilePathPic As System.Windows.Forms.PictureBox
    Friend WithEvents FileBrowser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
End Class
