''' <summary>
''' Drives the MyLibraries form against the local sign-in service from Service.Start, reached
''' through http_proxy on a fixed port. Sync fills in the user name and password, presses Start and
''' returns whether the form stayed open. It stops the service in Finally even when an assertion
''' fails.
''' </summary>
Public Class MyLibrariesTests
    Private Const Port As Integer = 18931

    Private Function Sync(ByVal password As String) As Boolean
        Dim stillOpen As Boolean
        ' The program reaches the service through the standard proxy setting.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port)
        ' The password mixes é, &, =, + and %. The service splits the body on & and =, then
        ' unescapes without turning + into a space, so each of these must arrive percent-encoded
        ' to match.
        Dim service = MyLibrariesService.Service.Start(Port, "alice smith", "sécret & co=1+2%")
        Try
            Run(Sub()
                    Dim form As New MyLibraries()
                    form.Show()
                    Assert.Equal({"Oak Lib", "Pines Lib"}, form.ListBox1.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                    form.UsernameText.Text = "alice smith"
                    Assert.False(form.StartBTN.Enabled)
                    form.PasswordText.Text = password
                    Assert.True(form.StartBTN.Enabled)
                    form.StartBTN.PerformClick()
                    stillOpen = form.Visible
                End Sub)
        Finally
            service.Stop()
        End Try
        Return stillOpen
    End Function

    Private Sub SeedLibraries()
        Seed("Libraries", GuidOf(7), "Pines Lib", 0)
        Seed("Libraries", GuidOf(8), "Oak Lib", 0)
        Seed("Libraries", GuidOf(9), "Stock Lib", 1)
    End Sub

    <Fact>
    Public Sub SyncShowsTheServiceAnswerAndKeepsTheUserName()
        Fresh()
        SeedLibraries()
        ' The password holds characters that a form body must encode.
        Assert.False(Sync("sécret & co=1+2%"))
        ' Closing the form shows the main window again, which reports that no course is installed.
        Assert.Equal("Welcome alice smith." & vbNewLine & vbNewLine & "3 libraries received." & vbNewLine & "Your MyLibraries list is up to date.", Messages(0))
        ' The service's <p> and <br> reach the message as a blank line and a line break, and three
        ' posted libraries are counted although Stock Lib is not listed. The user name is saved
        ' only after a successful login.
        Assert.Equal("alice smith", TW08Caddiex64.My.MySettings.Default.Username)
    End Sub

    <Fact>
    Public Sub RefusedLoginKeepsTheFormOpen()
        Fresh()
        SeedLibraries()
        Assert.True(Sync("wrong"))
        Assert.Single(Messages)
        Assert.Contains("401", Messages(0))
        Assert.Contains("The most common reason for this is an invalid User Name or Password.", Messages(0))
        Assert.Equal("", TW08Caddiex64.My.MySettings.Default.Username)
    End Sub
End Class
