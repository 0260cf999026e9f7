' Main window of a note-taking app. On load it fetches a version string from a web address and may
' start an updater and close. On first launch it creates a folder in Documents and asks which
' folder notes are saved in, keeping the answer in My.Settings. It then lists the .1stnote files
' found in that saved folder. Double-clicking a listed note opens it in a NoteForm, and a timer
' keeps changing the title's font.
Imports System.IO
Imports System.Net
Public Class MainForm
    ''' <summary>
    ''' Copy taken when the form is built; the methods below read My.Settings.OutputPath directly,
    ''' so they see a folder chosen during this first launch.
    ''' </summary>
    Dim OutputPath As String = My.Settings.OutputPath
    ''' <summary>
    ''' Read once when the form is built. Setting it later does not change this field.
    ''' </summary>
    Dim HasAlreadyLaunchedApp = My.Settings.HasAlreadyLaunchedApp
    Dim random As New Random()
    Dim installedFonts As New System.Drawing.Text.InstalledFontCollection
    ''' <summary>
    ''' Runs before any first-launch setup in MainForm_Load. Both outcomes matter to the caller:
    ''' closing disposes the form, while an error only hides it.
    ''' </summary>
    Public Sub UpdateCheck()
        Try
            Dim request As HttpWebRequest
            request = CType(WebRequest.Create(My.Settings.UpdateUrl), HttpWebRequest)
            ' A failed request throws here and goes straight to the Catch block, so neither
            ' version label is filled.
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Dim sr As New StreamReader(response.GetResponseStream())
            ' The whole response body is the version text, trimmed of its line break.
            Dim line As String = sr.ReadToEnd().Trim()
            response.Close()
            ' If the downloaded text or this version is not a valid version string, New Version
            ' throws below and the Catch block reports it.
            Dim currentVrs As String = Application.ProductVersion
            VersionValue.Text = "Current Version: " + currentVrs
            NewestVer.Text = "Update Available: " + line

            ' Compared as versions, part by part, so 1.0.0.10 is newer than 1.0.0.9.
            If New Version(line) > New Version(currentVrs) Then
                TopMost = False
                Dim result As MsgBoxResult = MsgBox("There are some updates available, would you like to install them now?", MsgBoxStyle.YesNo, "FirstNote Updater")
                If result = MsgBoxResult.Yes Then
                    Dim updaterPath As String = Path.Combine(Application.StartupPath, "updater.exe")
                    Dim startInfo As New ProcessStartInfo()
                    startInfo.FileName = updaterPath
                    Process.Start(startInfo)
                    ' Exit Sub leaves only UpdateCheck. MainForm_Load stops after it once the
                    ' form is closed.
                    Me.Close()
                    Exit Sub
                Else
                    MsgBox("Not installing updates. This message will show everytime you start FirstNote again.", MsgBoxStyle.Information, "FirstNote Updater")
                End If
            End If
        Catch ex As Exception
            TopMost = False
            MsgBox("There has been an error while checking for updates: " + ex.Message, MsgBoxStyle.Critical)
            MsgBox(ex.ToString(), MsgBoxStyle.Critical)
            ' Hiding does not dispose the form, so MainForm_Load goes on with first-launch setup
            ' after an error.
            Me.Hide()
        End Try
    End Sub
    ''' <summary>
    ''' This Documents folder is separate from the output path unless the user picks it in the
    ''' dialog that follows.
    ''' </summary>
    Private Sub CreateFirstNotesFolder()
        ' Définition du chemin pour le dossier "First Notes" dans le dossier "Documents"
        Dim folderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "First Notes")

        ' Vérifier si le dossier "First Notes" existe déjà, sinon le créer
        If Not Directory.Exists(folderPath) Then
            Try
                ' Création du dossier
                Directory.CreateDirectory(folderPath)
                MessageBox.Show("The folder was successfully created.", "FirstNote", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                ' Gérer les erreurs éventuelles
                MessageBox.Show("We couldn't create the First Notes folder: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    Private Sub FontChangerTimer_Tick(sender As Object, e As EventArgs) Handles FontChangerTimer.Tick
        ' Next(n) returns an index from 0 to n - 1.
        Dim randomIndex As Integer = random.Next(installedFonts.Families.Length)
        Dim randomFontFamily As FontFamily = installedFonts.Families(randomIndex)
        Dim oldFont As Drawing.Font = TitleLabel.Font
        TitleLabel.Font = New Drawing.Font(randomFontFamily, TitleLabel.Font.Size, TitleLabel.Font.Style)
        ' The label now holds the new font, so the old one is released here to avoid leaking a GDI
        ' handle on every tick.
        oldFont.Dispose()
        Dim labelWidth As Integer = TextRenderer.MeasureText(TitleLabel.Text, TitleLabel.Font).Width
        Dim parentWidth As Integer = Me.ClientSize.Width
        ' Centers the label horizontally, e.g. client width 800 and text width 300 give x = (800 -
        ' 300) \ 2 = 250.
        Dim x As Integer = (parentWidth - labelWidth) \ 2
        TitleLabel.Left = x
    End Sub

    Private Sub SettingsBtn_Click(sender As Object, e As EventArgs) Handles SettingsBtn.Click
        SettingsForm.Show()
    End Sub
    Private Sub DisplayNoteFiles()
        Dim folderPath As String = My.Settings.OutputPath

        ' Cleared first, so a missing folder leaves the list empty.
        NotesListBox.Items.Clear()
        If Directory.Exists(folderPath) Then
            ' Only the folder's top level is searched, not its subfolders.
            Dim files As String() = Directory.GetFiles(folderPath, "*.1stnote")

            For Each file As String In files
                Dim fileName As String = Path.GetFileNameWithoutExtension(file)
                NotesListBox.Items.Add(fileName)
            Next
        End If
    End Sub
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateCheck()
        If IsDisposed Then Exit Sub
        Try
            ' The flag is untyped, so both checks are late-bound comparisons. Setup runs only when
            ' it equals False.
            If HasAlreadyLaunchedApp = True Then
                Exit Sub
            ElseIf HasAlreadyLaunchedApp = False Then
                CreateFirstNotesFolder()
                MsgBox("Please select a path folder. Your notes will be saved in this folder later. If you don't choose any folder, it will be the default save folder. Don't worry, saving your notes in a specific folder won't make you earn time or something.", MsgBoxStyle.Information, "Before Starting to take FirstNotes.")
                Dim folderDialog As New FolderBrowserDialog
                Dim result As DialogResult = folderDialog.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then
                    Dim selectedPath As String = folderDialog.SelectedPath
                    My.Settings.OutputPath = selectedPath
                    MessageBox.Show("SelectedPath : " & selectedPath, "Folder", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The flag is set only on OK. After Cancel, the startup folder is saved but
                    ' the flag stays False, so the setup prompt returns on the next launch.
                    My.Settings.HasAlreadyLaunchedApp = True
                Else
                    My.Settings.OutputPath = Application.StartupPath
                End If
                ' Saving here keeps both settings for later launches, whichever branch ran.
                My.Settings.Save()
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.ToString)
        End Try

    End Sub
    Private Sub CreateBtn_Click(sender As Object, e As EventArgs) Handles CreateBtn.Click
        NoteForm.Show()
    End Sub
    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The list is filled on Shown rather than Load, so it uses the folder that was just chosen
        ' during first-launch setup.
        DisplayNoteFiles()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim startInfo As New ProcessStartInfo()
        startInfo.FileName = My.Settings.OutputPath
        ' Opens the current save folder by handing its path to Process.Start.
        Process.Start(startInfo)
    End Sub

    Private Sub NotesListBox_DoubleClick(sender As Object, e As EventArgs) Handles NotesListBox.DoubleClick
        If NotesListBox.SelectedIndex <> -1 Then
            Dim selectedItem As String = NotesListBox.SelectedItem.ToString()
            Dim filePath As String = Path.Combine(My.Settings.OutputPath, selectedItem & ".1stnote")
            ' Each double-click makes a new NoteForm, so several notes can be open at once. The
            ' Create button instead shows the single default instance.
            Dim noteWindow As New NoteForm()
            ' The only thing the window is given about the note is its full path, passed as the
            ' title text.
            noteWindow.Text = filePath
            noteWindow.Show()
        End If
    End Sub

    Private Sub ReloadBtn_Click(sender As Object, e As EventArgs) Handles ReloadBtn.Click
        DisplayNoteFiles()
    End Sub

    Private Sub NotesListBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NotesListBox.SelectedIndexChanged

    End Sub
End Class
