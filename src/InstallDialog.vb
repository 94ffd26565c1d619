Public Class InstallDialog

#Region "Reoccuring Code"

    Private Sub InstallonOpen()
        ' Only the first command-line argument is installed; any further arguments are ignored.
        If My.Application.CommandLineArgs.Count > 0 Then
            'Confirm that no old install files exist.
            DeleteFolder(Application.StartupPath & "\Temporary Install Files")
            Dim ZipFile As String = Nothing
            Dim fext As String = Nothing
            'Get the file from command line arguments.
            ZipFile = My.Application.CommandLineArgs.Item(0)
            'Update form Title.
            TitleText.Text = "Installing " & GetFileName(ZipFile) & "..."
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 100
            Me.Text = "Installing Files..."
            ' The form is shown and messages are pumped so it paints before the install, which
            ' runs on the UI thread.
            Me.Visible = True
            'Set the status text.
            Application.DoEvents()
            StatusText.Text = "Verifying " & GetFileName(ZipFile) & "..."
            RefreshProgressBar()
            'Change the default download directory if set to (true)
            If My.Settings.SaveDownldDir = True Then
                'Update the default download directory.
                My.Settings.DefaultDownLdDir = My.Computer.FileSystem.GetParentPath(ZipFile)
                'Set the status text.
                StatusText.Text = "Saving Default Download Directory..."
                RefreshProgressBar()
            End If
            'Get file extension type.
            fext = LCase(GetFileExtension(ZipFile))
            'Set the status text.
            StatusText.Text = "Verifying " & GetFileName(ZipFile) & " extension..."
            RefreshProgressBar()
            'Check install file type.
            If fext = ".zip" Then
                'Set the file icon for installer window.
                Me.Icon = My.Resources.cs_icon
                'Set the file icon on the install window.
                PictureBox1.Image = My.Resources.zip_64
                'Set the status text.
                Me.Text = "Installing Compressed (zipped) Folder"
            ElseIf fext = ".myzip" Then
                Me.Icon = My.Resources.myzip_icon_blue
                PictureBox1.Image = My.Resources.myzip_64
                'Set the status text.
                Me.Text = "Installing CourseDownloads.com myZIP File"
            ElseIf fext = ".tcx" Then
                Me.Icon = My.Resources.tcx_icon_black
                PictureBox1.Image = My.Resources.tcx_64
                'Set the status text.
                Me.Text = "Installing Compressed (course) Folder"
            ElseIf fext = ".tcr" Then
                ' For .tcr and .tcl, Maximum is set to five steps above the current Value, so the
                ' bar fills after five more steps. After that, RefreshProgressBar adds 20 to
                ' Maximum each time it is full.
                Me.Icon = My.Resources.tcr_icon_green
                PictureBox1.Image = My.Resources.tcr_64
                'Set the status text.
                Me.Text = "Installing EA SPORTS Course File"
                'Increase the progress bar, (5 because of tcx sub-directories).
                ProgressBar1.Maximum = ProgressBar1.Value + 5
            ElseIf fext = ".tcl" Then
                Me.Icon = My.Resources.tcl_icon_yellow
                PictureBox1.Image = My.Resources.tcl_64
                'Set the status text.
                Me.Text = "Installing EA SPORTS Library File"
                'Increase the progress bar, (5 because of tcx sub-directories).
                ProgressBar1.Maximum = ProgressBar1.Value + 5
            Else
                ' An unknown extension ends here with Cancel before anything is installed. The
                ' temporary folder has already been cleared.
                MsgBox(GetFileName(ZipFile) & " is not a valid TW " & _
                         "Caddie File." & vbNewLine & "Please select a valid file " & _
                         "and try gain", MsgBoxStyle.Critical)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
            'Update the progress text.
            StatusText.Text = Me.Text & "..."
            RefreshProgressBar()
            'If the file is a myzip or zip file.
            If fext = ".zip" Or fext = ".tcx" Or fext = ".myzip" Then
                'Instal zipped files.
                InstallCourse(ZipFile)
            ElseIf fext = ".tcl" Then
                RefreshProgressBar()
                'Instal tcl file.
                InstallLibrary(ZipFile)
            ElseIf fext = ".tcr" Then
                RefreshProgressBar()
                'Instal tcr file.
                InstallCoursetcr(ZipFile)
            End If
            'Remove temp directory.
            If Exists(Application.StartupPath & "\Temporary Install Files") = True Then
                RefreshProgressBar()
                DeleteFolder(Application.StartupPath & "\Temporary Install Files")
            End If
            'Update the status bar.
            ProgressBar1.Value = ProgressBar1.Maximum
            StatusText.Text = "Installation Complete..."
            Application.DoEvents()
            ' Setting DialogResult closes the form when it was opened with ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Sub
        End If
        ' Reached only with no arguments. Load calls this method only when arguments exist.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Advances the bar by one step, extending Maximum when needed so the bar never overflows.
    ''' </summary>
    Private Sub RefreshProgressBar()
        'Enable the progress bar if it is disabled.
        If ProgressBar1.Enabled = False Then ProgressBar1.Enabled = True
        ' Value never passes Maximum, so the increment cannot go out of range. When full, Maximum
        ' grows first: with Value 100 and Maximum 100 the bar becomes 101 of 120.
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            'Update total number of files.
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            ' DoEvents lets the new label text and bar value paint between the synchronous install
            ' steps.
            Application.DoEvents()
        Else
            'progressbar is full so increase maximum value by 20, then refresh .
            ProgressBar1.Maximum += 20
            'Advance the progressbar.
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Shows the picker starting in the last download folder when it still exists. Each chosen file
    ''' is then installed in turn.
    ''' </summary>
    Private Sub SelectFile()
        Application.DoEvents()
        Dim ZipFile As String = Nothing
        Dim fext As String = Nothing
        Dim Filter As String = Nothing
        Dim FileName As String = Nothing
        With SelectCourse
            'Set the display filter.
            Filter = Filter & "All Files (*.myzip, *.tcx, *.zip, *.tcr, *.tcl)|*.tcx;*.zip;*.myZip;*.tcr;*.tcl"
            .Filter = Filter
            'Files Must Exist.
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            'Does Last install directory exist?
            If Exists(My.Settings.DefaultDownLdDir) = True Then
                'Set the default file name.
                .InitialDirectory = My.Settings.DefaultDownLdDir
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Files are installed one at a time. DefaultDownLdDir is rewritten for each file,
                ' so after a multi-file install it holds the folder of the last file.
                For Each FileName In .FileNames
                    'Set the progress bar.
                    ProgressBar1.Minimum = 0
                    ' The bar is reset for every selected file, so progress is shown per file, not
                    ' for the whole selection.
                    ProgressBar1.Maximum = 100
                    Me.Visible = True
                    Application.DoEvents()
                    'Update the directory and file name text.
                    ZipFile = FileName
                    'Update form Title.
                    TitleText.Text = "Installing " & GetFileName(ZipFile) & "..."
                    'Update form Title.
                    Me.Text = "Installing Files..."
                    'Set the status text.
                    StatusText.Text = "Verifying " & ZipFile & "..."
                    RefreshProgressBar()
                    'Change the download directory if set to (true).
                    If My.Settings.SaveDownldDir = True Then
                        'Update the default download directory.
                        My.Settings.DefaultDownLdDir = My.Computer.FileSystem.GetParentPath(ZipFile)
                        'Set the status text.
                        StatusText.Text = "Saving Default Download Directory..."
                        RefreshProgressBar()
                    End If
                    'Get file extension.
                    fext = LCase(GetFileExtension(ZipFile))
                    'Update the progress text.
                    StatusText.Text = "Verifying " & ZipFile & " extension..."
                    RefreshProgressBar()
                    'Check install file type.
                    If fext = ".zip" Then
                        Me.Icon = My.Resources.cs_icon
                        'Set the file icon on the install window.
                        PictureBox1.Image = My.Resources.zip_64
                        'Update form Title.
                        Me.Text = "Decompressing Compressed (zipped) Folder"
                    ElseIf fext = ".myzip" Then
                        'Set the file icon for installer window.
                        Me.Icon = My.Resources.myzip_icon_blue
                        'Set the file icon on the install window.
                        PictureBox1.Image = My.Resources.myzip_64
                        'Set the status text.
                        Me.Text = "Decompressing CourseDownloads.com myZIP File"
                    ElseIf fext = ".tcx" Then
                        Me.Icon = My.Resources.tcx_icon_black
                        PictureBox1.Image = My.Resources.tcx_64
                        'Set the status text.
                        Me.Text = "Decompressing Compressed (course) Folder"
                    ElseIf fext = ".tcr" Then
                        ' Same as the .tcl branch below: Maximum is set three steps above Value,
                        ' and RefreshProgressBar extends it by 20 once it is reached.
                        Me.Icon = My.Resources.tcr_icon_green
                        PictureBox1.Image = My.Resources.tcr_64
                        'Set the status text.
                        Me.Text = "Installing EA SPORTS Course File"
                        'Increase the progress bar by 3.
                        ProgressBar1.Maximum = ProgressBar1.Value + 3
                    ElseIf fext = ".tcl" Then
                        Me.Icon = My.Resources.tcl_icon_yellow
                        PictureBox1.Image = My.Resources.tcl_64
                        'Set the status text.
                        Me.Text = "Installing EA SPORTS Library File"
                        PictureBox1.Image = My.Resources.tcl_64
                        'Increase the progress bar by 3.
                        ProgressBar1.Maximum = ProgressBar1.Value + 3
                    End If
                    'Update the progress text.
                    StatusText.Text = Me.Text & "..."
                    ' An extension outside the five listed matches no branch, so the file is
                    ' skipped without a message and still reports "Installation Complete".
                    RefreshProgressBar()
                    'If the file is a myzip or zip file.
                    If fext = ".zip" Or fext = ".tcx" Or fext = ".myzip" Then
                        'Instal zipped files.
                        InstallCourse(ZipFile)
                    ElseIf fext = ".tcl" Then
                        RefreshProgressBar()
                        'Instal tcl file.
                        InstallLibrary(ZipFile)
                    ElseIf fext = ".tcr" Then
                        RefreshProgressBar()
                        'Instal tcr file.
                        InstallCoursetcr(ZipFile)
                    End If
                    'Update the progress text.
                    StatusText.Text = "Installation Complete..."
                Next
                'Update the status bar.
                ProgressBar1.Value = ProgressBar1.Maximum
                'Remove temp directory.
                If Exists(Application.StartupPath & "\Temporary Install Files") Then DeleteFolder(Application.StartupPath & "\Temporary Install Files")
                ' The course and library lists are reloaded once, after all files, and only on the
                ' file-picker path.
                CourseList.LoadCourses()
                CourseList.LoadLibraries()
                CourseList.Visible = True
                Application.DoEvents()
                ' OK is returned even if some selected files matched no install branch.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End With
    End Sub

    ''' <summary>
    ''' A file passed on the command line is installed directly. Otherwise the picker is shown.
    ''' </summary>
    Private Sub InstallDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.TopMost = True
        Me.Icon = My.Resources.cs_icon
        StatusText.Text = "Select a file to install..."
        ' The form stays hidden until a file is being installed. Both install paths make it
        ' visible, and a cancelled picker leaves it hidden.
        Me.Visible = False
        'Check to see if the program was opened with a myzip,
        'zip, tcx, tcr, or tcl file.  The file extension
        'must be associated with (tw8install) execution.
        If My.Application.CommandLineArgs.Count > 0 Then
            'Install file [tcx, myzip, tcr, tcl, zip]
            InstallonOpen()
        Else
            'Install file [tcx, myzip, tcr, tcl, zip]
            SelectFile()
        End If
    End Sub

