Namespace My

    ''' <summary>
    ''' The program's start: CourseList is the main form and SplashScreen1 shows while it loads.
    ''' Not single-instance, so a file given on the command line always reaches CourseList's Load.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TW08Caddiex64.CourseList
            Me.SaveMySettingsOnExit = Global.TW08Caddiex64.My.MySettings.Default.SaveSettings
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateSplashScreen()
            ' Its own instance, as on Windows where the splash runs on a thread of its own, so it
            ' stays up for MinimumSplashScreenDisplayTime after CourseList's Load.
            Me.SplashScreen = New Global.TW08Caddiex64.SplashScreen1()
        End Sub
    End Class
End Namespace
