' Edits one note and stores it as a small tagged text file that SaveNote writes and the Load
' handler parses back, so both must agree on the markers. The file starts with a %pictureMode% or
' %scriptMode% line. A picture note then adds a backtick line holding the image location. Next
' comes the rich text wrapped in %richtext% and %richend%, and, while the script box is shown, a
' ::scriptRichTextFastColored:: line followed by the script. The caption decides whether saving
' asks for a path, startPhrase lets Quit tell an untouched note from an edited one, and the menu
' items switch panels, whose visibility also decides what gets saved.
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Editor for one note: a title, free text, and either a code box or an image panel. The window
''' caption doubles as state: "Note" means an unsaved note, and any other caption is the path of the
''' file it was loaded from or saved to.
''' </summary>
Public Class NoteForm
    ''' <summary>
    ''' Random phrase that Load puts into the script box; Quit compares the script with it to decide
    ''' whether anything was typed.
    ''' </summary>
    Dim startPhrase As String
    ''' <summary>
    ''' Refuses to save unless one of the two panels is shown, since the file format has no form for
    ''' a note with neither. A caption of "Note" leads to a save dialog seeded with the settings
    ''' folder and the trimmed title, and cancelling it writes nothing. After a successful write the
    ''' caption becomes the chosen path, so later saves take the Else branch and overwrite that file
    ''' without asking.
    ''' </summary>
    Sub SaveNote()
        If ScriptBox.Visible = False AndAlso PictureBox1.Visible = False Then
            MsgBox("Please insert a Script Box or Picture Box first!", MsgBoxStyle.Exclamation, "FirstNote")
        Else

            If Text = "Note" Then
                Dim saveFileDialog As New SaveFileDialog()
                saveFileDialog.InitialDirectory = My.Settings.OutputPath
                saveFileDialog.Filter = "FirstNote file (*.1stnote)|*.1stnote"
                saveFileDialog.FileName = TextBox1.Text.Trim()
                If saveFileDialog.ShowDialog() = DialogResult.OK Then
                    Try
                        Using writer As New StreamWriter(saveFileDialog.FileName)
                            ' The mode line must come first because Load tests it with StartsWith;
                            ' when the picture panel is shown it takes precedence over the script
                            ' box for this line.
                            If PictureBox1.Visible = True Then
                                writer.WriteLine("%pictureMode%")
                                writer.WriteLine("`" & PictureBox1.ImageLocation)

                            Else
                                writer.WriteLine("%scriptMode%")
                            End If
                            ' Load takes whatever lies between the first %richtext% and the first
                            ' %richend%, so rich text that itself contains %richend% comes back
                            ' cut at that point.
                            writer.WriteLine("%richtext%" & RichTextBox1.Text & "%richend%")
                            ' The script is written only while its box is shown, so a script
                            ' hidden by switching to a picture is left out of the file.
                            If ScriptBox.Visible = True Then
                                ' The script goes last because Load takes everything after this
                                ' marker and trims it, so leading and trailing blank lines of the
                                ' script are not kept.
                                writer.WriteLine("::scriptRichTextFastColored::")
                                writer.WriteLine(ScriptBox.Text)
                            End If
                        End Using
                        Text = saveFileDialog.FileName

                        MessageBox.Show("Successfully saved file.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        ' Errors from creating or writing the file land here, and the caption
                        ' stays "Note" because the assignment above was skipped.
                        MessageBox.Show("An error occured while saving the file" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Else
                Try
                    ' Overwrites the file named by the caption using the same layout as the dialog
                    ' branch; both branches must stay in step with the parser in NoteForm_Load.
                    Using writer As New StreamWriter(Text)
                        If PictureBox1.Visible = True Then
                            writer.WriteLine("%pictureMode%")
                            writer.WriteLine("`" & PictureBox1.ImageLocation)

                        Else
                            writer.WriteLine("%scriptMode%")
                        End If
                        writer.WriteLine("%richtext%" & RichTextBox1.Text & "%richend%")
                        If ScriptBox.Visible = True Then
                            writer.WriteLine("::scriptRichTextFastColored::")
                            writer.WriteLine(ScriptBox.Text)
                        End If
                    End Using

                    MessageBox.Show("Successfully saved file.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show("An error occured while saving the file" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always seeds the script box with a random phrase. When the caption holds a path, it then
    ''' rebuilds the note from that file, replacing the phrase if the file has a script section.
    ''' </summary>
    Private Sub NoteForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim phrases As List(Of String) = New List(Of String) From {
            "print('Hello, World! :)')",
            "Your Script Here!",
            "Welcome to FirstNote!",
            "Write your script here!",
            "i dont know what to put here",
            "Made by Sam Example",
            "Welcome to FN!",
            "Insert something here.",
            "NO RAW TEXT ALLOWED HERE§§§!!!§!§! ONLY SCRIPT >:(",
            "FirstNote by noteuser#0000",
            "print('I love programming! :D')",
            "hola",
            "i love godot.",
            "script",
            "don't mind me",
            "guten tag",
            "hello!",
            "bonjour"}
            Dim randomGenerator As Random = New Random()
            ' Next(Count) returns a value from 0 to Count - 1, so every phrase in the list can be
            ' picked.
            Dim randomIndex As Integer = randomGenerator.Next(phrases.Count)
            startPhrase = phrases(randomIndex)
            ScriptBox.Text = startPhrase
            If Text = "Note" Then
            Else
                ' Le texte de votre note est un chemin de fichier
                Dim cheminFichier As String = Text

                Dim titreFichier As String = Path.GetFileNameWithoutExtension(cheminFichier)
                TextBox1.Text = titreFichier

                Dim contenuIntegral As String = File.ReadAllText(cheminFichier)
                ' Only the very start of the file is checked. A file starting with neither marker
                ' shows no panel, which leaves both Place menu items visible below.
                Dim startsWithPictureMode As Boolean = (contenuIntegral.StartsWith("%pictureMode%"))
                Dim startsWithScriptMode As Boolean = (contenuIntegral.StartsWith("%scriptMode%"))
                If startsWithPictureMode = True Then
                    Button1.Visible = True
                    ComboBox1.Visible = True
                    PictureBox1.Visible = True
                End If
                If startsWithScriptMode = True Then
                    ScriptBox.Visible = True
                End If
                ' Recherche l'index du préfixe et du suffixe s'il y en a un
                Dim indexPrefixe As Integer = contenuIntegral.IndexOf("%richtext%") + ("%richtext%").Length()
                Dim indexSuffixe As Integer = contenuIntegral.IndexOf("%richend%")

                If indexPrefixe >= 0 AndAlso indexSuffixe >= 0 Then
                    ' For a file starting with %scriptMode%, a line break and
                    ' %richtext%hi%richend%, the start index is 14 + 10 = 24 and %richend% sits at
                    ' 26, so Substring(24, 2) gives hi.
                    Dim texteExtrait As String = contenuIntegral.Substring(indexPrefixe, indexSuffixe - indexPrefixe)
                    RichTextBox1.Text = texteExtrait
                End If

                Dim indexScript As Integer = contenuIntegral.IndexOf("::scriptRichTextFastColored::")


                If indexScript = -1 Then
                Else
                    ' Everything after the marker is the script, trimmed at both ends.
                    Dim texteExtrait As String = contenuIntegral.Substring(indexScript + ("::scriptRichTextFastColored::").Length()).Trim()
                    ScriptBox.Text = texteExtrait
                End If

                ' The image path is the text between the first backtick and the first %richtext%,
                ' trimmed of the line break that SaveNote writes after it. A note without that
                ' backtick line, or with a backtick only in its rich text or script, has no path.
                Dim indexPrefixeImage As Integer = contenuIntegral.IndexOf("`") + ("`").Length()
                Dim indexSuffixeImage As Integer = contenuIntegral.IndexOf("%richtext%")


                ' An absent backtick gives -1 + 1 = 0 and fails the first test. For %pictureMode%,
                ' a line break, a backtick, then C:\a.png, a line break and %richtext%, the start
                ' is 16 and %richtext% is at 26, so the ten characters taken trim to C:\a.png.
                If indexPrefixeImage > 0 AndAlso indexPrefixeImage <= indexSuffixeImage Then
                    Dim texteExtrait As String = contenuIntegral.Substring(indexPrefixeImage, indexSuffixeImage - indexPrefixeImage).Trim()

                    PictureBox1.ImageLocation = texteExtrait
                End If
            End If
        Catch ex As Exception
            ' Any read or parse error is only reported, and the menu check below still runs on
            ' whatever panels were shown before the failure.
            MessageBox.Show("Une erreur est survenue : " & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The Place items are offered only while neither panel is shown, so a loaded note keeps
        ' the panel its file chose.
        If PictureBox1.Visible = False AndAlso ScriptBox.Visible = False Then
            PlaceAPictureBoxToolStripMenuItem.Visible = True
            PlaceAScriptBoxToolStripMenuItem.Visible = True
        Else
            PlaceAScriptBoxToolStripMenuItem.Visible = False
            PlaceAPictureBoxToolStripMenuItem.Visible = False
        End If
    End Sub

    Private Sub ToggleTopMostWindowInFirstPlanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToggleTopMostWindowInFirstPlanToolStripMenuItem.Click
        ' Flips whether the window stays above other windows.
        If Me.TopMost = True Then
            Me.TopMost = False
        Else
            Me.TopMost = True
        End If
    End Sub

    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitToolStripMenuItem.Click
        ' The note counts as untouched only when the rich text is empty, the script is still the
        ' phrase that Load put there and no picture was chosen.
        If RichTextBox1.Text = "" AndAlso ScriptBox.Text = startPhrase AndAlso String.IsNullOrEmpty(PictureBox1.ImageLocation) Then
            Me.Close()
        Else
            ' Yes closes without saving, No calls SaveNote and leaves the form open, and Cancel
            ' does nothing.
            Dim saveprompt = MsgBox("Are you sure you want to quit without saving ?", MsgBoxStyle.YesNoCancel)
            If saveprompt = MsgBoxResult.Yes Then
                Me.Close()
            ElseIf saveprompt = MsgBoxResult.No Then
                SaveNote()
            ElseIf saveprompt = MsgBoxResult.Cancel Then
            End If
        End If
    End Sub

    Private Sub CopyRichTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyRichTextToolStripMenuItem.Click
        ' The empty check matters because Clipboard.SetText throws on an empty string.
        If RichTextBox1.Text <> "" Then Clipboard.SetText(RichTextBox1.Text)
    End Sub

    Private Sub CopyScriptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyScriptToolStripMenuItem.Click
        If ScriptBox.Text <> "" Then Clipboard.SetText(ScriptBox.Text)
    End Sub

    ''' <summary>
    ''' The same three shortcuts are handled here and in the two editors' KeyDown handlers, so any
    ''' change must be made in all three. F1 and F2 copy without an empty check, so empty text makes
    ''' SetText throw and the catch shows its message.
    ''' </summary>
    Private Sub NoteForm_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.Control AndAlso e.KeyCode = Keys.S Then
                SaveNote()
            End If
            If e.KeyCode = Keys.F2 Then
                Clipboard.SetText(RichTextBox1.Text)
                MsgBox("Text copied.", MsgBoxStyle.Information, "FirstNote")
            End If
            If e.KeyCode = Keys.F1 Then
                Clipboard.SetText(ScriptBox.Text)
                MsgBox("Script copied.", MsgBoxStyle.Information, "FirstNote")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same shortcuts as the form handler, for while the script box has focus.
    ''' </summary>
    Private Sub ScriptBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ScriptBox.KeyDown
        Try
            If e.Control AndAlso e.KeyCode = Keys.S Then
                SaveNote()
            End If
            If e.KeyCode = Keys.F2 Then
                Clipboard.SetText(RichTextBox1.Text)
                MsgBox("Text copied.", MsgBoxStyle.Information, "FirstNote")
            End If
            If e.KeyCode = Keys.F1 Then
                Clipboard.SetText(ScriptBox.Text)
                MsgBox("Script copied.", MsgBoxStyle.Information, "FirstNote")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same shortcuts as the form handler, for while the rich text box has focus.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        Try
            If e.Control AndAlso e.KeyCode = Keys.S Then
                SaveNote()
            End If
            If e.KeyCode = Keys.F2 Then
                Clipboard.SetText(RichTextBox1.Text)
                MsgBox("Text copied.", MsgBoxStyle.Information, "FirstNote")
            End If
            If e.KeyCode = Keys.F1 Then
                Clipboard.SetText(ScriptBox.Text)
                MsgBox("Script copied.", MsgBoxStyle.Information, "FirstNote")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SaveNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveNoteToolStripMenuItem.Click
        SaveNote()
    End Sub

    Private Sub CSharpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSharpToolStripMenuItem.Click
        ' Changes only the syntax highlighting of the script box; the chosen language is not
        ' written to the note file.
        ScriptBox.Language = FastColoredTextBoxNS.Language.CSharp
    End Sub

    Private Sub VBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VBToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.VB
    End Sub

    Private Sub HTMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HTMLToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.HTML
    End Sub

    Private Sub XMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XMLToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.XML
    End Sub

    Private Sub SQLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SQLToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.SQL
    End Sub

    Private Sub PHPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PHPToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.PHP
    End Sub

    Private Sub JSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JSToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.JS
    End Sub

    Private Sub LuaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LuaToolStripMenuItem.Click
        ScriptBox.Language = FastColoredTextBoxNS.Language.Lua
    End Sub

    Private Sub RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.Click
        ' Hiding the script box keeps its text in the box, but later saves leave it out.
        If ScriptBox.Visible Then
            ScriptBox.Visible = False
            Button1.Visible = True
            ComboBox1.Visible = True
            PictureBox1.Visible = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Indexes 0 to 4 follow the combo box's item order; any other value, such as -1 with
        ' nothing selected, leaves the mode unchanged. The size mode is not saved in the note
        ' file.
        If ComboBox1.SelectedIndex = 0 Then
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        End If
        If ComboBox1.SelectedIndex = 1 Then
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        End If
        If ComboBox1.SelectedIndex = 2 Then
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        End If
        If ComboBox1.SelectedIndex = 3 Then
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        End If
        If ComboBox1.SelectedIndex = 4 Then
            PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim result As DialogResult

        ' No filter is set, so any file can be chosen; its path becomes the location that SaveNote
        ' stores after the backtick.
        Dim fileBrowser1 As OpenFileDialog = New OpenFileDialog()
        result = fileBrowser1.ShowDialog()

        If result = DialogResult.OK Then
            PictureBox1.ImageLocation = fileBrowser1.FileName
        End If
    End Sub


    Private Sub RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.Click
        ' The image location stays set, so Quit still treats the note as changed, but SaveNote no
        ' longer writes it because the picture panel is hidden.
        If PictureBox1.Visible Then
            PictureBox1.Visible = False
            Button1.Visible = False
            ComboBox1.Visible = False
            ScriptBox.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Hides and disables both Place items so this route yields a single panel; Load only sets
    ''' their Visible flag, once, when the form opens.
    ''' </summary>
    Private Sub PlaceAScriptBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlaceAScriptBoxToolStripMenuItem.Click
        ScriptBox.Visible = True
        PlaceAPictureBoxToolStripMenuItem.Visible = False
        PlaceAPictureBoxToolStripMenuItem.Enabled = False
        PlaceAScriptBoxToolStripMenuItem.Visible = False
        PlaceAScriptBoxToolStripMenuItem.Enabled = False
    End Sub

    Private Sub PlaceAPictureBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlaceAPictureBoxToolStripMenuItem.Click
        ' Shows the picker button and size-mode box together with the picture, as the other panel
        ' switches do.
        PictureBox1.Visible = True
        Button1.Visible = True
        ComboBox1.Visible = True
        PlaceAPictureBoxToolStripMenuItem.Visible = False
        PlaceAPictureBoxToolStripMenuItem.Enabled = False
        PlaceAScriptBoxToolStripMenuItem.Visible = False
        PlaceAScriptBoxToolStripMenuItem.Enabled = False
    End Sub

    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        Try
            ' Only locations that IsImageLocation accepts are handed to Process.Start; a failure
            ' shows the message first and then the full exception text.
            If IsImageLocation(PictureBox1.ImageLocation) Then
                Process.Start(PictureBox1.ImageLocation)
            End If
        Catch ex As Exception
            MsgBox("Error : " & ex.Message)
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a location only if its extension matches one of the installed image decoders. Empty
    ''' input, extensionless names and absolute addresses other than file, http or https are
    ''' rejected.
    ''' </summary>
    Private Function IsImageLocation(location As String) As Boolean
        If String.IsNullOrEmpty(location) Then Return False
        Dim parsed As Uri = Nothing
        Dim target As String = location
        ' Plain paths such as C:\a.png parse as file URIs and keep the raw string. A web address
        ' whose path is /x.PNG followed by ?v=1 is checked through AbsolutePath, so the query is
        ' ignored and the extension is .PNG.
        If Uri.TryCreate(location, UriKind.Absolute, parsed) AndAlso Not parsed.IsFile Then
            If parsed.Scheme <> Uri.UriSchemeHttp AndAlso parsed.Scheme <> Uri.UriSchemeHttps Then Return False
            target = parsed.AbsolutePath
        End If
        Dim extension As String = Path.GetExtension(target)
        If String.IsNullOrEmpty(extension) Then Return False
        ' Each decoder lists patterns such as *.BMP;*.DIB joined by semicolons; each one is
        ' trimmed, stripped of its leading asterisk and compared with the extension, ignoring
        ' case.
        For Each codec As ImageCodecInfo In ImageCodecInfo.GetImageDecoders()
            For Each pattern As String In codec.FilenameExtension.Split(";"c)
                If String.Equals(pattern.Trim().TrimStart("*"c), extension, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
        Next
        Return False
    End Function
End Class