#End Region

#Region "Reoccuring Code 2"

    ''' <summary>
    ''' Installs .zip, .tcx and .myzip files. The archive is unpacked through InstallFolders, any
    ''' zips it contains are unzipped, and .tcx files in each resulting folder are expanded. Then
    ''' libraries and course data are installed and the temporary folder is removed.
    ''' </summary>
    Private Sub InstallCourse(ByVal ZipFile As Object)
        'Confirm that no old install files exist.
        DeleteFolder(Application.StartupPath & "\Temporary Install Files")
        Dim i As Integer
        Dim numfiles As Integer
        Dim ArvFolder As String = InstallFolders(ZipFile)
        ' Lpath is a tab-separated list of folders to process. It starts with ArvFolder, and each
        ' unpacked nested zip adds its folder.
        Dim Lpath As String = ArvFolder & vbTab
        Dim TempDir As Array = Nothing
        ' Clist is taken once, before any unpacking. Archives that only appear after a nested zip
        ' is unpacked are never unzipped.
        Dim Clist As Array = ReturnFiles(ArvFolder, "*.zip")
        Dim Clist2 As Array = ReturnFiles(ArvFolder, "*.tcx")
        Dim i2 As Integer
        Dim numtcx As Integer
        'Set the status text.
        StatusText.Text = "Verifying " & GetFileName(ZipFile) & " contents..."
        RefreshProgressBar()
        'Locate any *.zip folders
        If Not Clist Is Nothing Then
            numfiles = UBound(Clist)
            For i = 0 To numfiles
                'Update the progress text.
                StatusText.Text = "Decompressing " & GetFileName(Clist(i)) & "..."
                RefreshProgressBar()
                'Decompress any *.zip files inside of the main zip file.
                Lpath = Lpath & InstallFiles.UnZipFiles(Clist(i)) & vbTab
                'Update the progress text.
                StatusText.Text = "Removing " & GetFileName(Clist(i)) & "..."
                RefreshProgressBar()
                'Remove the file.
                DeleteFile(Clist(i))
            Next
        End If
        ' Lpath is given a value on its Dim line, so this test is always true.
        If Lpath IsNot Nothing Then
            ' Lpath always ends with a tab, so Split gives a final empty entry that also goes
            ' through this loop. With ArvFolder "A" and one nested zip unpacked to "B", Lpath is
            ' "A<tab>B<tab>" and TempDir is {"A", "B", ""}, so UBound is 2.
            TempDir = Split(Lpath, vbTab)
            numfiles = UBound(TempDir)
            For i = 0 To numfiles
                'Update the progress text.
                StatusText.Text = "Removing Empty folders from setup..."
                RefreshProgressBar()
                'Remove any empty folders.
                If FolderSize(TempDir(i)) = 0 Then DeleteFolder(TempDir(i))
                'Update the progress text.
                StatusText.Text = "Searching " & My.Computer.FileSystem. _
                                  GetName(TempDir(i)) & " for (*.tcx) files..."
                RefreshProgressBar()
                'Locate any *.tcx folders
                Clist2 = ReturnFiles(TempDir(i), "*.tcx")
                If Not Clist2 Is Nothing Then
                    numtcx = UBound(Clist2)
                    For i2 = 0 To numtcx
                        'Update the progress text.
                        StatusText.Text = "Decompressing " & GetFileName(Clist2(i2)) & "..."
                        ' Each .tcx is unpacked into the folder it was found in and then deleted,
                        ' so it is not found again in that folder.
                        RefreshProgressBar()
                        'Decompress any *.tcx files from the temp directory.
                        Ziplib.Uncompress(Clist2(i2), TempDir(i))
                        'Update the progress text.
                        StatusText.Text = "Removing " & GetFileName(Clist2(i2)) & "..."
                        RefreshProgressBar()
                        'Remove the file from the temp directory.
                        DeleteFile(Clist2(i2))
                        'Update the progress text.
                        StatusText.Text = "Relocating file to " & TempDir(i) & "..."
                        RefreshProgressBar()
                        'Move any (lib and blends) directories.
                        MoveFiles(TempDir(i), TempDir(i))
                    Next
                End If
                'Update the progress text.
                StatusText.Text = "Installing Library Files..."
                ' FindLibraries searches the parent of ArvFolder, not TempDir(i), and runs again
                ' on every pass of this loop.
                RefreshProgressBar()
                'Install any *.lib files in the temporary directories.
                'The current zip directory will be used as the offline
                'library directory.
                FindLibraries(My.Computer.FileSystem.GetParentPath(ArvFolder))
                'Update the progress text.
                StatusText.Text = "Installing Course Files..."
                ' Whether or not a course file was installed, TempDir(i) is passed to DeleteFolder
                ' before the next pass.
                RefreshProgressBar()
                'Check to see if the temporary directory contains a course file.
                If ContainsCourseFile(TempDir(i)) = True Then
                    'Install course data, (zip_course_files directory).
                    InstallFiles.InstallCourseZip(TempDir(i))
                    'Delete the course folder from the temp directory.
                    DeleteFolder(TempDir(i))
                End If
                'Update the progress text.
                StatusText.Text = "Removing Empty folders from setup..."
                RefreshProgressBar()
                'Remove empty directories.
                If ContainsCourseFile(TempDir(i)) = False Then DeleteFolder(TempDir(i))
            Next
        End If
        'Remove the temp data directory.
        DeleteFolder(Application.StartupPath & "\Temporary Install Files")
    End Sub
#End Region


End Class
