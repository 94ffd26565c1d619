''' <summary>
''' Logs the user into an online library service and lets them pick among the installed libraries
''' that are not marked in-house. On load it hides CourseList, pre-fills the saved user name and
''' lists those libraries. Start stays disabled until both credential boxes hold text. On click it
''' POSTs the credentials with the comma-joined names of all installed libraries, in-house ones
''' included, and shows the server's reply. Closing the form by any path shows CourseList again.
''' </summary>
Public Class MyLibraries

    Private Sub MyLibraries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CourseList.Hide()

        If My.Settings.Username IsNot Nothing Then
            Me.UsernameText.Text = My.Settings.Username
        End If
        ' Selecting the pre-filled name lets the user type over it at once.
        Me.UsernameText.SelectAll()

        Me.Icon = My.Resources.cs_icon

        Dim i As Integer
        Dim UBoundLibraries As Integer
        Dim MyArray As Array
        Dim IsInHouseLib As Boolean
        Dim IsInHouseCount As Integer

        MyArray = GetRegInfo.GetLibraries() ' Get the installed libraries
        IsInHouseLib = False
        IsInHouseCount = 0
        ' UBound gives -1 for an empty array, so the loop below then runs zero times and the list
        ' stays empty.
        UBoundLibraries = UBound(MyArray)

        For i = 0 To UBoundLibraries

            ' Only libraries whose inHouse value comes back False from isNULLBoolean, called with
            ' False as its second argument, are listed.
            IsInHouseLib = Folders.isNULLBoolean(GetRegInfo.GetLibraryInfo(MyArray(i), "inHouse"), False)

            If IsInHouseLib = False Then
                ' IsInHouseCount counts the rows added so far, so each insert appends. For
                ' libraries A (in-house), B and C, B goes in at index 0 and C at index 1.
                Me.ListBox1.Items.Insert(IsInHouseCount, GetRegInfo.GetLibraryInfo(MyArray(i), "Name"))
                IsInHouseCount += 1
            End If
        Next
        ' Turning on Sorted afterwards re-orders the appended names alphabetically.
        Me.ListBox1.Sorted = True
    End Sub

    Private Sub Credentials_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsernameText.TextChanged, PasswordText.TextChanged
        ' Both boxes must be non-empty; clearing either one disables Start again.
        If Me.UsernameText.Text <> "" And Me.PasswordText.Text <> "" Then
            Me.StartBTN.Enabled = True
        Else
            Me.StartBTN.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns server HTML breaks into message-box line breaks: "Hi&lt;br&gt;there&lt;p&gt;Bye"
    ''' becomes "Hi", newline, "there", blank line, "Bye".
    ''' </summary>
    Function AddMsgBoxBreaks(ByVal varString)
        varString = Replace(varString, "<br>", vbNewLine)
        varString = Replace(varString, "<p>", vbNewLine & vbNewLine)
        AddMsgBoxBreaks = varString
    End Function

    Private Sub StartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartBTN.Click

        ' Inputs are locked while the synchronous request runs, and each failure branch below
        ' unlocks them again.
        Me.StartBTN.Enabled = False
        Me.CancelBTN.Enabled = False
        Me.UsernameText.Enabled = False
        Me.PasswordText.Enabled = False
        Me.ListBox1.Enabled = False

        Dim username As String
        Dim password As String
        Dim myArray As Array
        Dim strData As String
        Dim libraries As String
        Dim requestUrl As String

        ' The form body is URL-encoded, so every character of the two fields reaches the server.
        username = Uri.EscapeDataString(Me.UsernameText.Text)
        password = Uri.EscapeDataString(Me.PasswordText.Text)
        myArray = GetRegInfo.GetLibraries
        ' The cast requires GetLibraries to hold strings. {"A","B"} becomes "A,B".
        libraries = String.Join(",", CType(myArray, String()))


        requestUrl = "http://www.zalrino.com/mylibraries.asp"

        ' For user "bob" and password "p w", this gives
        ' "username=bob&password=p%20w&libraries=A,B".
        strData = "username=" & username & "&password=" & password & "&libraries=" & libraries

        Try
            Dim objRequest As System.Net.WebRequest
            Dim objResponse As System.Net.HttpWebResponse
            Dim objSR As System.IO.StreamReader
            Dim sURLContents As String
            Dim objSW As System.IO.StreamWriter

            objRequest = System.Net.WebRequest.Create(requestUrl)
            objRequest.Method = "POST"
            objRequest.ContentType = "application/x-www-form-urlencoded"
            objRequest.ContentLength = strData.Length
            objSW = New System.IO.StreamWriter(objRequest.GetRequestStream)
            objSW.Write(strData)
            objSW.Close()
            objSW.Dispose()

            objResponse = objRequest.GetResponse()
            objSR = New System.IO.StreamReader(objResponse.GetResponseStream)
            sURLContents = objSR.ReadToEnd
            objSR.Close()
            objSR.Dispose()

            If objResponse.StatusCode = System.Net.HttpStatusCode.OK Then
                MsgBox(AddMsgBoxBreaks(Trim(sURLContents)), MsgBoxStyle.Information)
                Me.CancelBTN.Enabled = True

                ' The load handler reads this setting back to pre-fill the name box.
                My.Settings.Username = Me.UsernameText.Text
                Me.Close()
            Else
                Me.StartBTN.Enabled = True
                Me.CancelBTN.Enabled = True
                Me.UsernameText.Enabled = True
                Me.PasswordText.Enabled = True
                Me.ListBox1.Enabled = True
                MsgBox("Incorrect User Name or Password.", MsgBoxStyle.Information)
            End If
            objRequest.GetResponse.Close()
            Me.CancelBTN.Text = "Done"

        Catch webex As Net.WebException
            Me.StartBTN.Enabled = True
            Me.CancelBTN.Enabled = True
            Me.UsernameText.Enabled = True
            Me.PasswordText.Enabled = True
            Me.ListBox1.Enabled = True
            MsgBox(webex.Message & vbNewLine & vbNewLine & "The most common reason for this is an invalid User Name or Password.", MsgBoxStyle.Information)
        Catch ex As Exception
            Me.StartBTN.Enabled = True
            Me.CancelBTN.Enabled = True
            Me.UsernameText.Enabled = True
            Me.PasswordText.Enabled = True
            Me.ListBox1.Enabled = True
            ' Any other failure shows the full exception text, stack trace included.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub MyLibraries_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This pairs with CourseList.Hide in the load handler, so CourseList reappears after a
        ' cancel or a successful login.
        CourseList.Show()
    End Sub

    Private Sub CancelBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBTN.Click
        Me.Close()
    End Sub

    Private Sub RegisterLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RegisterLink.LinkClicked
        ' Process.Start with a web address opens it in the user's default browser.
        Process.Start("http://www.zalrino.com/register.asp")
    End Sub

    Private Sub ForgotPasswordLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ForgotPasswordLink.LinkClicked
        Process.Start("http://www.zalrino.com/forgotpassword.asp")
    End Sub

End Class
