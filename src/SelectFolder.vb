''' <summary>
''' Asks InstallFiles for the folder to install a course or library into. The caller fills the
''' texts and check boxes, and reads SelectedPath when ShowDialog returns OK.
''' </summary>
Public Class SelectFolder

    Private Sub BrowseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseBtn.Click
        With FolderBrowser
            .ShowNewFolderButton = True
            If Folders.Exists(SelectedPath.Text) Then .SelectedPath = SelectedPath.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                SelectedPath.Text = .SelectedPath
            End If
        End With
    End Sub

End Class
