<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, answers the message boxes and the SelectFolder
''' dialog they open, and gives each test an empty registry, default settings and its own folder.
''' </summary>
Friend Module Ui
    Private Const GameKey As String = "SOFTWARE\Wow6432Node\EA Sports\Tiger Woods PGA TOUR 08\"
    Private UiThread As Threading.Thread
    Private Marshaller As Form
    Private Answering As Boolean
    ''' <summary>Every form the program has opened.</summary>
    Public ReadOnly KeptForms As New HashSet(Of Form)
    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes; No when empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>The folder SelectFolder answers with; Nothing cancels it.</summary>
    Public FolderToPick As String
    ''' <summary>What each SelectFolder question showed on opening: its path, then its sub-folder box's state when shown.</summary>
    Public ReadOnly FolderQuestions As New List(Of String)
    ''' <summary>The files the next file picker answers with; Nothing cancels it.</summary>
    Public FilesToPick As String()
    Public Work As String

    ''' <summary>
    ''' Starts a test: no game keys, default settings, no answers queued, a new folder.
    ''' </summary>
    Public Sub Fresh()
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f Is Marshaller Then f.Close()
                Next
                TW08Caddiex64.My.MyProject.Forms.CourseList = Nothing
                Marshaller.Activate()
            End Sub)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Wow6432Node\EA Sports", False)
        TW08Caddiex64.My.MySettings.Default.Reset()
        SetCommandLine()
        Messages.Clear()
        Answers.Clear()
        FolderToPick = Nothing
        FolderQuestions.Clear()
        FilesToPick = Nothing
        Work = IO.Path.Combine(IO.Path.GetTempPath(), "tw08test-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Work)
    End Sub

    Public Sub Answer(ParamArray results As DialogResult())
        For Each r In results
            Answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>
    ''' Runs the action on the UI thread and waits for it; a new thread replaces one that an
    ''' Application.Exit ended.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        If UiThread Is Nothing OrElse Not UiThread.IsAlive OrElse Marshaller.IsDisposed Then StartUiThread()
        Dim failure As Exception = Nothing
        Marshaller.Invoke(Sub()
                              Try
                                  action()
                              Catch ex As Exception
                                  failure = ex
                              End Try
                          End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub StartUiThread()
        Dim ready As New Threading.ManualResetEvent(False)
        UiThread = New Threading.Thread(Sub()
                                            ' Shown off screen and active between tests, so a dialog shown next is
                                            ' owned by it and not by a form an earlier test disposed.
                                            Marshaller = New Form With {.ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .Location = New Drawing.Point(-3000, -3000)}
                                            Marshaller.Show()
                                            Dim timer As New Timer With {.Interval = 50}
                                            AddHandler timer.Tick, AddressOf AnswerDialogs
                                            timer.Start()
                                            ready.Set()
                                            Application.Run()
                                        End Sub)
        UiThread.SetApartmentState(Threading.ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        If Answering Then Return
        Answering = True
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Every form stays referenced, so no form or control the program leaves undisposed is
            ' finalized: Mono's finalizers call X from their own thread, racing the UI thread.
            KeptForms.Add(f)
            GC.SuppressFinalize(f)
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.No)
            ElseIf TypeOf f Is SelectFolder AndAlso f.Modal Then
                Dim question = DirectCast(f, SelectFolder)
                FolderQuestions.Add(question.SelectedPath.Text & If(question.DedicatedFolder.Visible, "|" & question.DedicatedFolder.Checked, ""))
                question.SelectedPath.Text = FolderToPick
                f.DialogResult = If(FolderToPick Is Nothing, DialogResult.Cancel, DialogResult.OK)
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim picker = TryCast(f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), FileDialog)
                If picker IsNot Nothing Then
                    ' Types the names in the picker's file name box and presses its Open button.
                    Dim field = Function(name As String) DirectCast(GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(picker), Control)
                    If FilesToPick Is Nothing Then
                        DirectCast(field("cancelButton"), Button).PerformClick()
                    Else
                        field("fileNameComboBox").Text = String.Join(" ", FilesToPick.Select(Function(n) ControlChars.Quote & n & ControlChars.Quote))
                        DirectCast(field("openSaveButton"), Button).PerformClick()
                    End If
                End If
            End If
        Next
        Answering = False
    End Sub

    ''' <summary>
    ''' The arguments My.Application reports, as if the program had been started with them.
    ''' </summary>
    Public Sub SetCommandLine(ParamArray args As String())
        ' My.Application is kept per thread, so it is set on the UI thread.
        Run(Sub() GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .SetValue(TW08Caddiex64.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(args)))
    End Sub

    Public Function MainWindow() As CourseList
        Return TW08Caddiex64.My.MyProject.Forms.CourseList
    End Function

    ''' <summary>
    ''' Writes a registry entry as the game keeps it. kind is Courses or Libraries.
    ''' </summary>
    Public Sub Seed(ByVal kind As String, ByVal guid As String, ByVal name As String, ByVal inHouse As Integer, Optional ByVal filename As String = Nothing)
        Using key = Registry.LocalMachine.CreateSubKey(GameKey & kind & "\" & guid)
            key.SetValue("Name", name)
            key.SetValue("inHouse", inHouse, RegistryValueKind.DWord)
            If filename IsNot Nothing Then key.SetValue("Filename", filename)
        End Using
    End Sub

    Public Function RegValue(ByVal kind As String, ByVal guid As String, ByVal name As String) As Object
        Using key = Registry.LocalMachine.OpenSubKey(GameKey & kind & "\" & guid)
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

    ''' <summary>
    ''' Writes a .tcr or .tcl file: its GUID at bytes 2-17, its name at byte 22, the required
    ''' libraries' GUIDs from byte 268 and their names from byte 804. reqs alternates GUID, name.
    ''' </summary>
    Public Function MakeGameFile(ByVal path As String, ByVal guid As String, ByVal name As String, ParamArray reqs As String()) As String
        Dim data(1399) As Byte
        GuidBytes(guid).CopyTo(data, 2)
        Text.Encoding.ASCII.GetBytes(name).CopyTo(data, 22)
        Dim at As Integer = 804
        For i As Integer = 0 To reqs.Length - 1 Step 2
            GuidBytes(reqs(i)).CopyTo(data, 268 + 8 * i)
            Dim libName = Text.Encoding.ASCII.GetBytes(reqs(i + 1))
            libName.CopyTo(data, at)
            at += libName.Length + 1
        Next
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

    Private Function GuidBytes(ByVal guid As String) As Byte()
        Return New Guid(guid).ToByteArray()
    End Function

    Public Function GuidOf(ByVal n As Integer) As String
        Return "{" & n.ToString("X8") & "-ABCD-EF01-2345-6789ABCDEF01}"
    End Function
End Module
