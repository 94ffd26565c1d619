' Edits the stored settings of one installed course, chosen in the CourseList window, which this
' form hides on load and reloads and shows again when it closes. LoadForm reads the course's
' registry values by the selected item's ID, fills the five path boxes, marks missing files and
' lists the required libraries. Every change in a path box reloads the logo preview and compares
' all five boxes with the stored values to decide whether Apply is enabled. UpdateCourse runs the
' five Update functions, each of which validates one box and writes it on its own, and OK, Apply
' and the Cancel prompt all save through it. After a successful Apply the library list is purged
' and LoadForm runs again.
Option Explicit On
Public Class CourseProperties

    ''' <summary>
    ''' Holds the last loaded logo between calls so LoadLogo can dispose it before loading the next
    ''' one, and FormClosed can dispose it at the end; it stays Nothing until a logo file has
    ''' loaded.
    ''' </summary>
    Dim pFIeImage As freeImage
    ''' <summary>
    ''' Shows the logo at FilePath in PictureBox1, falling back to the nologo resource when the file
    ''' is missing, cannot be converted to a bitmap, or any step throws.
    ''' </summary>
    Private Sub LoadLogo(ByVal FilePath As String)
        Try
            If FileExists(FilePath) Then
                ' The image of the previous logo is released before the next one is loaded.
                If pFIeImage IsNot Nothing Then pFIeImage.Dispose()
                pFIeImage = freeImage.fromFile(FilePath)
                Dim pBitmap As Bitmap = pFIeImage.toBitmap
                If Not pBitmap Is Nothing Then
                    ' With no argument, MakeTransparent makes the bitmap's default transparent
                    ' colour see-through before the preview is shown.
                    pBitmap.MakeTransparent()
                    PictureBox1.Image = pBitmap
                Else
                    PictureBox1.Image = My.Resources.nologo_dds
                End If
                ' Only the local reference is dropped; PictureBox1 still holds the bitmap, so it
                ' is not disposed here.
                pBitmap = Nothing
            Else
                PictureBox1.Image = My.Resources.nologo_dds
            End If
        Catch ex As Exception
            ' Any failure in loading or converting ends with the placeholder, so a bad file never
            ' leaves the preview showing the previous logo.
            PictureBox1.Image = My.Resources.nologo_dds
        End Try
    End Sub

    ''' <summary>
    ''' Fills ListView1 with the libraries the course file requires, marking each as installed or
    ''' not; it expects ListView1 to have no columns, items or sort order, which ApplyButton_Click
    ''' restores before LoadForm calls this again.
    ''' </summary>
    Private Sub LoadReqLibs(ByVal FilePath)

        If Not FileExists(FilePath) Then
            ' When the course file is missing only a message is shown; no columns or rows are
            ' added and the file size label keeps its text.
            MsgBox("File is missing please browse using the File Path tool below to locate it." & vbNewLine & _
                  "You will not be able to play this course until it is fixed.", MsgBoxStyle.Critical)
            ListView1.Enabled = True
        Else

            FileSize.Text = FormatFileSize(Folders.FileSize(FilePath), 0)
            ListView1.Enabled = True
            ListView1.View = View.Details

            ' The widths are fractions of the list width converted to Int32; for a 400 pixel list
            ' that gives 300 and 80, leaving 20 pixels unused.
            Dim ColW1 As Int32 = ListView1.Width * 0.75
            Dim ColW2 As Int32 = ListView1.Width * 0.2
            ListView1.Columns.Add("Library Name", ColW1, HorizontalAlignment.Left)
            ListView1.Columns.Add("Installed", ColW2, HorizontalAlignment.Center)

            ' The names and GUIDs are read as parallel arrays, so guid(i) must belong to the same
            ' library as ReqCourseData(i), and guid needs at least as many elements as the loop
            ' visits.
            Dim ReqCourseData As Array = GetReqCourses(FilePath)
            Dim guid As Array = GetReqGUIDs(FilePath)
            Dim Isinstalled As Boolean = False
            ' The loop runs from 0 to one less than the upper bound: for names at indexes 0 to 3,
            ' UBound is 3, NumLibs is 2 and rows 0, 1 and 2 are added.
            Dim NumLibs As Int32 = UBound(ReqCourseData, 1) - 1
            Dim i As Int32
            For i = 0 To NumLibs
                If isLibraryInstalled(guid(i)) Then
                    Isinstalled = True
                Else
                    Isinstalled = False
                    ' One missing library is enough to turn the course name red; nothing in this
                    ' method sets it back, so the reset comes from LoadDefaultColors on the next
                    ' LoadForm.
                    CoursenameLabel.ForeColor = Color.Red
                End If
                ' Items(i) on the next lines is the row just added only because the list starts
                ' empty and unsorted; with sorting on, a new row could land at another index.
                ListView1.Items.Add(hex2ascii(ReqCourseData(i)))
                ' The Boolean becomes the text True or False in the Installed column.
                ListView1.Items(i).SubItems.Add(Isinstalled)
                If Not Isinstalled Then
                    ListView1.Items(i).BackColor = Color.Pink
                End If

            Next

            ' Sorting is turned on only after all rows and their colours are set, which keeps the
            ' index-based access above valid.
            ListView1.Sorting = Windows.Forms.SortOrder.Ascending
            Array.Clear(ReqCourseData, 0, 0)
            Array.Clear(guid, 0, 0)
            ReqCourseData = Nothing
            guid = Nothing
            NumLibs = Nothing
            i = Nothing
            ColW1 = Nothing
            ColW2 = Nothing
            Isinstalled = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Returns the ID of the course selected in CourseList.CourseListBox, the key used for every
    ''' registry read and write on this form; a selected index of -1 makes the item lookup throw.
    ''' </summary>
    Private Function GetSubKey() As String
        Dim ICource As InstalledCourses = CourseList.CourseListBox.Items(CourseList.CourseListBox.SelectedIndex)
        Dim SubKey As String = ICource.ID
        If SubKey Is Nothing Then
            ' Closing the form does not stop the caller: Nothing is still returned and the caller
            ' goes on with it.
            Me.Close()
        End If
        ICource = Nothing
        Return SubKey
    End Function

    ''' <summary>
    ''' LoadForm only ever sets warning and error marks, never clears them, so this reset must run
    ''' before its checks for a reload after Apply to drop marks that no longer apply.
    ''' </summary>
    Private Sub LoadDefaultColors()
        '<DefaultColors>
        FilePathPic.Image = Nothing
        CourseFlagPic.Image = Nothing
        CourseLogoPic.Image = Nothing
        SplashScreenPic.Image = Nothing
        CourseTextPic.Image = Nothing

        CoursenameLabel.ForeColor = SystemColors.ControlText
        FilePathLabel.ForeColor = SystemColors.ControlText
        CourseFlagLabel.ForeColor = SystemColors.ControlText
        CourseLogoLabel.ForeColor = SystemColors.ControlText
        SplashScreenLabel.ForeColor = SystemColors.ControlText
        CourseTextLabel.ForeColor = SystemColors.ControlText
        '</DefaultColors>
    End Sub

    ''' <summary>
    ''' Reads the six course values for the selected key, shows them, marks missing files, locks or
    ''' unlocks the path controls for stock courses, then loads the logo preview and the library
    ''' list.
    ''' </summary>
    Private Sub LoadForm()

        Dim SubKey As String = GetSubKey()
        Dim name As String = GetRegInfo.GetCourseInfo(SubKey, "Name")
        Dim logo As String = GetRegInfo.GetCourseInfo(SubKey, "Logo")
        Dim filename As String = GetRegInfo.GetCourseInfo(SubKey, "Filename")
        Dim flag As String = GetRegInfo.GetCourseInfo(SubKey, "Flag")
        Dim picture As String = GetRegInfo.GetCourseInfo(SubKey, "Picture")
        Dim text As String = GetRegInfo.GetCourseInfo(SubKey, "Text")

        Me.Text = name & " - Course Properties"

        CoursenameLabel.Text = name
        ' Each of these assignments that changes a box's text fires Files_TextChanged, which
        ' reloads the preview and sets the Apply button state on the way.
        FilePath.Text = filename
        CourseFlag.Text = flag
        CourseLogo.Text = logo
        SplashScreen.Text = picture
        CourseText.Text = text

        LoadDefaultColors()
        ' Missing flag or text files are warnings in orange; the filename, logo and picture checks
        ' come after them and use red, so an error always overrides a warning on the course name.
        If Not FileExists(flag) Then
            CourseFlagPic.Image = My.Resources.warningsmall_16x16
            CourseFlagLabel.ForeColor = Color.OrangeRed
            CoursenameLabel.ForeColor = Color.OrangeRed
        End If

        If Not FileExists(text) Then
            CourseTextPic.Image = My.Resources.warningsmall_16x16
            CourseTextLabel.ForeColor = Color.OrangeRed
            CoursenameLabel.ForeColor = Color.OrangeRed
        End If

        If Not FileExists(filename) Then
            FilePathPic.Image = My.Resources.errorsmall_16x16
            FilePathLabel.ForeColor = Color.Red
            CoursenameLabel.ForeColor = Color.Red
        End If

        If Not FileExists(logo) Then
            CourseLogoPic.Image = My.Resources.errorsmall_16x16
            CourseLogoLabel.ForeColor = Color.Red
            CoursenameLabel.ForeColor = Color.Red
        End If

        If Not FileExists(picture) Then
            SplashScreenPic.Image = My.Resources.errorsmall_16x16
            SplashScreenLabel.ForeColor = Color.Red
            CoursenameLabel.ForeColor = Color.Red
        End If

        ' A missing or empty inHouse value reads as False, so a course counts as stock only when
        ' the registry says so.
        Dim inHouse As Boolean = isNULLBoolean(GetRegInfo.GetCourseInfo(SubKey, "inHouse"), False)

        ' For stock courses the path boxes and browse buttons are locked, and EnableStock is shown
        ' as the only way to unlock them.
        If inHouse Then
            '<Disable_Button_source_change>
            FilePathBtn.Enabled = False
            CourseTextBtn.Enabled = False
            CourseLogoBtn.Enabled = False
            SplashScreenBtn.Enabled = False
            FilePath.Enabled = False
            CourseLogo.Enabled = False
            SplashScreen.Enabled = False
            CourseText.Enabled = False
            EnableStock.Visible = True
            '</Disable_Button_source_change>

        ElseIf Not inHouse Then
            '<Enable_Button_source_change>
            FilePathBtn.Enabled = True
            CourseTextBtn.Enabled = True
            CourseLogoBtn.Enabled = True
            SplashScreenBtn.Enabled = True
            FilePath.Enabled = True
            CourseLogo.Enabled = True
            SplashScreen.Enabled = True
            CourseText.Enabled = True
            EnableStock.Visible = False
            '</Enable_Button_source_change>
        End If

        'Clean house...
        name = Nothing
        flag = Nothing
        picture = Nothing
        text = Nothing
        inHouse = Nothing

        ' When a box is given the text it already holds, no TextChanged is raised, so after Apply
        ' the preview would not reload without this explicit call.
        LoadLogo(logo)
        LoadReqLibs(filename)
        logo = Nothing
        filename = Nothing
        SubKey = Nothing
        ' The text assignments above may have enabled Apply through TextChanged; it is switched
        ' off last because freshly loaded values have nothing to apply.
        ApplyButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates the course file path and, when it differs from the stored one, writes both
    ''' Filename and the course Name read from the file; returns False on any rejection so
    ''' UpdateCourse can count it.
    ''' </summary>
    Private Function UpdateFilePath(ByVal SubKey As String) As Boolean
        Dim updated As Boolean = False
        Dim oldpath As String = GetRegInfo.GetCourseInfo(SubKey, "Filename")
        Dim errormsgImage = My.Resources.errorsmall_16x16
        Dim errormsgColor = Color.Red

        With FilePath
            ' An unchanged path is accepted at once, with no file checks, and any earlier error
            ' mark is cleared.
            If Not (.Text = oldpath) Then
                If Not FileExists(.Text) Then 'Make sure the file exists
                    MsgBox("Invlaid file path given for Course File.", MsgBoxStyle.Critical)
                    FilePathPic.Image = errormsgImage
                    FilePathLabel.ForeColor = errormsgColor
                    updated = False
                ElseIf Not LCase(GetFileExtension(.Text)) = ".tcr" Then 'Make sure the file has a valid extension
                    MsgBox("Invlaid file extension for Course File." & vbNewLine & vbNewLine & _
                           "Please locate a valid course file (*.tcr).", MsgBoxStyle.Critical)
                    FilePathPic.Image = errormsgImage
                    FilePathLabel.ForeColor = errormsgColor
                    updated = False
                Else 'Make sure the *.tcr file has the proper header for this SubKey.
                    ' The file's own header must give a name and a GUID, and the GUID must equal
                    ' this course's key ignoring case; this keeps a different course from being
                    ' written under this key.
                    Dim descripname As String = ReadFiles.GetCourseName(FilePath.Text)
                    Dim desciptguid As String = ReadFiles.GetCourseGUID(FilePath.Text)
                    If descripname Is Nothing Or desciptguid Is Nothing Then
                        MsgBox("The selected course file is invalid.", MsgBoxStyle.Critical)
                        FilePathPic.Image = errormsgImage
                        FilePathLabel.ForeColor = errormsgColor
                        updated = False
                        ' Only the header failures put the stored path back in the box; a missing
                        ' file or a wrong extension leaves the typed text for the user to correct.
                        .Text = oldpath
                    ElseIf Not LCase(desciptguid) = LCase(SubKey) Then 'if the guid's don't match
                        MsgBox("You are trying to install a new course, please select the same course, or use the course install feature.", MsgBoxStyle.Critical)
                        FilePathPic.Image = errormsgImage
                        FilePathLabel.ForeColor = errormsgColor
                        updated = False
                        .Text = oldpath
                    Else
                        ' Filename and Name are written together, so the list shows the name taken
                        ' from the file just accepted.
                        UpdateCourseInfo(SubKey, "Filename", .Text)
                        UpdateCourseInfo(SubKey, "Name", descripname)
                        FilePathPic.Image = Nothing
                        FilePathLabel.ForeColor = SystemColors.ControlText
                        updated = True
                    End If

                    descripname = Nothing
                    desciptguid = Nothing

                End If

            Else
                FilePathPic.Image = Nothing
                FilePathLabel.ForeColor = SystemColors.ControlText
                updated = True
            End If
        End With
        oldpath = Nothing
        errormsgImage = Nothing
        errormsgColor = Nothing
        Return updated
    End Function

    ''' <summary>
    ''' Same flow as UpdateFilePath without the header check: a changed flag path must exist and end
    ''' in .dds before it is written.
    ''' </summary>
    Private Function UpdateFlag(ByVal SubKey As String) As Boolean
        Dim updated As Boolean = False
        Dim oldpath As String = GetRegInfo.GetCourseInfo(SubKey, "Flag")
        Dim errormsgImage = My.Resources.errorsmall_16x16
        Dim errormsgColor = Color.Red
        With CourseFlag
            ' A box equal to the stored value or with no text is treated as unchanged and clears
            ' the error mark without writing anything.
            If Not (.Text = oldpath Or .Text Is Nothing) Then
                If Not FileExists(.Text) Then 'Make sure the file exists
                    MsgBox("Invlaid file path given for Course Flag.", MsgBoxStyle.Critical)
                    CourseFlagPic.Image = errormsgImage
                    CourseFlagLabel.ForeColor = errormsgColor
                    updated = False
                ElseIf Not LCase(GetFileExtension(.Text)) = ".dds" Then 'Make sure the file has a valid extension
                    MsgBox("Invlaid file extension for Course Flag." & vbNewLine & vbNewLine & _
                           "Please locate a valid flag.dds file.", MsgBoxStyle.Critical)
                    CourseFlagPic.Image = errormsgImage
                    CourseFlagLabel.ForeColor = errormsgColor
                    updated = False
                Else
                    UpdateCourseInfo(SubKey, "Flag", .Text)
                    CourseFlagPic.Image = Nothing
                    CourseFlagLabel.ForeColor = SystemColors.ControlText
                    updated = True
                End If
            Else
                CourseFlagPic.Image = Nothing
                CourseFlagLabel.ForeColor = SystemColors.ControlText
                updated = True
            End If
        End With
        oldpath = Nothing
        errormsgImage = Nothing
        errormsgColor = Nothing
        Return updated

    End Function

    ''' <summary>
    ''' Same validation as UpdateFlag, but only equality with the stored value counts as unchanged,
    ''' so a cleared logo box fails the file existence check.
    ''' </summary>
    Private Function UpdateLogo(ByVal SubKey As String) As Boolean
        Dim updated As Boolean = False
        Dim oldpath As String = GetRegInfo.GetCourseInfo(SubKey, "Logo")
        Dim errormsgImage = My.Resources.errorsmall_16x16
        Dim errormsgColor = Color.Red

        With CourseLogo
            If Not .Text = oldpath Then
                If Not FileExists(.Text) Then 'Make sure the file exists
                    MsgBox("Invlaid file path given for Course Logo.", MsgBoxStyle.Critical)
                    CourseLogoPic.Image = errormsgImage
                    CourseLogoLabel.ForeColor = errormsgColor
                    updated = False
                ElseIf Not LCase(GetFileExtension(.Text)) = ".dds" Then 'Make sure the file has a valid extension
                    MsgBox("Invlaid file extension for Course Logo." & vbNewLine & vbNewLine & _
                           "Please locate a valid logo.dds file.", MsgBoxStyle.Critical)
                    CourseLogoPic.Image = errormsgImage
                    CourseLogoLabel.ForeColor = errormsgColor
                    updated = False
                Else
                    UpdateCourseInfo(SubKey, "Logo", .Text)
                    CourseLogoPic.Image = Nothing
                    CourseLogoLabel.ForeColor = SystemColors.ControlText
                    updated = True
                End If
            Else
                CourseLogoPic.Image = Nothing
                CourseLogoLabel.ForeColor = SystemColors.ControlText
                updated = True
            End If
        End With
        oldpath = Nothing
        errormsgImage = Nothing
        errormsgColor = Nothing
        Return updated
    End Function

    ''' <summary>
    ''' Validates and writes the splash screen path; unlike the flag and logo, either .dds or .tga
    ''' is accepted.
    ''' </summary>
    Private Function UpdatePicture(ByVal SubKey As String) As Boolean
        Dim updated As Boolean = False
        Dim oldpath As String = GetRegInfo.GetCourseInfo(SubKey, "Picture")
        Dim errormsgImage = My.Resources.errorsmall_16x16
        Dim errormsgColor = Color.Red
        With SplashScreen
            If Not .Text = oldpath Then
                If Not FileExists(.Text) Then 'Make sure the file exists
                    MsgBox("Invlaid file path given for Splash Screen.", MsgBoxStyle.Critical)
                    SplashScreenPic.Image = errormsgImage
                    SplashScreenLabel.ForeColor = errormsgColor
                    updated = False
                ElseIf Not LCase(GetFileExtension(.Text)) = ".dds" And Not LCase(GetFileExtension(.Text)) = ".tga" Then 'Make sure the file has a valid extension
                    MsgBox("Invlaid file extension for Course Picture." & vbNewLine & vbNewLine & _
                           "Please locate a valid Course Picture file (*.dds, *.tga).", MsgBoxStyle.Critical)
                    SplashScreenPic.Image = errormsgImage
                    SplashScreenLabel.ForeColor = errormsgColor
                    updated = False
                Else
                    UpdateCourseInfo(SubKey, "Picture", .Text)
                    SplashScreenPic.Image = Nothing
                    SplashScreenLabel.ForeColor = SystemColors.ControlText
                    updated = True
                End If
            Else
                SplashScreenPic.Image = Nothing
                SplashScreenLabel.ForeColor = SystemColors.ControlText
                updated = True
            End If
        End With
        oldpath = Nothing
        errormsgImage = Nothing
        errormsgColor = Nothing
        Return updated
    End Function

    ''' <summary>
    ''' Validates and writes the course text path, which must end in .txt; like UpdateFlag, no text
    ''' or the stored value counts as unchanged.
    ''' </summary>
    Private Function UpdateText(ByVal SubKey As String) As Boolean
        Dim updated As Boolean = False
        Dim oldpath As String = GetRegInfo.GetCourseInfo(SubKey, "Text")
        Dim errormsgImage = My.Resources.errorsmall_16x16
        Dim errormsgColor = Color.Red
        With CourseText
            If Not (.Text = oldpath Or .Text Is Nothing) Then
                If Not FileExists(.Text) Then 'Make sure the file exists
                    MsgBox("Invlaid file path given for Course Text.", MsgBoxStyle.Critical)
                    CourseTextPic.Image = errormsgImage
                    CourseTextLabel.ForeColor = Color.Red
                    updated = False
                ElseIf Not LCase(GetFileExtension(.Text)) = ".txt" Then
                    MsgBox("Invlaid file extension for Course Text." & vbNewLine & vbNewLine & _
                           "Please locate a valid Text file (*.txt).", MsgBoxStyle.Critical)
                    CourseTextPic.Image = errormsgImage
                    CourseTextLabel.ForeColor = Color.Red
                    updated = False
                Else
                    UpdateCourseInfo(SubKey, "Text", .Text)
                    CourseTextPic.Image = Nothing
                    CourseTextLabel.ForeColor = SystemColors.ControlText
                    updated = True
                End If
            Else
                CourseTextPic.Image = Nothing
                CourseTextLabel.ForeColor = SystemColors.ControlText
                updated = True
            End If
        End With
        oldpath = Nothing
        errormsgImage = Nothing
        errormsgColor = Nothing
        Return updated
    End Function

    ''' <summary>
    ''' Runs all five checks even after one fails, so every bad field shows its own message and
    ''' mark, and fields that pass are written at once; True only when none failed.
    ''' </summary>
    Private Function UpdateCourse() As Boolean
        Dim updated As Boolean = False
        Dim num As Int32 = 0
        Dim SubKey As String = GetSubKey()
        ' Each failed check adds one: with the flag and the picture rejected, num is 2 and the
        ' result is False, although the other three values are already saved.
        If UpdateFilePath(SubKey) = False Then num += 1
        If Not UpdateFlag(SubKey) Then num += 1
        If UpdateLogo(SubKey) = False Then num += 1
        If UpdatePicture(SubKey) = False Then num += 1
        If Not UpdateText(SubKey) Then num += 1
        If num = 0 Then updated = True

        ' The key is read again after the writes; if the selected course's ID no longer matches,
        ' the form closes, since its contents belong to another key.
        If Not SubKey = GetSubKey() Then
            MsgBox("This file has changed you must reload the course properties.", MsgBoxStyle.Information)
            num = 0
            Me.Close()
        End If
        num = 0
        SubKey = Nothing
        Return updated
    End Function

    ''' <summary>
    ''' CourseList stays hidden while this form is open and is shown again by FormClosed.
    ''' </summary>
    Private Sub CourseProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CourseList.Hide()
        LoadForm()
    End Sub

    ''' <summary>
    ''' An enabled Apply button means a box differs from the stored values, so the user is asked
    ''' before the form closes.
    ''' </summary>
    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        If ApplyButton.Enabled = True Then
            Dim usermsg As MsgBoxResult = MsgBox("Some files have changed would you like to apply your changes?", MsgBoxStyle.Question + MsgBoxStyle.SystemModal + MsgBoxStyle.YesNoCancel)
            If usermsg = MsgBoxResult.Yes Then
                ' With Yes the form closes only when every field was saved; on a failure it stays
                ' open with the failing fields marked.
                If UpdateCourse() = True Then
                    CourseList.CourseListBox.Enabled = True
                    Me.Close()
                End If


            ElseIf usermsg = MsgBoxResult.No Then
                CourseList.CourseListBox.Enabled = True
                Me.Close()
            ElseIf usermsg = MsgBoxResult.Cancel Then
                ' Cancel keeps the form open with the edited boxes untouched.
                MsgBox("Process Cancelled - No work was done.", MsgBoxStyle.Information)
            End If
            usermsg = Nothing
        Else
            CourseList.CourseListBox.Enabled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves pending changes first when Apply is enabled, and closes only if UpdateCourse reports
    ''' success; with nothing pending it closes directly.
    ''' </summary>
    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        If ApplyButton.Enabled Then
            If UpdateCourse() = True Then
                CourseList.CourseListBox.Enabled = True
                Me.Close()
            End If
        Else
            CourseList.CourseListBox.Enabled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enables Apply when any of the five boxes differs from its stored registry value, and
    ''' disables it when all match again, so undoing an edit by hand also switches Apply off.
    ''' </summary>
    Private Sub EnableApplyBtn()
        Dim SubKey As String = GetSubKey()
        Dim logo As String = GetRegInfo.GetCourseInfo(SubKey, "Logo")
        Dim filename As String = GetRegInfo.GetCourseInfo(SubKey, "Filename")
        Dim flag As String = GetRegInfo.GetCourseInfo(SubKey, "Flag")
        Dim picture As String = GetRegInfo.GetCourseInfo(SubKey, "Picture")
        Dim text As String = GetRegInfo.GetCourseInfo(SubKey, "Text")

        ' For example, a changed logo path alone makes the condition true; Or evaluates every
        ' comparison, which is harmless here.
        If Not FilePath.Text = filename Or _
            Not CourseFlag.Text = flag Or _
            Not CourseLogo.Text = logo Or _
            Not SplashScreen.Text = picture Or _
            Not CourseText.Text = text Then
            ApplyButton.Enabled = True
        Else
            ApplyButton.Enabled = False
        End If
        SubKey = Nothing
        logo = Nothing
        filename = Nothing
        flag = Nothing
        picture = Nothing
        text = Nothing
    End Sub

    ''' <summary>
    ''' Shared by all five path boxes, so editing any of them, not only the logo box, reloads the
    ''' logo preview before the Apply state is recomputed.
    ''' </summary>
    Private Sub Files_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePath.TextChanged, CourseFlag.TextChanged, CourseLogo.TextChanged, SplashScreen.TextChanged, CourseText.TextChanged
        LoadLogo(CourseLogo.Text)
        EnableApplyBtn()
    End Sub

    Private Sub CourseProperties_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' If no logo ever loaded, the field is Nothing and Dispose throws; the Catch still reloads
        ' and shows the course list, so CourseList never stays hidden.
        Try
            pFIeImage.Dispose()
            CourseList.LoadCourses()
            CourseList.Show()
        Catch ex As Exception

            CourseList.LoadCourses()
            CourseList.Show()
        End Try
    End Sub

    ''' <summary>
    ''' On success the form is purged and reloaded from the registry; on failure Apply stays enabled
    ''' so the user can correct the marked fields and try again.
    ''' </summary>
    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        If UpdateCourse() = True Then
            '<PurgeForm> 
            ApplyButton.Enabled = False
            ' Clear drops both items and columns, which LoadReqLibs adds back.
            ListView1.Clear()
            ' Clear keeps the sort order, and LoadReqLibs must fill the rows unsorted.
            ListView1.Sorting = Windows.Forms.SortOrder.None
            '</PurgeForm>
            LoadForm()
        Else
            ApplyButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' FileBrowser is reused by every browse button, so each handler sets all of its own title,
    ''' filter and check options before showing it.
    ''' </summary>
    Private Sub FilePathBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePathBtn.Click

        Dim f As OpenFileDialog = FileBrowser
        f.Title = "Select EA SPORTS course file for course (*.tcr)"
        f.Filter = "EA SPORTS Course (*.tcr)|*.tcr"
        f.FilterIndex = 1
        f.CheckPathExists = True
        f.CheckFileExists = True
        f.ValidateNames = True
        ' The dialog starts in the folder of the current file only when that file exists;
        ' otherwise it keeps its previous directory.
        If FileExists(FilePath.Text) Then
            f.InitialDirectory = My.Computer.FileSystem.GetParentPath(FilePath.Text)
        End If
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Setting the text fires Files_TextChanged, which can enable Apply; the path is
            ' validated only when changes are applied.
            FilePath.Text = f.FileName
            f.Dispose()
        End If
        f = Nothing
    End Sub

    Private Sub CourseFlagBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseFlagBtn.Click
        Dim f As OpenFileDialog = FileBrowser
        f.Title = "Select Flag for course (flag.dds)"
        ' This filter only lists files named flag.dds, but a path typed into the box needs only
        ' the .dds extension to pass UpdateFlag.
        f.Filter = "DirectDraw Surface - Flag.dds|flag.dds"
        f.FilterIndex = 1
        f.CheckPathExists = True
        f.CheckFileExists = True
        f.ValidateNames = True
        If FileExists(CourseFlag.Text) Then
            f.InitialDirectory = My.Computer.FileSystem.GetParentPath(CourseFlag.Text)
        End If
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            CourseFlag.Text = f.FileName
        End If
        f = Nothing
    End Sub

    Private Sub CourseLogoBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseLogoBtn.Click
        Dim f As OpenFileDialog = FileBrowser
        f.Title = "Select Logo for course (logo.dds)"
        ' As with the flag, the dialog only lists logo.dds, while UpdateLogo checks the extension
        ' alone.
        f.Filter = "DirectDraw Surface - Logo.dds|logo.dds"
        f.FilterIndex = 1
        f.CheckPathExists = True
        f.CheckFileExists = True
        f.ValidateNames = True
        If FileExists(CourseLogo.Text) Then
            f.InitialDirectory = My.Computer.FileSystem.GetParentPath(CourseLogo.Text)
        End If
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            CourseLogo.Text = f.FileName
        End If
        f = Nothing
    End Sub

    Private Sub SplashScreenBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplashScreenBtn.Click
        Dim f As OpenFileDialog = FileBrowser
        f.Title = "Select Splash Screen file for course (*.dds, *.tga)"
        f.Filter = "DirectDraw Surface (*.dds)|*.dds|Truevision Targa Graphic (*.tga)|*.tga|All Files (*.dds, *.tga)|*.dds;*.tga"
        ' FilterIndex counts from 1, so 2 preselects the Targa filter rather than the DirectDraw
        ' one.
        f.FilterIndex = 2
        f.CheckPathExists = True
        f.CheckFileExists = True
        f.ValidateNames = True
        If FileExists(SplashScreen.Text) Then
            f.InitialDirectory = My.Computer.FileSystem.GetParentPath(SplashScreen.Text)
        End If
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            SplashScreen.Text = f.FileName
        End If
        f = Nothing
    End Sub

    Private Sub CourseTextBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CourseTextBtn.Click
        Dim f As OpenFileDialog = FileBrowser
        f.Title = "Select Course Text file for course (*.txt)"
        f.Filter = "Text File (*.txt)|*.txt"
        f.FilterIndex = 1
        f.CheckPathExists = True
        f.CheckFileExists = True
        f.ValidateNames = True
        If FileExists(CourseText.Text) Then
            f.InitialDirectory = My.Computer.FileSystem.GetParentPath(CourseText.Text)
        End If
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen path goes into the box; UpdateText checks it when changes are applied.
            CourseText.Text = f.FileName
        End If
        f = Nothing
    End Sub

    ''' <summary>
    ''' Only checking the box does anything: the user must confirm, with No as the default button,
    ''' before the stock course's path controls are unlocked.
    ''' </summary>
    Private Sub EnableStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableStock.CheckedChanged
        If EnableStock.Checked = True Then
            Dim warning As MsgBoxResult = MsgBox("I understand that I should not change any of the file paths for stock courses," & vbNewLine & _
                                                 "and that by agreeing to edit the paths to this course may cause my game not work." & vbNewLine & vbNewLine & _
                                                 "Click Yes if you agree.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal + MsgBoxStyle.DefaultButton2)
            If warning = MsgBoxResult.Yes Then
                MsgBox("We warned you!!!", MsgBoxStyle.Critical)
                FilePathBtn.Enabled = True
                CourseTextBtn.Enabled = True
                CourseLogoBtn.Enabled = True
                SplashScreenBtn.Enabled = True
                FilePath.Enabled = True
                CourseLogo.Enabled = True
                SplashScreen.Enabled = True
                CourseText.Enabled = True
                ' The checkbox is hidden once unlocked, so the controls stay unlocked until
                ' LoadForm runs again and finds the course still marked as stock.
                EnableStock.Visible = False
            Else
                ' Declining leaves the same controls disabled as LoadForm did, though the checkbox
                ' itself stays checked and visible.
                FilePathBtn.Enabled = False
                CourseTextBtn.Enabled = False
                CourseLogoBtn.Enabled = False
                SplashScreenBtn.Enabled = False
                FilePath.Enabled = False
                CourseLogo.Enabled = False
                SplashScreen.Enabled = False
                CourseText.Enabled = False
            End If

        End If
    End Sub

End Class
