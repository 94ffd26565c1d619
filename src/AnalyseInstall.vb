' Checks the courses and libraries that GetRegInfo lists as installed against their files on disk,
' and writes a text report of problems into RichTextBox1. Start or Refresh runs StartAnalyze on
' the UI thread, with controls locked and DoEvents keeping the window painted. For each course,
' ReadFiles reads the required library GUIDs and names from the course file. Each required library
' is then sorted into a misnamed list or a missing list. For each library, only the existence of
' its file is checked. The finished report can be copied to the clipboard.
Imports System.Environment.SpecialFolder
Imports System.Threading.Thread
Imports System.IO

Public Class AnalyseInstall
#Region "AnalyseInstall Form Events"
    ''' <summary>
    ''' Loading only sets the window icon; no analysis runs until Start is clicked.
    ''' </summary>
    Private Sub AnalyseInstall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.cs_icon
    End Sub
#End Region
#Region "ProgressBar"
    ''' <summary>
    ''' Called once per course and once per library; pumping messages here is what lets the status
    ''' text and bar repaint while StartAnalyze holds the UI thread.
    ''' </summary>
    Private Sub RefreshProgressBar()
        If ProgressBar1.Enabled = False Then ProgressBar1.Enabled = True
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            Application.DoEvents()
        Else
            ' Setting Value above Maximum throws, so Maximum is raised first once the bar is full.
            ' Maximum starts at UBoundCourses + UboundLibs (never below 0), which is two less than the
            ' number of steps. For example, 3 courses and 2 libraries give Maximum 3 for 5 steps, and the
            ' last two steps grow it to 5.
            ProgressBar1.Maximum += 1
            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
            Application.DoEvents()
        End If
    End Sub
#End Region
#Region "AnyalzeCourseBinder"
    Private Sub StartAnalyze()
        Dim X As Integer
        Dim UBoundCourses As Integer
        Dim UboundLibs As Integer
        Dim CurFilepath As String = Nothing
        RichTextBox1.Text = ""
        ' Start, Done and the close box are switched off because DoEvents lets clicks through
        ' during the scan, so a second StartAnalyze or closing the form would otherwise run
        ' against a form still in use.
        StartBtn.Enabled = False
        StartToolStripMenuItem.Enabled = False
        DoneBtn.Enabled = False
        Me.ControlBox = False
        Dim Courses As Array = GetRegInfo.GetCourses()
        Dim Libraries As Array = GetRegInfo.GetLibraries()
        Dim ReqLibraries(,) As String = Nothing
        Dim Count1 As Integer = 0
        Dim X2 As Integer = 0
        Dim Count2 As Integer = 0
        Dim CurCourse As String = Nothing
        Dim CurLibrary As String = Nothing
        Dim CurGUIDs As Array = Nothing
        Dim CurReqCourses As Array = Nothing
        Dim MisnamedLibs(,) As String = Nothing
        ' GetCourses and GetLibraries return Nothing when none are installed, which counts as an
        ' empty array, whose UBound is -1.
        UBoundCourses = If(Courses Is Nothing, -1, UBound(Courses, 1))
        UboundLibs = If(Libraries Is Nothing, -1, UBound(Libraries, 1))
        ' These warnings make the report non-empty, so the congratulations text is never shown
        ' when either list is empty.
        If UBoundCourses = -1 Then RichTextBox1.Text &= "WARNING! No Courses installed." & vbNewLine
        If UboundLibs = -1 Then RichTextBox1.Text &= "WARNING! No Libraries installed." & vbNewLine
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = Math.Max(UBoundCourses + UboundLibs, 0)
        ProgressBar1.Value = ProgressBar1.Minimum
        Application.DoEvents()
        If UBoundCourses > -1 Then
            For X = 0 To UBoundCourses
                CurCourse = GetRegInfo.GetCourseInfo(Courses(X), "Name")
                StatusText.Text = "Analyzing Course: " & CurCourse & "..."
                RefreshProgressBar()
                CurFilepath = GetRegInfo.GetCourseInfo(Courses(X), "Filename")
                If Folders.FileExists(CurFilepath) = False Then
                    RichTextBox1.Text &= CurCourse & ": Missing or invalid file path." & vbNewLine & vbNewLine
                Else
                    ' The two arrays come from the same course file and are used as pairs by
                    ' index: entry N of CurReqCourses is the hex-encoded name the course expects
                    ' for the library with GUID N.
                    CurGUIDs = ReadFiles.GetReqGUIDs(CurFilepath)
                    CurReqCourses = ReadFiles.GetReqCourses(CurFilepath)

                    If UBound(CurGUIDs, 1) < 0 Or UBound(CurReqCourses, 1) < 0 Then
                        RichTextBox1.Text &= CurCourse & ": is not a valid EA SPORTS course file (*.tcr)." & vbNewLine & vbNewLine
                    Else
                        ' The loop covers index 0 up to one below the upper bound of CurGUIDs; for
                        ' example, UBound 3 checks indexes 0, 1 and 2.
                        Count1 = UBound(CurGUIDs, 1) - 1
                        For Count2 = 0 To Count1
                            ' An installed library whose registry name differs from the name
                            ' recorded in the course file is listed as misnamed, unless its
                            ' inHouse flag is set.
                            If GetRegInfo.isLibraryInstalled(CurGUIDs(Count2)) = True Then
                                'Check for Misnamed Libraries
                                If GetRegInfo.GetLibraryInfo(CurGUIDs(Count2), "inHouse") = False Then
                                    If GetRegInfo.GetLibraryInfo(CurGUIDs(Count2), "Name") <> ReadFiles.hex2ascii(CurReqCourses(Count2)) Then
                                        ' ReDim Preserve can only grow the last dimension, so each
                                        ' list grows by columns; rows 0 and 1 hold the two names
                                        ' and row 2 is never filled.
                                        ReDim Preserve MisnamedLibs(2, X2)
                                        MisnamedLibs(0, X2) = ReadFiles.hex2ascii(CurReqCourses(Count2))
                                        MisnamedLibs(1, X2) = GetRegInfo.GetLibraryInfo(CurGUIDs(Count2), "Name")
                                        X2 = X2 + 1
                                    End If
                                End If
                            End If

                            ' Both lists share the X2 column counter. For example, a misnamed
                            ' library at index 0 and a missing one at index 1 fill column 0 of
                            ' MisnamedLibs and column 1 of ReqLibraries, leaving column 0 of
                            ' ReqLibraries Nothing.
                            If GetRegInfo.isLibraryInstalled(CurGUIDs(Count2)) = False Then
                                ReDim Preserve ReqLibraries(2, X2)
                                ReqLibraries(0, X2) = ReadFiles.hex2ascii(CurReqCourses(Count2))
                                ReqLibraries(1, X2) = CurGUIDs(Count2)
                                X2 = X2 + 1
                            End If
                        Next
                        Count1 = 0
                        Count2 = 0
                        ' Resetting X2 makes the next course start both lists at column 0.
                        X2 = 0
                        If MisnamedLibs IsNot Nothing Then
                            RichTextBox1.Text &= CurCourse & ": is using mis-named library files.  This could cause undesired effects while playing." & vbNewLine
                            For Count2 = 0 To UBound(MisnamedLibs, 2)
                                ' Slots the missing-library list used stay Nothing here.
                                If MisnamedLibs(0, Count2) IsNot Nothing Then
                                    RichTextBox1.Text &= vbTab & MisnamedLibs(0, Count2) & " is actually named " & MisnamedLibs(1, Count2) & vbNewLine
                                End If
                            Next
                            RichTextBox1.Text &= vbNewLine
                            ReDim MisnamedLibs(0, 0)
                            Count2 = 0
                        End If
                        If ReqLibraries IsNot Nothing Then
                            RichTextBox1.Text &= CurCourse & ": is missing required libraries, the following libraries are required to play this course." & vbNewLine
                            For Count2 = 0 To UBound(ReqLibraries, 2)
                                ' Columns taken by the misnamed list are skipped here in the same
                                ' way.
                                If ReqLibraries(0, Count2) IsNot Nothing Then
                                    RichTextBox1.Text &= vbTab & ReqLibraries(0, Count2) & ", "
                                End If
                            Next
                            RichTextBox1.Text &= vbNewLine & vbNewLine
                            ReDim ReqLibraries(0, 0)
                            Count2 = 0
                        End If
                        ' Setting both lists back to Nothing is what keeps the IsNot Nothing tests
                        ' above from reporting a previous course's libraries.
                        CurGUIDs = Nothing
                        CurReqCourses = Nothing
                        MisnamedLibs = Nothing
                        ReqLibraries = Nothing
                    End If
                End If
                CurCourse = Nothing
                CurFilepath = Nothing
                ' The pause blocks the UI thread; only the DoEvents calls in RefreshProgressBar
                ' keep the window responsive during the scan.
                Sleep(50)
            Next
        End If
        If UboundLibs > -1 Then
            For X = 0 To UboundLibs
                CurLibrary = GetRegInfo.GetLibraryInfo(Libraries(X), "Name")
                StatusText.Text = "Analyzing Library: " & CurLibrary & "..."
                RefreshProgressBar()
                CurFilepath = GetRegInfo.GetLibraryInfo(Libraries(X), "Filename")
                ' A missing library file is first shown in a message box, which halts the scan
                ' until it is dismissed, and then logged to the report.
                If Folders.FileExists(CurFilepath) = False Then
                    MsgBox(CurFilepath)
                    RichTextBox1.Text &= CurLibrary & ": Missing or invalid file path." & vbNewLine & vbNewLine
                End If
                Sleep(50)
            Next
        End If

        ' Assigning the congratulations text raises TextChanged, which re-enables the copy
        ' controls, so they must be disabled after the text is set.
        If RichTextBox1.Text = "" Then
            RichTextBox1.Text = "Congratulations!  No Problems found."
            Copy2Clipboard.Enabled = False
            CopyToolStripMenuItem.Enabled = False
        Else
            RichTextBox1.Text &= vbNewLine & vbNewLine & "Analyze Installed Files Complete." & vbNewLine & "Date: " & Now & vbNewLine & "Instructions: Please visit the forum at coursesite.example for assistance with this report."

        End If

        ' The bar is set to full whatever steps were counted. The controls are then restored with
        ' Start relabelled Refresh, so the next click repeats the whole scan from an empty report.
        ProgressBar1.Value = ProgressBar1.Maximum
        StatusText.Text = "Process Complete"
        StartBtn.Text = "Refresh"
        StartToolStripMenuItem.Text = "Refresh"
        StartBtn.Enabled = True
        StartToolStripMenuItem.Enabled = True
        DoneBtn.Enabled = True
        Me.ControlBox = True
    End Sub
    Private Sub StartBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartBtn.Click, StartToolStripMenuItem.Click
        StartAnalyze()
    End Sub

#End Region
    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        ' Keeps the copy controls enabled only while there is report text, so Copy2Clipboard_Click
        ' never hands an empty string to Clipboard.SetText, which throws on empty text.
        If RichTextBox1.Text <> "" Then
            Copy2Clipboard.Enabled = True
            CopyToolStripMenuItem.Enabled = True
        Else
            Copy2Clipboard.Enabled = False
            CopyToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub Copy2Clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy2Clipboard.Click, CopyToolStripMenuItem.Click
        Clipboard.Clear()
        Clipboard.SetText(RichTextBox1.Text)
        MsgBox("The Contents of this report have been copied to your clipboard." & vbNewLine & _
        "To paste the contents hit CTRL + V.", MsgBoxStyle.Information)
    End Sub

    Private Sub DoneBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoneBtn.Click, DoneToolStripMenuItem.Click
        ' Dispose releases the form and its controls before Close is called on it.
        Me.Dispose()
        Me.Close()
    End Sub

End Class
