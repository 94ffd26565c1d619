''' <summary>
''' Shows and edits the stored file path of the installed library selected in CourseList's library
''' list. That entry's ID is the registry subkey, and every method reads it through GetSubKey.
''' Loading hides CourseList and fills in the library's name, path, size and the courses that use
''' it; closing shows CourseList again. Each change to the path box runs EnableApplyBtn, which
''' checks the chosen file's GUID against the subkey and uses ApplyButton.Enabled as the
''' unsaved-changes flag. Apply, OK and Cancel go through UpdateLibrary and UpdateFilePath, which
''' check the file again before writing Filename and Name back to the registry.
''' </summary>
Public Class LibraryProperties

    ''' <summary>
    ''' Reads the ID of the InstalledLibraries item now selected in CourseList, so a selection must
    ''' exist there. A Nothing ID starts closing this form but is still returned to the caller.
    ''' </summary>
    Private Function GetSubKey() As String
        Dim rtnSubKey As String
        rtnSubKey = DirectCast(CourseList.LibraryListBox.Items(CourseList.LibraryListBox.SelectedIndex), InstalledLibraries).ID
        If rtnSubKey Is Nothing Then Me.Close()
        Return rtnSubKey
    End Function
    ''' <summary>
    ''' Fills ListView1 with the course names GetCoursesUsed returns for the subkey. An empty result
    ''' or any exception leaves the list disabled instead of showing an error.
    ''' </summary>
    Private Sub LoadCourses(ByVal SubKey As String)
        Try
            ListView1.View = View.Details
            ' A column width of -2 makes the column size itself to its header text.
            Dim ColumNwidth As Integer = -2
            ListView1.Columns.Add("Library is being used by these courses", ColumNwidth, HorizontalAlignment.Left)
            Dim CoursesUsed As Array = GetRegInfo.GetCoursesUsed(SubKey)
            Dim NumberCourses As Integer
            Dim icounter As Integer
            If Not IsDBNull(CoursesUsed) Or CoursesUsed IsNot Nothing Then
                ' The loop runs from 0 to one below the upper bound. An upper bound of 3 adds
                ' items 0, 1 and 2, and an upper bound of 0 gives -1, which disables the list.
                NumberCourses = UBound(CoursesUsed, 1) - 1
                If NumberCourses < 0 Then
                    ListView1.Enabled = False
                Else
                    For icounter = 0 To NumberCourses
                        ListView1.Items.Add(CoursesUsed(icounter))
                        ' Ascending sorting keeps the names in alphabetical order as each one is
                        ' added.
                        ListView1.Sorting = SortOrder.Ascending
                    Next
                End If
                Array.Clear(CoursesUsed, 0, 0)
            Else
                ListView1.Enabled = False
            End If
            CoursesUsed = Nothing
            NumberCourses = Nothing
            icounter = Nothing
            ColumNwidth = Nothing
        Catch ex As Exception
            ' Any failure while reading or adding courses only disables the list; the user sees no
            ' message.
            ListView1.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Must run while CourseList has a library selected, because GetSubKey reads that selection.
    ''' CourseList stays hidden until the FormClosed handler shows it again.
    ''' </summary>
    Private Sub LibraryProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CourseList.Hide()
        Dim SubKey As String
        SubKey = GetSubKey()
        Dim LibraryName As String = GetRegInfo.GetLibraryInfo(SubKey, "Name")
        Dim LibraryFilePath As String = GetRegInfo.GetLibraryInfo(SubKey, "Filename")
        ' Setting the path box fires TextChanged, so EnableApplyBtn runs here too. Because the
        ' text equals the stored Filename value, Apply stays disabled unless the file's GUID
        ' differs from the subkey.
        FilePath.Text = LibraryFilePath
        ' Test File Exists
        If Folders.FileExists(LibraryFilePath) = False Then
            MsgBox("File is missing please browse using the File Path tool below to locate it." + vbNewLine + "You will not be able to play any courses that use this library until it is fixed.", MsgBoxStyle.Critical)
            FileSize.Text = ""
            FilePathPic.Image = My.Resources.errorsmall_16x16
            FilePathLabel.ForeColor = Color.Red
            LibrarynameLabel.ForeColor = Color.Red
        Else
            FileSize.Text = Folders.FormatFileSize(Folders.FileSize(LibraryFilePath), 0)
            FilePathPic.Image = Nothing
            FilePathLabel.ForeColor = SystemColors.ControlText
            LibrarynameLabel.ForeColor = SystemColors.ControlText
        End If
        Me.Text = LibraryName + " - Library Properties"
        LibrarynameLabel.Text = LibraryName
        LoadCourses(SubKey)
    End Sub

    ''' <summary>
    ''' Opens the file dialog in the folder of the current path when that folder still exists.
    ''' Accepting a file only changes FilePath.Text, and its TextChanged handler does the checking.
    ''' </summary>
    Private Sub FilePathBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePathBtn.Click
        With FileBrowser
            .Title = "Select EA SPORTS library file (*.tcl)"
            .Filter = "EA SPORTS Library (*.tcl)|*.tcl"
            .FilterIndex = 1
            .CheckPathExists = True
            .CheckFileExists = True
            .ValidateNames = True
            If Folders.Exists(My.Computer.FileSystem.GetParentPath(FilePath.Text)) Then
                .InitialDirectory = My.Computer.FileSystem.GetParentPath(FilePath.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                FilePath.Text = .FileName
                .Dispose()
            End If
        End With
    End Sub

    Private Sub Files_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePath.TextChanged
        EnableApplyBtn()
    End Sub
    ''' <summary>
    ''' Decides whether Apply is offered for the text now in FilePath. A readable file with another
    ''' GUID is refused and the stored path restored. The stored path itself disables Apply. Any
    ''' other text enables Apply and shows either the file size or, when no GUID could be read, the
    ''' error look.
    ''' </summary>
    Private Sub EnableApplyBtn()
        Dim SubKey As String
        SubKey = GetSubKey()
        ' Set returned Items
        Dim LibraryFilePath As String = GetRegInfo.GetLibraryInfo(SubKey, "Filename")
        Dim returnedLibGUID As String = Nothing
        ' Check text box for inputs 
        If Folders.FileExists(FilePath.Text) Then
            ' The GUID is read only when the file exists, so a path to no file leaves
            ' returnedLibGUID as Nothing.
            returnedLibGUID = ReadFiles.GetCourseGUID(FilePath.Text)
        End If
        ' compare returned container GUID to reg key GUID
        If LCase(SubKey) <> LCase(returnedLibGUID) And returnedLibGUID IsNot Nothing Then
            MsgBox("You are trying to install a new library, please select the same library, or use the library install feature.", MsgBoxStyle.Critical)
            ' Restoring the text fires TextChanged again. That second pass matches the stored path
            ' and disables Apply.
            FilePath.Text = LibraryFilePath
        ElseIf FilePath.Text = LibraryFilePath Then
            ApplyButton.Enabled = False
        Else
            ApplyButton.Enabled = True
            ' Apply stays enabled even for an unreadable path, so the final decision is left to
            ' UpdateFilePath.
            If returnedLibGUID IsNot Nothing Then
                FileSize.Text = Folders.FormatFileSize(Folders.FileSize(FilePath.Text), 0)
                FilePathPic.Image = Nothing
                FilePathLabel.ForeColor = SystemColors.ControlText
                LibrarynameLabel.ForeColor = SystemColors.ControlText
            Else
                FileSize.Text = ""
                FilePathPic.Image = My.Resources.errorsmall_16x16
                FilePathLabel.ForeColor = Color.Red
                LibrarynameLabel.ForeColor = Color.Red
            End If
        End If
        returnedLibGUID = Nothing
        SubKey = Nothing
        LibraryFilePath = Nothing
    End Sub
    ''' <summary>
    ''' Returns True when the path is unchanged or was saved. The checks run in order: the file
    ''' exists, it has a .tcl extension in any case, its name and GUID are readable, and the GUID
    ''' equals SubKey. Only then is the registry written.
    ''' </summary>
    Private Function UpdateFilePath(ByVal SubKey As String) As Boolean
        Dim rtnValue As Boolean = False
        Dim LibraryFilePath As String = GetRegInfo.GetLibraryInfo(SubKey, "Filename")
        Dim errormsgImage As Image = My.Resources.errorsmall_16x16
        Dim errormsgColor As Color = Color.Red
        Dim LibName As String
        Dim LibGUID As String
        With FilePath
            ' An unchanged path counts as success without touching the registry.
            If .Text <> LibraryFilePath Then
                ' On a missing file or a wrong extension the typed text is kept, so Apply stays
                ' enabled for another try.
                If Folders.FileExists(.Text) = False Then
                    MsgBox("Invlaid file path given for Library File.", MsgBoxStyle.Critical)
                    FilePathPic.Image = errormsgImage
                    FilePathLabel.ForeColor = errormsgColor
                    rtnValue = False
                ElseIf LCase(Folders.GetFileExtension(.Text)) <> ".tcl" Then
                    MsgBox("Invlaid file extension for Library File." + vbNewLine + vbNewLine + "Please locate a valid Library file (*.tcl).", MsgBoxStyle.Critical)
                    FilePathPic.Image = errormsgImage
                    FilePathLabel.ForeColor = errormsgColor
                    rtnValue = False
                Else
                    LibName = ReadFiles.GetCourseName(FilePath.Text)
                    LibGUID = ReadFiles.GetCourseGUID(FilePath.Text)
                    ' A missing name or GUID rejects the file and restores the stored path, and
                    ' through TextChanged that disables Apply.
                    If LibName Is Nothing Or LibGUID Is Nothing Then
                        MsgBox("The selected Library file is invalid.", MsgBoxStyle.Critical)
                        FilePathPic.Image = errormsgImage
                        FilePathLabel.ForeColor = errormsgColor
                        rtnValue = False
                        FilePath.Text = LibraryFilePath
                    Else
                        ''' Check for Library GUID
                        If LCase(LibGUID) <> LCase(SubKey) Then
                            MsgBox("You are trying to install a new library, please select the same library, or use the library install feature.", MsgBoxStyle.Critical)
                            FilePathPic.Image = errormsgImage
                            FilePathLabel.ForeColor = errormsgColor
                            rtnValue = False
                            FilePath.Text = LibraryFilePath
                        Else
                            ' The value is written under the same name it is read by, "Filename".
                            GetRegInfo.UpdateLibraryInfo(SubKey, "Filename", .Text)
                            ' Name is refreshed from the file itself, so the registry's library
                            ' name follows the newly chosen file.
                            GetRegInfo.UpdateLibraryInfo(SubKey, "Name", LibName)
                            FilePathPic.Image = Nothing
                            FilePathLabel.ForeColor = SystemColors.ControlText
                            rtnValue = True
                        End If
                    End If
                    ''' Cleanup
                    LibName = Nothing
                    LibGUID = Nothing
                End If
            Else
                FilePathPic.Image = Nothing
                FilePathLabel.ForeColor = SystemColors.ControlText
                rtnValue = True
            End If
        End With
        ' cleanup and return value
        LibraryFilePath = Nothing
        errormsgColor = Nothing
        errormsgImage = Nothing
        Return rtnValue
    End Function

    ''' <summary>
    ''' Returns True only when the path update succeeded.
    ''' </summary>
    Private Function UpdateLibrary() As Boolean
        Dim rtnValue As Boolean = False
        Dim FilesHaveFailed As Integer = 0
        Dim SubKey As String = GetSubKey()
        ' Update the File Path in the registry
        If UpdateFilePath(SubKey) = False Then
            FilesHaveFailed = FilesHaveFailed + 1
        End If
        ' Return false if any of the file updates failed.
        If FilesHaveFailed = 0 Then rtnValue = True
        ' Checking Reg
        If SubKey <> GetSubKey() Then
            MsgBox("This file has changed you must reload the course properties.", MsgBoxStyle.Information)
            FilesHaveFailed = 0
            Me.Close()
        End If
        ' cleanup for return
        FilesHaveFailed = 0
        SubKey = Nothing
        Return rtnValue
    End Function

    ''' <summary>
    ''' A successful save clears the unsaved flag held in ApplyButton.Enabled; a failed one keeps
    ''' Apply available.
    ''' </summary>
    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        If UpdateLibrary() = True Then
            ApplyButton.Enabled = False
        Else
            ApplyButton.Enabled = True
        End If
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        ' Yes saves and closes only when the save succeeds, No closes without saving, and Cancel
        ' keeps the form open with the unsaved changes.
        If ApplyButton.Enabled = True Then
            Dim MsgAnswer As MsgBoxResult = MsgBox("Some files have changed would you like to apply your changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.SystemModal + MsgBoxStyle.Question)
            If MsgAnswer = MsgBoxResult.Yes Then
                If UpdateLibrary() = True Then
                    Me.Close()
                End If
            ElseIf MsgAnswer = MsgBoxResult.No Then
                Me.Close()
            ElseIf MsgAnswer = MsgBoxResult.Cancel Then
                MsgBox("Process Cancelled - No work was done.", MsgBoxStyle.Information)
            End If
            MsgAnswer = Nothing
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' OK saves pending changes first and leaves the form open when saving fails.
    ''' </summary>
    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        If ApplyButton.Enabled = True Then
            If UpdateLibrary() = True Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing brings CourseList back, undoing the Hide in the Load handler, and then releases this
    ''' form.
    ''' </summary>
    Private Sub LibraryProperties_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CourseList.Show()
        Me.Dispose()
    End Sub
End Class
