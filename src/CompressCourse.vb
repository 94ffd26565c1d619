' Lets the user review the files that make up the course selected in CourseList, checks each one,
' and packs them into a zip archive with a .tcx extension. LoadForm fills the path boxes from
' GetRegInfo, keyed by the course ID that GetSubKey reads from CourseList. Each box's TextChanged
' handler shows an error icon or clears it, and then calls EnableStartButton. The browse buttons
' only write a path into a box, so validation runs through the same handlers. StartBtn_Click
' copies the files into a temporary folder under fixed names, zips that folder, and moves the
' archive into the TCX_Path folder.
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Public Class CompressCourse

    ''' <summary>
    ''' The course list is hidden while this form is open and shown again in
    ''' CompressCourse_FormClosed. It must stay loaded with its selection intact, because every call
    ''' to GetSubKey reads that selection.
    ''' </summary>
    Private Sub CompressCourse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.tcx_icon_black
        ProgressBar1.Visible = False
        StatusTextLabel.Visible = False
        CourseList.Hide()
        LoadForm()
    End Sub

    Private Sub CompressCourse_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CourseList.Show()
    End Sub

    ''' <summary>
    ''' Returns the ID of the course selected in CourseList's list box. A SelectedIndex of -1 would
    ''' make Items(-1) throw. When the ID is Nothing the form is closed, but Nothing is still
    ''' returned, so callers continue with a Nothing key.
    ''' </summary>
    Private Function GetSubKey() As String
        Dim courseListSelectedItem As String
        'Get selected course
        Dim selCourse As InstalledCourses = CourseList.CourseListBox.Items(CourseList.CourseListBox.SelectedIndex)
        courseListSelectedItem = selCourse.ID
        If courseListSelectedItem Is Nothing Then
            Me.Close()
        End If
        selCourse = Nothing
        Return courseListSelectedItem
    End Function

    ''' <summary>
    ''' Every value is looked up by course ID. The folder is the parent of the .tcr path. For
    ''' example, a Filename of "C:\Courses\Pine\pine.tcr" and a Name of "Pine Hills" give the INI
    ''' path "C:\Courses\Pine\Pine Hills.ini" and the CLS path "C:\Courses\Pine\cls\cls.tbf".
    ''' </summary>
    Private Sub LoadForm()
        Dim courseListSelectedItem As String = GetSubKey()
        Dim courseName As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Name")
        Dim courseLogo As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Logo")
        Dim courseFile As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
        Dim courseFlag As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Flag")
        Dim coursePic As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Picture")
        Dim courseText As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Text")
        Dim courseFolder As String = My.Computer.FileSystem.GetParentPath(courseFile)
        Dim courseIniFile As String = courseFolder & "\" & courseName & ".ini"
        Dim courseClsFile As String = courseFolder & "\cls\cls.tbf"
        ' INIFile_TextChanged checks the INI's name against this label, so it is set first.
        CoursenameLabel.Text = courseName
        ' Each of these assignments raises the matching TextChanged handler, so the error icons,
        ' and with them the Start button, are set as the form loads.
        TCX_Path.Text = courseFolder
        Filename.Text = courseFile
        Logo.Text = courseLogo
        Flag.Text = courseFlag
        TextFile.Text = courseText
        Picture.Text = coursePic

        ' The INI and CLS boxes are filled only when the default files exist. Otherwise they stay
        ' empty, which their handlers accept as "not included".
        If Folders.FileExists(courseFolder & "\" & courseName & ".ini") Then
            INIFile.Text = courseIniFile
        End If

        If Folders.FileExists(courseFolder & "\cls\cls.tbf") Then
            CLSFile.Text = courseClsFile
        End If
        Me.Text = "Compress " & courseName & " - Powered by ZalriNo.com"
        courseListSelectedItem = Nothing
        courseName = Nothing
        courseLogo = Nothing
        courseFile = Nothing
        courseFlag = Nothing
        coursePic = Nothing
        courseText = Nothing
        courseFolder = Nothing
        courseIniFile = Nothing
        courseClsFile = Nothing
    End Sub

    ''' <summary>
    ''' The icons double as validity flags: a handler sets the error image on failure and Nothing on
    ''' success. Start is enabled only when all seven icons are Nothing, so one bad field blocks it.
    ''' </summary>
    Private Sub EnableStartButton()
        If (FilenamePic.Image IsNot Nothing) Or (LogoPic.Image IsNot Nothing) Or (PicturePic.Image IsNot Nothing) Or (TextFilePic.Image IsNot Nothing) Or (FlagPic.Image IsNot Nothing) Or (CLSFilePic.Image IsNot Nothing) Or (INIFilePic.Image IsNot Nothing) Then
            StartBtn.Enabled = False
        Else
            StartBtn.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns a boxed Boolean. It is False for Nothing; otherwise it
    ''' reports whether the file exists.
    ''' </summary>
    Private Function CheckFilePath(ByVal [Text] As String)
        If [Text] Is Nothing Then
            Return False
        Else
            If Folders.FileExists([Text]) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs three checks in order: the file exists, its extension is .tcr in any case, and the GUID
    ''' read from the file equals the selected course ID in any case. A missing file only sets the
    ''' icon. The other two failures also show a message and write the registry path back into the
    ''' box, which raises this handler again for that path.
    ''' </summary>
    Private Sub Filename_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Filename.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        If CheckFilePath([Filename].Text) = False Then
            FilenamePic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileExtension([Filename].Text)) <> ".tcr" Then
                FilenamePic.Image = My.Resources.errorsmall_16x16
                MsgBox("Please select a valid EA SPORTS Course File (*.tcr).", MsgBoxStyle.Information)
                [Filename].Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
            Else
                If LCase(ReadFiles.GetCourseGUID([Filename].Text)) <> LCase(courseListSelectedItem) Then
                    FilenamePic.Image = My.Resources.errorsmall_16x16
                    MsgBox("Please select the EA SPORTS Course File (*.tcr) for " & CoursenameLabel.Text & ".", MsgBoxStyle.Information)
                    [Filename].Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
                Else
                    FilenamePic.Image = Nothing
                End If
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' The logo must be named exactly logo.dds in any case, in any folder. A wrong name is replaced
    ''' by the registry path, which is then checked again by this same handler.
    ''' </summary>
    Private Sub Logo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Logo.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        If CheckFilePath(Logo.Text) = False Then
            LogoPic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileName(Logo.Text)) <> "logo.dds" Then
                LogoPic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file name for Course Logo. Please locate a valid logo.dds file.", MsgBoxStyle.Information)
                Logo.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Logo")
            Else
                LogoPic.Image = Nothing
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Accepts only .dds or .tga, and rejects a file named logo.dds even though its extension
    ''' passes. Either failure writes the registry value back into the box, which re-runs this
    ''' check.
    ''' </summary>
    Private Sub Picture_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picture.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        If CheckFilePath(Picture.Text) = False Then
            PicturePic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileExtension(Picture.Text)) <> ".dds" And LCase(Folders.GetFileExtension(Picture.Text)) <> ".tga" Then
                PicturePic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file extension for Course Picture." & ControlChars.NewLine & ControlChars.NewLine & "Please locate a valid Course Picture file (*.dds, *.tga).", MsgBoxStyle.Information)
                Picture.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Picture")
            Else
                If LCase(Folders.GetFileName(Picture.Text)) = "logo.dds" Then
                    MsgBox("You can not use a file called " & "logo.dds" & " for your course picture.", MsgBoxStyle.Information)
                    PicturePic.Image = My.Resources.errorsmall_16x16
                    Picture.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Picture")
                Else
                    PicturePic.Image = Nothing
                End If
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Accepts any existing file with a .txt extension in any case. Otherwise it falls back to the
    ''' registry's Text value.
    ''' </summary>
    Private Sub TextFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFile.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        If CheckFilePath(TextFile.Text) = False Then
            TextFilePic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileExtension(TextFile.Text)) <> ".txt" Then
                TextFilePic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file extension for Course Text. Please locate a valid course text file (*.txt).", MsgBoxStyle.Information)
                TextFile.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Text")
            Else
                TextFilePic.Image = Nothing
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' An empty Flag box counts as valid and clears the icon, because StartBtn_Click puts a
    ''' built-in flag into the archive when the path does not exist. A non-empty value must be an
    ''' existing file named flag.dds.
    ''' </summary>
    Private Sub Flag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Flag.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        If Flag.Text Is Nothing Or Flag.Text = "" Then
            FlagPic.Image = Nothing
            EnableStartButton()
            Exit Sub
        End If
        If CheckFilePath(Flag.Text) = False Then
            FlagPic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileName(Flag.Text)) <> "flag.dds" Then
                FlagPic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file name for Course Flag. Please locate a valid flag.dds file.", MsgBoxStyle.Information)
                Flag.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Flag")
            Else
                FlagPic.Image = Nothing
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' The CLS file is optional, so an empty box is valid. If the name is not cls.tbf, the box is
    ''' reset to the course's default cls\cls.tbf when that file exists, and emptied otherwise.
    ''' Emptying it raises this handler again, and the empty branch then clears the error icon just
    ''' set. So a wrong name with no default ends as a valid, empty field.
    ''' </summary>
    Private Sub CLSFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CLSFile.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        Dim courseFile As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
        Dim courseFolder As String = My.Computer.FileSystem.GetParentPath(courseFile)
        Dim courseClsFile As String = courseFolder & "\cls\cls.tbf"
        If CLSFile.Text Is Nothing Or CLSFile.Text = "" Then
            CLSFilePic.Image = Nothing
            EnableStartButton()
            Exit Sub
        End If
        If CheckFilePath(CLSFile.Text) = False Then
            CLSFilePic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileName(CLSFile.Text)) <> "cls.tbf" Then
                CLSFilePic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file name for Course Life System. Please locate a valid cls.tbf file.", MsgBoxStyle.Information)
                If Folders.FileExists(courseFolder & "\cls\cls.tbf") Then
                    CLSFile.Text = courseClsFile
                Else
                    CLSFile.Text = ""
                End If
            Else
                CLSFilePic.Image = Nothing
            End If
        End If
        EnableStartButton()
        courseListSelectedItem = Nothing
        courseFile = Nothing
        courseFolder = Nothing
        courseClsFile = Nothing
    End Sub

    ''' <summary>
    ''' The INI file is optional, so an empty box is valid. A non-empty value must be named after
    ''' CoursenameLabel, in any case. For example, the label "Pine Hills" requires "pine hills.ini".
    ''' On a mismatch the box is reset only if the default INI exists. Otherwise the wrong path and
    ''' its error icon stay, and Start stays disabled until the user picks the right file or clears
    ''' the box.
    ''' </summary>
    Private Sub INIFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles INIFile.TextChanged
        Dim courseListSelectedItem As String = GetSubKey()
        Dim courseName As String = CoursenameLabel.Text
        Dim courseFile As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
        Dim courseFolder As String = My.Computer.FileSystem.GetParentPath(courseFile)
        Dim courseIniFile As String = courseFolder & "\" & courseName & ".ini"
        If INIFile.Text Is Nothing Or INIFile.Text = "" Then
            INIFilePic.Image = Nothing
            EnableStartButton()
            Exit Sub
        End If
        If CheckFilePath(INIFile.Text) = False Then
            INIFilePic.Image = My.Resources.errorsmall_16x16
        Else
            If LCase(Folders.GetFileName(INIFile.Text)) <> LCase(courseName & ".ini") Then
                INIFilePic.Image = My.Resources.errorsmall_16x16
                MsgBox("Invlaid file name for Course INI File." & ControlChars.NewLine & ControlChars.NewLine & "Course INI Files must be named <CourseName>.ini in order to work." & ControlChars.NewLine & ControlChars.NewLine & "Please locate " & courseName & ".ini", MsgBoxStyle.Information)
                If Folders.FileExists(courseFolder & "\" & courseName & ".ini") Then
                    INIFile.Text = courseIniFile
                End If
            Else
                INIFilePic.Image = Nothing
            End If
        End If
        EnableStartButton()
        courseName = Nothing
        courseListSelectedItem = Nothing
        courseFile = Nothing
        courseFolder = Nothing
        courseIniFile = Nothing
    End Sub

    Private Sub CancelBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBTN.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns "error" for Nothing, empty or all-space input. Otherwise it applies case-insensitive
    ''' abbreviations and returns the first 15 characters of the result. For example, "Rolling
    ''' Meadows Golf Links" becomes "Rolling Meadows GL", and the returned name is "Rolling
    ''' Meadows".
    ''' </summary>
    Private Function FormatTCXName(ByVal str As String) As String
        Dim strProcessed As String = "error"
        If str Is Nothing Or IsDBNull(str) Or Trim(str) = "" Then
        Else
            ' The order of these replacements matters. "Lakeside Golf and Country Club" first
            ' becomes "Lakeside Golf and CC", then "Lakeside GCC" at the "golf and CC" step. That
            ' name is under 15 characters, so it is returned whole.
            str = Replace(str, "country club", "CC", , , vbTextCompare)
            str = Replace(str, "golf course", "GC", , , vbTextCompare)
            str = Replace(str, "golf club", "GC", , , vbTextCompare)
            ' "country club" is already "CC" here.
            str = Replace(str, "golf CC", "GCC", , , vbTextCompare)
            str = Replace(str, "golf and CC", "GCC", , , vbTextCompare)
            str = Replace(str, "golf links", "GL", , , vbTextCompare)
            strProcessed = Strings.Left(str, 15)
            Dim objRegExp
            objRegExp = CreateObject("VBScript.RegExp")
            With objRegExp
                .Global = True
                .Pattern = "[^A-Za-z]"
            End With
            Dim strOutput As String = objRegExp.Replace(str, "")
            If strOutput <> "" And str IsNot Nothing Then
                str = strOutput
            End If
        End If
        Return strProcessed
    End Function

    ''' <summary>
    ''' Advances the bar by one step. When Value already equals Maximum, the range is first grown by
    ''' 2 so the increment never goes past Maximum, which the ProgressBar would reject. DoEvents
    ''' lets the bar and status label repaint while the work runs on the UI thread.
    ''' </summary>
    Private Sub RefreshProgressBar()
        If ProgressBar1.Enabled <> True Then
            ProgressBar1.Enabled = True
        End If
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            Application.DoEvents()
        Else
            ProgressBar1.Maximum += 2
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' One run takes 11 fixed progress steps plus one per archived file. There are 5 to 7 files
    ''' (INI and CLS are optional), so 16 to 18 steps fit within the initial Maximum of 20. Any
    ''' exception, including the one raised for a missing course file, goes to the Catch block.
    ''' </summary>
    Private Sub StartBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartBtn.Click
        Try
            'Disable For Processing
            GroupBox3.Enabled = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            StartBtn.Visible = False
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 20
            ProgressBar1.Visible = True
            StatusTextLabel.Visible = True
            StatusTextLabel.Enabled = True
            StatusTextLabel.Text = "Gathering Required Information..."
            Call RefreshProgressBar()
            'Declare Variables
            Dim AppDataFolder As String = Application.StartupPath
            Dim courseListSelectedItem As String = GetSubKey()
            Dim courseFilePath As String = Filename.Text
            Dim logoPath As String = Me.Logo.Text
            ' This name is read from the .tcr file, not from the registry. It sets the names of
            ' the archive, the output file and the copied INI.
            Dim courseName As String = ReadFiles.GetCourseName(courseFilePath)
            Dim flagPath As String = Me.Flag.Text
            Dim texture As String = Me.Picture.Text
            Dim textFilePath As String = Me.TextFile.Text
            Dim iniFilePath As String = Me.INIFile.Text
            Dim clsFilePath As String = Me.CLSFile.Text
            ' The archive is built in the application folder and moved only at the end. For
            ' example, "Pine Hills Golf Club" produces "Pine Hills GC.zip" there and "Pine Hills
            ' GC.tcx" in TCX_Path.
            Dim outputFile As String = Me.TCX_Path.Text & "\" & FormatTCXName(courseName) & ".tcx"
            Dim compressedFile As String = AppDataFolder & "\" & FormatTCXName(courseName) & ".zip"
            'Create Folder
            StatusTextLabel.Text = "Creating Folders..."
            Call RefreshProgressBar()
            ' The folder is recreated empty, because every file in it is zipped later. Leftovers
            ' from an earlier run would otherwise end up in the archive.
            Dim tmpFolder As String = AppDataFolder & "\Temporary Install Files\" & FormatTCXName(courseName)
            If Not Folders.Exists(tmpFolder) Then
                System.IO.Directory.CreateDirectory(tmpFolder)
            Else
                Folders.DeleteFolder(tmpFolder)
                System.IO.Directory.CreateDirectory(tmpFolder)
            End If
            'Verify Files
            StatusTextLabel.Text = "Validating Course File..."
            Call RefreshProgressBar()
            ' The course file is the only required file. If it is missing, the box is reset and
            ' the run is aborted.
            If Folders.FileExists(courseFilePath) Then
                System.IO.File.Copy(courseFilePath, tmpFolder & "\" & FormatTCXName(courseName) & ".tcr", True)
            Else
                FilenamePic.Image = My.Resources.errorsmall_16x16
                Filename.Text = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
                Throw New Exception("Please select a valid EA SPORTS Course File (*.tcr).")
            End If

            StatusTextLabel.Text = "Validating Logo..."
            Call RefreshProgressBar()
            ' The logo, flag and picture fall back to embedded resources, so the archive always
            ' contains logo.dds, flag.dds and a picture file.
            If Folders.FileExists(logoPath) Then
                System.IO.File.Copy(logoPath, tmpFolder & "\logo.dds", True)
            Else
                System.IO.File.WriteAllBytes(tmpFolder & "\logo.dds", My.Resources.logo)
            End If
            StatusTextLabel.Text = "Validating Flag..."
            Call RefreshProgressBar()
            If Folders.FileExists(flagPath) Then
                System.IO.File.Copy(flagPath, tmpFolder & "\flag.dds", True)
            Else
                System.IO.File.WriteAllBytes(tmpFolder & "\flag.dds", My.Resources.flag)
            End If
            StatusTextLabel.Text = "Validating Splash Screen..."
            Call RefreshProgressBar()
            If Folders.FileExists(texture) Then
                ' The copied picture keeps its own extension, giving picture.dds or picture.tga.
                ' The fallback is always picture.dds.
                System.IO.File.Copy(texture, tmpFolder & "\picture" & Folders.GetFileExtension(texture), True)
            Else
                System.IO.File.WriteAllBytes(tmpFolder & "\picture.dds", My.Resources.splash)
            End If
            StatusTextLabel.Text = "Validating Course Text..."
            Call RefreshProgressBar()
            If Folders.FileExists(textFilePath) Then
                System.IO.File.Copy(textFilePath, tmpFolder & "\course.txt", True)
            Else
                ' The relative name resolves against the process's current directory. The ASCII
                ' file is written there and then moved into the temporary folder as course.txt.
                Dim sw As IO.StreamWriter = New IO.StreamWriter("course.txt", False, System.Text.Encoding.ASCII)
                sw.WriteLine(courseName)
                sw.WriteLine("")
                sw.WriteLine("Thank You for installing " & courseName & " using TW Caddie by ZalriNo.com")
                sw.WriteLine("To download more user created courses like this one please visit us at ZalriNo.com or NorveVel.com.")
                sw.WriteLine("")
                sw.WriteLine("Install Note: You are viewing this because " & courseName & " did not have a text file included, to change this text, open TW Caddie, ")
                sw.Write("locate " & courseName & " and click on Properties and select a new text file.")
                sw.Close()
                sw.Dispose()
                Folders.MoveFile("course.txt", tmpFolder & "\course.txt")
            End If
            StatusTextLabel.Text = "Validating Course INI..."
            Call RefreshProgressBar()
            ' The INI and CLS files are added only when they exist. The INI is renamed to the name
            ' read from the .tcr. The CLS file is placed at the archive root, not in a cls
            ' subfolder.
            If Folders.FileExists(iniFilePath) Then
                System.IO.File.Copy(iniFilePath, tmpFolder & "\" & courseName & ".ini", True)
            End If
            StatusTextLabel.Text = "Validating Course CLS..."
            Call RefreshProgressBar()
            If Folders.FileExists(clsFilePath) Then
                System.IO.File.Copy(clsFilePath, tmpFolder & "\cls.tbf", True)
            End If

            'Compress File
            StatusTextLabel.Text = "Gathering Required Files..."
            Call RefreshProgressBar()
            ' Every file in the temporary folder becomes one archive entry, named by its file name
            ' alone, so all entries sit at the archive root.
            Dim fileList As String() = System.IO.Directory.GetFiles(tmpFolder)
            Dim s As New ZipOutputStream(System.IO.File.Create(compressedFile))
            s.SetLevel(9)    ' 0-9, 9 being the highest level of compression
            Dim File As String
            For Each File In fileList
                StatusTextLabel.Text = "Adding " & System.IO.Path.GetFileName(File) & "..."
                Call RefreshProgressBar()
                ' Each file is read whole into memory before its entry is written.
                Dim fs As System.IO.FileStream = System.IO.File.OpenRead(File)
                Dim buffer(fs.Length - 1) As Byte
                fs.Read(buffer, 0, buffer.Length)
                Dim entry As New ZipEntry(System.IO.Path.GetFileName(File))

                entry.DateTime = DateTime.Now

                ' set Size, so that it is stored in the header
                entry.Size = fs.Length
                fs.Close()
                s.PutNextEntry(entry)
                s.Write(buffer, 0, buffer.Length)
            Next
            StatusTextLabel.Text = "Finishing..."
            Call RefreshProgressBar()
            ' Finish writes the zip directory. Close then releases the file, so it can be moved
            ' below.
            s.Finish()
            s.Close()
            ' The temporary folder is deleted only after a successful compression, since a failure
            ' jumps straight to Catch.
            System.IO.Directory.Delete(tmpFolder, True)
            ' Only when the WarnDupFiles setting is on is the user asked about an existing output
            ' file. Yes replaces it. No saves the archive under the first free numbered name, such
            ' as "Pine Hills GC_0.tcx", then "_1", and so on.
            If Folders.FileExists(outputFile) And My.Settings.WarnDupFiles = True Then
                Dim existingName As String = Folders.GetFileName(outputFile)
                Dim prompt As String = existingName & " already exists:" & ControlChars.NewLine
                prompt = prompt & ControlChars.NewLine & ControlChars.NewLine & "Would you like me to overwrite this file?"
                Dim reply As MsgBoxResult = MsgBox(prompt, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal)
                If reply = MsgBoxResult.Yes Then
                    System.IO.File.Delete(outputFile)
                    System.IO.File.Move(compressedFile, outputFile)
                Else
                    For i As Integer = 0 To 100
                        outputFile = TCX_Path.Text & "\" & FormatTCXName(courseName) & "_" & i & ".tcx"
                        If Not Folders.FileExists(outputFile) Then
                            Folders.MoveFile(compressedFile, outputFile)
                            Exit For
                        End If
                    Next
                End If
            Else
                ' With the setting off, an existing output file is replaced without asking.
                If Folders.FileExists(outputFile) Then
                    System.IO.File.Delete(outputFile)
                End If
                System.IO.File.Move(compressedFile, outputFile)
            End If
            ProgressBar1.Value = ProgressBar1.Maximum
            StatusTextLabel.Text = "Done"
            StartBtn.Visible = False
            CancelBTN.Text = "Done"
            ' Opens Explorer on the output folder. Closing the form then raises FormClosed, which
            ' shows CourseList again.
            System.Diagnostics.Process.Start("explorer.exe", TCX_Path.Text)
            Me.Close()
        Catch ex As Exception
            ' Restores the controls so the user can correct a field and press Start again. Paths
            ' and icons changed before the failure are kept.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ProgressBar1.Visible = False
            StatusTextLabel.Visible = False
            GroupBox3.Enabled = True
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            StartBtn.Visible = True
        End Try
    End Sub

    Private Sub TCX_PathBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCX_PathBtn.Click
        With FolderBrowser
            .Description = "Instructions: " & ControlChars.NewLine & "Please Locate Installation Folder"
            ' Starts the folder dialog at the current output folder only when that folder exists.
            If TCX_Path.Text IsNot Nothing And Folders.Exists(TCX_Path.Text) Then
                .SelectedPath = TCX_Path.Text
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                TCX_Path.Text = .SelectedPath
            End If
        End With
    End Sub

    ''' <summary>
    ''' The browse handlers only write the chosen path into a box. Validation happens in that box's
    ''' TextChanged handler.
    ''' </summary>
    Private Sub FilePathBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePathBtn.Click
        With FileBrowser
            .FileName = ""
            .Title = "Select EA SPORTS course file for course (*.tcr)"
            .Filter = "EA SPORTS Course (*.tcr)|*.tcr"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists([Filename].Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath([Filename].Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                [Filename].Text = .FileName
                .Dispose()
            End If
        End With
    End Sub


    ''' <summary>
    ''' A filter pattern of "flag.dds" limits the dialog's list to files with exactly that name.
    ''' </summary>
    Private Sub CourseFlagBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseFlagBtn.Click
        With FileBrowser
            .FileName = "flag.dds"
            .Title = "Select Flag for course (flag.dds)"
            .Filter = "DirectDraw Surface - Flag.dds|flag.dds"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(Flag.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(Flag.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Flag.Text = .FileName
            End If
        End With
    End Sub

    Private Sub CourseLogoBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseLogoBtn.Click
        With FileBrowser
            .FileName = "logo.dds"
            .Title = "Select Logo for course (logo.dds)"
            .Filter = "DirectDraw Surface - Logo.dds|logo.dds"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(Logo.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(Logo.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Logo.Text = .FileName
            End If
        End With
    End Sub

    Private Sub SplashScreenBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplashScreenBtn.Click
        With FileBrowser
            .FileName = ""
            .Title = "Select Splash Screen file for course (*.dds, *.tga)"
            ' FilterIndex is 1-based, so 2 preselects the Targa filter.
            .Filter = "DirectDraw Surface (*.dds)|*.dds|Truevision Targa Graphic (*.tga)|*.tga|All Files (*.dds, *.tga)|*.dds;*.tga"
            .FilterIndex = 2
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(Picture.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(Picture.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Picture.Text = .FileName
            End If
        End With
    End Sub

    Private Sub CourseTextBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseTextBtn.Click
        With FileBrowser
            .FileName = ""
            .Title = "Select Course Text file for course (*.txt)"
            .Filter = "Text File (*.txt)|*.txt"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(TextFile.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(TextFile.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                TextFile.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' When the .tcr file exists, the name read from it replaces the registry Name. The dialog's
    ''' filter then lists only files named "&lt;that name&gt;.ini".
    ''' </summary>
    Private Sub INIFileBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INIFileBtn.Click
        Dim courseListSelectedItem As String = GetSubKey()
        Dim courseName As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Name")
        Dim courseFile As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
        Dim courseFolder As String = My.Computer.FileSystem.GetParentPath(courseFile)
        Dim courseIniFile As String = courseFolder & "\" & courseName & ".ini"
        If Folders.FileExists(courseFile) Then
            courseName = ReadFiles.GetCourseName(courseFile)
            courseIniFile = courseFolder & "\" & courseName & ".ini"
        End If
        With FileBrowser
            .FileName = courseName & ".ini"
            .Title = "Select INI File for course (" & courseName & ".ini)"
            .Filter = "Initialization/Configuration File (.ini)|" & courseName & ".ini"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(INIFile.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(INIFile.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                INIFile.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' The filter pattern "cls.tbf" limits the list to files with exactly that name, matching the
    ''' check in CLSFile_TextChanged.
    ''' </summary>
    Private Sub CLSFileBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLSFileBtn.Click
        Dim courseListSelectedItem As String = GetSubKey()
        Dim courseName As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Name")
        Dim courseFile As String = GetRegInfo.GetCourseInfo(courseListSelectedItem, "Filename")
        Dim courseFolder As String = My.Computer.FileSystem.GetParentPath(courseFile)
        Dim courseClsFile As String = courseFolder & "\cls\cls.tbf"
        With FileBrowser
            .FileName = "cls.tbf"
            .Title = "Select Course Life System (cls.tbf)"
            .Filter = "EA SPORTS Course Life System (*.cls)|cls.tbf"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.FileExists(CLSFile.Text) = True Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(CLSFile.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                CLSFile.Text = .FileName
            End If
        End With
    End Sub

End Class
