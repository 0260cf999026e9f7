''' <summary>
''' Shows the notes folder and picks another one, which is saved to My.Settings at once.
''' </summary>
Public Class SettingsForm
    Private Sub SettingsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PathValue.Text = My.Settings.OutputPath
    End Sub

    Private Sub ChangeFolderBtn_Click(sender As Object, e As EventArgs) Handles ChangeFolderBtn.Click
        Dim folderDialog As New FolderBrowserDialog
        If folderDialog.ShowDialog() = DialogResult.OK Then
            My.Settings.OutputPath = folderDialog.SelectedPath
            My.Settings.Save()
            PathValue.Text = folderDialog.SelectedPath
        End If
    End Sub
End Class
