' Reads, writes and deletes the game's course and library entries under HKEY_LOCAL_MACHINE, and
' also reads the install directory and Internet Explorer's download directory, all through shared
' methods with no instance state. Course and library entries are subkeys of the Courses and
' Libraries keys. GetCourses and GetLibraries list them, the Get…Info methods read one value, and
' the uninstall methods combine those reads, file deletion through Folders and key deletion. On
' the normal path each method opens its key, does its work, closes the key and then calls
' CloseReg. Most failures are swallowed and become Nothing, an empty string or a message box
' rather than an exception.
Imports Microsoft.Win32
Public Class GetRegInfo
    Private Const GameName As String = "Tiger Woods PGA Tour 2008"
    Private Const TigerWoodsKey As String = "SOFTWARE\Wow6432Node\EA Sports\Tiger Woods PGA TOUR 08\"
    ''' <summary>
    ''' The Courses and Libraries paths end in a backslash so a subkey name can be appended
    ''' directly. Appending Nothing adds nothing and leaves the path of the parent key, which is how
    ''' GetCourses and GetLibraries list all entries.
    ''' </summary>
    Private Const CourseRegKey As String = "SOFTWARE\Wow6432Node\EA Sports\Tiger Woods PGA TOUR 08\Courses\"
    Private Const LibraryRegKey As String = "SOFTWARE\Wow6432Node\EA Sports\Tiger Woods PGA TOUR 08\Libraries\"
    ''' <summary>
    ''' These texts become exception messages in GetCourses and GetLibraries, so the user sees them
    ''' inside the full exception text that MsgBox shows.
    ''' </summary>
    Private Const NoCourses As String = "You have no courses installed for Tiger Woods PGA Tour 2008"
    Private Const NoLibraries As String = "You have no libraries installed for Tiger Woods PGA Tour 2008"

    ''' <summary>
    ''' Returns the "Install Dir" value of the game's key, or Nothing when the key or value is
    ''' missing, the value is empty, or any step throws. GetValue returns Nothing for a missing
    ''' value, so ToString throws and the Catch supplies the Nothing.
    ''' </summary>
    Public Shared Function GetDefaultInstallDir() As String
        Dim sTigerWoodsInstallDir As String
        Try
            sTigerWoodsInstallDir = Nothing
            Dim TigerWoodsInstallDirReg As Microsoft.Win32.RegistryKey
            TigerWoodsInstallDirReg = Registry.LocalMachine.OpenSubKey(TigerWoodsKey)
            If TigerWoodsInstallDirReg Is Nothing Then
                sTigerWoodsInstallDir = Nothing
            Else
                Dim InstallDir As String = TigerWoodsInstallDirReg.GetValue("Install Dir").ToString()
                ' In VB, comparing a String with = Nothing is also true for an empty string, so an
                ' empty value is returned as Nothing rather than "".
                If InstallDir = Nothing Then
                    sTigerWoodsInstallDir = Nothing
                Else
                    sTigerWoodsInstallDir = InstallDir
                End If
                InstallDir = Nothing
            End If
            TigerWoodsInstallDirReg.Close()
            TigerWoodsInstallDirReg = Nothing
            CloseReg()
        Catch ex As Exception
            sTigerWoodsInstallDir = Nothing
        End Try
        Return sTigerWoodsInstallDir
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding either the current user's
    ''' Internet Explorer "Download Directory" string or Nothing. It follows the same missing, empty
    ''' and exception rules as GetDefaultInstallDir.
    ''' </summary>
    Public Shared Function GetDefaultDownloadDir()
        Try
            GetDefaultDownloadDir = Nothing
            Dim DownloadDirKey As String = "Software\Microsoft\Internet Explorer\"
            Dim DownloadDir As Microsoft.Win32.RegistryKey
            DownloadDir = Registry.CurrentUser.OpenSubKey(DownloadDirKey)
            If DownloadDir Is Nothing Then
                GetDefaultDownloadDir = Nothing
            Else
                Dim Rtn As String = DownloadDir.GetValue("Download Directory").ToString()
                If Rtn = Nothing Then
                    GetDefaultDownloadDir = Nothing
                Else
                    GetDefaultDownloadDir = Rtn
                End If
                Rtn = Nothing
            End If
            DownloadDir.Close()
            DownloadDir = Nothing
            CloseReg()
        Catch ex As Exception
            GetDefaultDownloadDir = Nothing
        End Try
    End Function

    ''' <summary>
    ''' A Nothing SubKey concatenates as an empty string and opens the Courses key itself. Passing
    ''' editkey True asks for write access, which may be refused under HKEY_LOCAL_MACHINE; that
    ''' exception, like any other, becomes Nothing, so callers cannot tell a missing key from a
    ''' refused one.
    ''' </summary>
    Private Shared Function OpenCourseReg(ByVal SubKey As String, ByVal editkey As Boolean) As Microsoft.Win32.RegistryKey
        Try
            OpenCourseReg = Registry.LocalMachine.OpenSubKey(CourseRegKey & SubKey, editkey)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Public counterpart of CloseReg for callers outside this class. It closes the
    ''' Registry.LocalMachine root key and ignores any error.
    ''' </summary>
    Public Shared Sub Dispose()
        ' Manually call dispose what ever the module is doing.
        Try
            Registry.LocalMachine.Close()
        Catch ex As Exception
            '' Just eat a close
        End Try
    End Sub

    ''' <summary>
    ''' Called after each registry operation on the normal path. Any exception from closing the root
    ''' key is ignored, so this cleanup never fails the caller.
    ''' </summary>
    Private Shared Sub CloseReg()
        Try
            Registry.LocalMachine.Close()
        Catch ex As Exception
            '' Just eat a close
        End Try
    End Sub

    ''' <summary>
    ''' Returns the names of installed courses whose list from ReadFiles.GetReqGUIDs, read from each
    ''' course's file, contains SubKey. It returns Nothing when no course matches or no courses are
    ''' installed. An exception for any single course also returns Nothing and abandons the whole
    ''' scan.
    ''' </summary>
    Public Shared Function GetCoursesUsed(ByVal SubKey As String) As Array
        Try
            GetCoursesUsed = Nothing
            Dim CoursesInstalled As Array = GetCourses()

            Dim Max As Integer
            Dim Counter As Integer
            Dim CourseFileName As String
            Dim CourseReqGUIDS As Array
            Dim GUIDStr As String
            Dim CoursesUsed As String

            CourseReqGUIDS = Nothing
            CourseFileName = Nothing
            GUIDStr = Nothing
            CoursesUsed = Nothing

            If Not CoursesInstalled Is Nothing Then
                Max = UBound(CoursesInstalled)
                For Counter = 0 To Max
                    CourseFileName = GetCourseInfo(CoursesInstalled(Counter), "Filename")
                    CourseReqGUIDS = ReadFiles.GetReqGUIDs(CourseFileName)
                    ' The cast needs a String array. Joining the list with commas turns it into
                    ' one string, so a single InStr call can test it.
                    GUIDStr = String.Join(",", CType(CourseReqGUIDS, String()))
                    ' The test is a case-insensitive substring search over the joined text, not a
                    ' comparison of whole elements.
                    If InStr(LCase(GUIDStr), LCase(SubKey)) > 0 Then
                        ' This course requires the subkey
                        CoursesUsed &= GetCourseInfo(CoursesInstalled(Counter), "Name")
                        ' Every name ends in a tab, so Split adds an empty last element, which
                        ' LibraryProperties leaves out. With courses A, B and C where only A
                        ' matches, the text is "NameA" & vbTab and the result is {"NameA", ""}.
                        CoursesUsed &= vbTab
                    End If
                Next
                ' CoursesUsed stays Nothing when nothing matched, so the caller gets Nothing
                ' rather than an empty array.
                If Not CoursesUsed Is Nothing Then
                    GetCoursesUsed = Split(CoursesUsed, vbTab)
                End If
            End If
        Catch ex As Exception
            GetCoursesUsed = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns an Object holding the named value of one course as a string, or "" when the key
    ''' cannot be opened, the value is missing (GetValue gives Nothing and ToString throws) or
    ''' anything else fails. The key is opened with write access even for this read, so lacking that
    ''' access also yields "".
    ''' </summary>
    Public Shared Function GetCourseInfo(ByVal SubKey As String, ByVal Value As String)
        Try
            Dim OpenCourses As Microsoft.Win32.RegistryKey
            OpenCourses = OpenCourseReg(SubKey, True)
            GetCourseInfo = Nothing
            If OpenCourses Is Nothing Then
                GetCourseInfo = ""
            Else
                GetCourseInfo = OpenCourses.GetValue(Value).ToString()
            End If
            OpenCourses.Close()
            OpenCourses = Nothing
            CloseReg()
        Catch ex As Exception
            GetCourseInfo = ""
        End Try
    End Function

    ''' <summary>
    ''' Writes Name = Value as a string value on an existing course key and never creates the key.
    ''' Every error, including a missing key or refused write access, is ignored without notice.
    ''' </summary>
    Public Shared Sub UpdateCourseInfo(ByVal SubKey As String, ByVal Name As String, ByVal Value As String)
        Try
            Dim OpenCourses As Microsoft.Win32.RegistryKey
            OpenCourses = OpenCourseReg(SubKey, True)
            If Not OpenCourses Is Nothing Then
                OpenCourses.SetValue(Name, Value)
            End If
            OpenCourses.Flush()
            OpenCourses.Close()
            OpenCourses = Nothing
            CloseReg()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lists the subkey names under Courses, one per installed course. A missing or empty Courses
    ''' key is turned into an exception carrying NoCourses so that it shares the Catch path: the
    ''' user sees a message box and the caller gets Nothing, never an empty array.
    ''' </summary>
    Public Shared Function GetCourses() As Array
        GetCourses = Nothing
        Try
            Dim CoursesReg As Microsoft.Win32.RegistryKey
            CoursesReg = OpenCourseReg(Nothing, False)
            If CoursesReg Is Nothing Then
                Throw New System.Exception(NoCourses)
            End If
            If CoursesReg.SubKeyCount = 0 Then
                Throw New System.Exception(NoCourses)
            End If
            GetCourses = CoursesReg.GetSubKeyNames()
            CoursesReg.Flush()
            CoursesReg.Close()
            CoursesReg = Nothing
            CloseReg()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' SubKey is untyped, and the answer depends only on whether the course key exists.
    ''' OpenCourseReg swallows its own exceptions, so a key that cannot be opened also reports
    ''' False. The read-only open needs no write access.
    ''' </summary>
    Public Shared Function isCourseInstalled(ByVal SubKey) As Boolean
        Dim Rtn As Microsoft.Win32.RegistryKey
        Rtn = OpenCourseReg(SubKey, False)

        isCourseInstalled = False
        ' If NULL - the key does not exist, the course is not installed
        If Rtn Is Nothing Then
            isCourseInstalled = False
        Else
            ' Course is installed
            isCourseInstalled = True
            Rtn.Close()
            Rtn = Nothing
        End If

        CloseReg()
    End Function

    ''' <summary>
    ''' Sets inHouse to 1 on an existing library key and never creates the key; a missing key is
    ''' skipped. There is no Try here, so other exceptions reach the caller.
    ''' </summary>
    Public Shared Sub CreateStockLibs(ByVal subkey)
        Dim Rtn As Microsoft.Win32.RegistryKey
        Rtn = Registry.LocalMachine.OpenSubKey(LibraryRegKey & subkey, True)
        If Not Rtn Is Nothing Then
            ' CreateNewLibrary writes 0 to this same value; this method writes 1 as a DWord.
            Rtn.SetValue("inHouse", 1, RegistryValueKind.DWord)
            Rtn.Flush()
            Rtn.Close()
        End If
        Rtn = Nothing
        CloseReg()
    End Sub

    ''' <summary>
    ''' Creates the course key, or opens it if it already exists, and writes all seven values,
    ''' replacing any older ones. inHouse is written as a DWord, so InHouse must convert to an
    ''' integer. If that or any other SetValue throws, the values set before it stay written and the
    ''' error is dropped.
    ''' </summary>
    Public Shared Sub CreateNewCourse(ByVal SubKey, ByVal FileName, ByVal Flag, ByVal InHouse, ByVal Logo, ByVal Name, ByVal Picture, ByVal Text)
        Try
            Dim NewKey As Microsoft.Win32.RegistryKey
            NewKey = Registry.LocalMachine.CreateSubKey(CourseRegKey & SubKey)

            NewKey.SetValue("Filename", FileName, RegistryValueKind.String)
            NewKey.SetValue("Flag", Flag, RegistryValueKind.String)
            NewKey.SetValue("inHouse", InHouse, RegistryValueKind.DWord)
            NewKey.SetValue("Logo", Logo, RegistryValueKind.String)
            NewKey.SetValue("Name", Name, RegistryValueKind.String)
            NewKey.SetValue("Picture", Picture, RegistryValueKind.String)
            NewKey.SetValue("Text", Text, RegistryValueKind.String)

            NewKey.Flush()
            NewKey.Close()
            NewKey = Nothing
            CloseReg()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passing False means a missing key is not an error. DeleteSubKey refuses a key that still has
    ''' subkeys, and that exception, like any other, is swallowed.
    ''' </summary>
    Public Shared Sub DeleteCourse(ByVal SubKey)
        Try
            Registry.LocalMachine.DeleteSubKey(CourseRegKey & SubKey, False)
            Registry.LocalMachine.Flush()
            CloseReg()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike OpenCourseReg, there is no Try here, so an access error or any other error reaches
    ''' the caller. A Nothing SubKey opens the Libraries key itself.
    ''' </summary>
    Private Shared Function OpenLibraryReg(ByVal SubKey As String, ByVal editkey As Boolean) As Microsoft.Win32.RegistryKey
        OpenLibraryReg = Registry.LocalMachine.OpenSubKey(LibraryRegKey & SubKey, editkey)
    End Function

    ''' <summary>
    ''' Follows the same listing rules as GetCourses but uses NoLibraries: a missing or empty key
    ''' shows a message box and returns Nothing.
    ''' </summary>
    Public Shared Function GetLibraries() As Array

        Dim sLibraries As Array = Nothing
        Try
            Dim LibrariesReg As Microsoft.Win32.RegistryKey
            LibrariesReg = OpenLibraryReg(Nothing, False)

            If LibrariesReg Is Nothing Then
                Throw New System.Exception(NoLibraries)
            End If
            If LibrariesReg.SubKeyCount = 0 Then
                Throw New System.Exception(NoLibraries)
            End If
            sLibraries = LibrariesReg.GetSubKeyNames()
            LibrariesReg.Flush()
            LibrariesReg.Close()
            LibrariesReg = Nothing
            CloseReg()

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Return sLibraries
    End Function

    ''' <summary>
    ''' On Error Resume Next skips each failing statement. A missing key, a refused open, or a
    ''' missing value (ToString on Nothing) therefore leaves the result at Nothing, whereas
    ''' GetCourseInfo returns "" in those cases.
    ''' </summary>
    Public Shared Function GetLibraryInfo(ByVal SubKey As String, ByVal Value As String)
        On Error Resume Next
        Dim OpenLibraries As Microsoft.Win32.RegistryKey
        OpenLibraries = OpenLibraryReg(SubKey, True)
        GetLibraryInfo = Nothing
        If OpenLibraries Is Nothing Then
            GetLibraryInfo = Nothing
        Else
            GetLibraryInfo = OpenLibraries.GetValue(Value).ToString()

        End If
        OpenLibraries.Close()
        OpenLibraries = Nothing
        CloseReg()
    End Function

    ''' <summary>
    ''' A missing library key is skipped. There is no other error handling, so any other failure
    ''' reaches the caller.
    ''' </summary>
    Public Shared Sub UpdateLibraryInfo(ByVal SubKey As String, ByVal Name As String, ByVal Value As String)
        Dim OpenLibraries As Microsoft.Win32.RegistryKey
        OpenLibraries = OpenLibraryReg(SubKey, True)
        If Not OpenLibraries Is Nothing Then
            OpenLibraries.SetValue(Name, Value)
            OpenLibraries.Flush()
            OpenLibraries.Close()
        End If
        OpenLibraries = Nothing
        CloseReg()
    End Sub

    ''' <summary>
    ''' Opens the key with write access, unlike isCourseInstalled. OpenLibraryReg has no Try, so
    ''' refused access throws to the caller instead of returning False.
    ''' </summary>
    Public Shared Function isLibraryInstalled(ByVal SubKey) As Boolean
        Dim Rtn As Microsoft.Win32.RegistryKey
        Rtn = OpenLibraryReg(SubKey, True)

        isLibraryInstalled = False
        ' If NULL - the key does not exist, the library is not installed
        If Rtn Is Nothing Then
            isLibraryInstalled = False
        Else
            ' Library is installed 
            isLibraryInstalled = True
            Rtn.Close()
            Rtn = Nothing
        End If

        CloseReg()
    End Function

    ''' <summary>
    ''' Creates or reopens the library key, writes Filename and Name as strings and sets inHouse to
    ''' 0; CreateStockLibs writes 1 to the same value. All errors are dropped.
    ''' </summary>
    Public Shared Sub CreateNewLibrary(ByVal SubKey, ByVal FileName, ByVal Name)
        Try
            Dim NewKey As Microsoft.Win32.RegistryKey
            NewKey = Registry.LocalMachine.CreateSubKey(LibraryRegKey & SubKey)

            NewKey.SetValue("Filename", FileName, RegistryValueKind.String)
            NewKey.SetValue("Name", Name, RegistryValueKind.String)
            NewKey.SetValue("inHouse", 0, RegistryValueKind.DWord)
            NewKey.Flush()
            NewKey.Close()
            NewKey = Nothing
            CloseReg()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks twice. The first Yes removes the course's registry key. A second Yes also deletes the
    ''' course's five files and, when FolderSize reports 0, the folder holding the course file. File
    ''' deletion runs before the key is deleted, so an exception there ends the method without
    ''' notice and leaves the key in place.
    ''' </summary>
    Public Shared Sub UninstallCourse(ByVal subkey)
        '' This process can not be undone. 
        Try
            Dim sCourseName As String
            Dim sCourseFile As String
            Dim sCourseFlag As String
            Dim sCourseLogo As String
            Dim sCoursePicture As String
            Dim sCourseText As String

            Dim Rtn As MsgBoxResult

            ' GetCourseInfo returns "" for any value it cannot read, so missing values reach the
            ' prompts and Folders.DeleteFile as empty strings.
            sCourseName = GetCourseInfo(subkey, "Name")
            sCourseFile = GetCourseInfo(subkey, "Filename")
            sCourseFlag = GetCourseInfo(subkey, "Flag")
            sCourseLogo = GetCourseInfo(subkey, "Logo")
            sCoursePicture = GetCourseInfo(subkey, "Picture")
            sCourseText = GetCourseInfo(subkey, "Text")

            ' vbDefaultButton1 makes Yes the default button, and vbSystemModal keeps the box above
            ' other windows.
            Rtn = MsgBox("Are you 100% positive you want to uninstall " & sCourseName & "?", vbYesNo + vbCritical + vbQuestion + vbDefaultButton1 + vbSystemModal)
            If Rtn = vbYes Then
                Dim Rtn2 As MsgBoxResult
                Rtn2 = MsgBox("Do you want to permanetly delete all files associated with " & sCourseName & "?", vbYesNo + vbCritical + vbQuestion + vbDefaultButton1 + vbSystemModal)
                If Rtn2 = vbYes Then
                    Folders.DeleteFile(sCourseFile)
                    Folders.DeleteFile(sCourseFlag)
                    Folders.DeleteFile(sCourseLogo)
                    Folders.DeleteFile(sCoursePicture)
                    Folders.DeleteFile(sCourseText)
                    If Folders.FolderSize(My.Computer.FileSystem.GetParentPath(sCourseFile)) = 0 Then
                        Folders.DeleteFolder(My.Computer.FileSystem.GetParentPath(sCourseFile))
                    End If
                End If
                Registry.LocalMachine.DeleteSubKey(CourseRegKey & subkey, False)
                Registry.LocalMachine.Flush()
                CloseReg()
                MsgBox(sCourseName & " has been uninstalled from Tiger Woods PGA Tour Golf 08.", vbCritical + vbQuestion + vbSystemModal)
            Else
                MsgBox("Process Canceled by user, no work was done.", vbCritical + vbQuestion + vbSystemModal)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same two-step flow as UninstallCourse for the single library file. Values read
    ''' through GetLibraryInfo arrive as Nothing rather than "" on failure, and no success message
    ''' is shown at the end.
    ''' </summary>
    Public Shared Sub UninstallLibrary(ByVal subkey)
        '' This process can not be undone. 
        Try
            Dim sLibraryName As String
            Dim sLibraryFile As String
            Dim rtn As MsgBoxResult

            sLibraryName = GetLibraryInfo(subkey, "Name")
            sLibraryFile = GetLibraryInfo(subkey, "Filename")

            rtn = MsgBox("Are you 100% positive you want to uninstall " & sLibraryName & "?", vbYesNo + vbCritical + vbQuestion + vbDefaultButton1 + vbSystemModal)
            If rtn = vbYes Then
                Dim Rtn2 As MsgBoxResult
                Rtn2 = MsgBox("Do you want to permanetly delete " & sLibraryName & "?", vbYesNo + vbCritical + vbQuestion + vbDefaultButton1 + vbSystemModal)
                If Rtn2 = vbYes Then
                    Folders.DeleteFile(sLibraryFile)
                    If Folders.FolderSize(My.Computer.FileSystem.GetParentPath(sLibraryFile)) = 0 Then
                        Folders.DeleteFolder(My.Computer.FileSystem.GetParentPath(sLibraryFile))

                    End If
                End If
                Registry.LocalMachine.DeleteSubKey(LibraryRegKey & subkey, False)
                Registry.LocalMachine.Flush()
                CloseReg()
            Else
                MsgBox("Process Canceled by user, no work was done.")
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
