<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnalyseInstall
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
        Me.components = New System.ComponentModel.Container
        Me.AnyalzeGroup = New System.Windows.Forms.GroupBox
        Me.StatusText = New System.Windows.Forms.Label
        Me.StartBtn = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.ReportMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Copy2Clipboard = New System.Windows.Forms.Button
        Me.DoneBtn = New System.Windows.Forms.Button
        Me.AnyalzeGroup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ReportMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'AnyalzeGroup
        '
        Me.AnyalzeGroup.Controls.Add(Me.StatusText)
        Me.AnyalzeGroup.Controls.Add(Me.StartBtn)
        Me.AnyalzeGroup.Controls.Add(Me.ProgressBar1)
        Me.AnyalzeGroup.Location = New System.Drawing.Point(12, 12)
        Me.AnyalzeGroup.Name = "AnyalzeGroup"
        Me.AnyalzeGroup.Size = New System.Drawing.Size(581, 70)
        Me.AnyalzeGroup.TabIndex = 0
        Me.AnyalzeGroup.TabStop = False
        Me.AnyalzeGroup.Text = "Analyze Installed Files"
        '
        'StatusText
        '
        Me.StatusText.Location = New System.Drawing.Point(6, 37)
        Me.StatusText.Name = "StatusText"
        Me.StatusText.Size = New System.Drawing.Size(488, 23)
        Me.StatusText.TabIndex = 3
        '
        'StartBtn
        '
        Me.StartBtn.Location = New System.Drawing.Point(500, 14)
        Me.StartBtn.Name = "StartBtn"
        Me.StartBtn.Size = New System.Drawing.Size(75, 23)
        Me.StartBtn.TabIndex = 2
        Me.StartBtn.Text = "Start"
        Me.StartBtn.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 19)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(488, 15)
        Me.ProgressBar1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RichTextBox1)
        Me.GroupBox1.Controls.Add(Me.Copy2Clipboard)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(581, 392)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reported Problems"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.ContextMenuStrip = Me.ReportMenu
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 19)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(566, 338)
        Me.RichTextBox1.TabIndex = 4
        Me.RichTextBox1.Text = ""
        '
        'ReportMenu
        '
        Me.ReportMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.ToolStripSeparator1, Me.StartToolStripMenuItem, Me.ToolStripSeparator2, Me.DoneToolStripMenuItem})
        Me.ReportMenu.Name = "ReportMenu"
        Me.ReportMenu.Size = New System.Drawing.Size(153, 104)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeyDisplayString = ""
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.StartToolStripMenuItem.Text = "Start"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'DoneToolStripMenuItem
        '
        Me.DoneToolStripMenuItem.Name = "DoneToolStripMenuItem"
        Me.DoneToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DoneToolStripMenuItem.Text = "Done"
        '
        'Copy2Clipboard
        '
        Me.Copy2Clipboard.AutoSize = True
        Me.Copy2Clipboard.Enabled = False
        Me.Copy2Clipboard.Location = New System.Drawing.Point(475, 363)
        Me.Copy2Clipboard.Name = "Copy2Clipboard"
        Me.Copy2Clipboard.Size = New System.Drawing.Size(100, 23)
        Me.Copy2Clipboard.TabIndex = 1
        Me.Copy2Clipboard.Text = "Copy to Clipboard"
        Me.Copy2Clipboard.UseVisualStyleBackColor = True
        '
        'DoneBtn
        '
        Me.DoneBtn.Location = New System.Drawing.Point(266, 492)
        Me.DoneBtn.Name = "DoneBtn"
        Me.DoneBtn.Size = New System.Drawing.Size(75, 23)
        Me.DoneBtn.TabIndex = 4
        Me.DoneBtn.Text = "Done"
        Me.DoneBtn.UseVisualStyleBackColor = True
        '
        'AnalyseInstall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(607, 523)
        Me.Controls.Add(Me.DoneBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.AnyalzeGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AnalyseInstall"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analyse Installed Files"
        Me.TopMost = True
        Me.AnyalzeGroup.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ReportMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AnyalzeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents StartBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusText As System.Windows.Forms.Label
    Friend WithEvents Copy2Clipboard As System.Windows.Forms.Button
    Friend WithEvents DoneBtn As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ReportMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
