<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectFolder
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SelectFolderLabel = New System.Windows.Forms.Label
        Me.SelectedPath = New System.Windows.Forms.TextBox
        Me.BrowseBtn = New System.Windows.Forms.Button
        Me.Usethisdir = New System.Windows.Forms.CheckBox
        Me.DedicatedFolder = New System.Windows.Forms.CheckBox
        Me.OKBtn = New System.Windows.Forms.Button
        Me.CancelBtn = New System.Windows.Forms.Button
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.slctfldr_128x128
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabStop = False
        '
        'SelectFolderLabel
        '
        Me.SelectFolderLabel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.SelectFolderLabel.Location = New System.Drawing.Point(150, 12)
        Me.SelectFolderLabel.Name = "SelectFolderLabel"
        Me.SelectFolderLabel.Size = New System.Drawing.Size(380, 40)
        '
        'SelectedPath
        '
        Me.SelectedPath.Location = New System.Drawing.Point(150, 58)
        Me.SelectedPath.Name = "SelectedPath"
        Me.SelectedPath.Size = New System.Drawing.Size(300, 20)
        Me.SelectedPath.TabIndex = 0
        '
        'BrowseBtn
        '
        Me.BrowseBtn.Location = New System.Drawing.Point(455, 56)
        Me.BrowseBtn.Name = "BrowseBtn"
        Me.BrowseBtn.Size = New System.Drawing.Size(75, 23)
        Me.BrowseBtn.TabIndex = 1
        Me.BrowseBtn.Text = "Browse..."
        Me.BrowseBtn.UseVisualStyleBackColor = True
        '
        'Usethisdir
        '
        Me.Usethisdir.Location = New System.Drawing.Point(150, 86)
        Me.Usethisdir.Name = "Usethisdir"
        Me.Usethisdir.Size = New System.Drawing.Size(380, 20)
        Me.Usethisdir.TabIndex = 2
        Me.Usethisdir.UseVisualStyleBackColor = True
        '
        'DedicatedFolder
        '
        Me.DedicatedFolder.Location = New System.Drawing.Point(150, 110)
        Me.DedicatedFolder.Name = "DedicatedFolder"
        Me.DedicatedFolder.Size = New System.Drawing.Size(380, 20)
        Me.DedicatedFolder.TabIndex = 3
        Me.DedicatedFolder.UseVisualStyleBackColor = True
        '
        'OKBtn
        '
        Me.OKBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKBtn.Location = New System.Drawing.Point(374, 140)
        Me.OKBtn.Name = "OKBtn"
        Me.OKBtn.Size = New System.Drawing.Size(75, 23)
        Me.OKBtn.TabIndex = 4
        Me.OKBtn.Text = "OK"
        Me.OKBtn.UseVisualStyleBackColor = True
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(455, 140)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 5
        Me.CancelBtn.Text = "Cancel"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'SelectFolder
        '
        Me.AcceptButton = Me.OKBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(542, 175)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SelectFolderLabel)
        Me.Controls.Add(Me.SelectedPath)
        Me.Controls.Add(Me.BrowseBtn)
        Me.Controls.Add(Me.Usethisdir)
        Me.Controls.Add(Me.DedicatedFolder)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.CancelBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectFolder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SelectFolderLabel As System.Windows.Forms.Label
    Friend WithEvents SelectedPath As System.Windows.Forms.TextBox
    Friend WithEvents BrowseBtn As System.Windows.Forms.Button
    Friend WithEvents Usethisdir As System.Windows.Forms.CheckBox
    Friend WithEvents DedicatedFolder As System.Windows.Forms.CheckBox
    Friend WithEvents OKBtn As System.Windows.Forms.Button
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
End Class
