Imports FirstNote

''' <summary>
''' Each test shows its MainForm with a VersionServer serving ProgramVersion, so the update check
''' sees an equal version and, as UpdateCheckTests expects, raises no update question.
''' </summary>
Public Class MainFormTests
    <Fact>
    Public Sub ListsTheNotesOfOutputPathOnShownAndAgainOnReload()
        ' Only the .1stnote file should be listed, by its name without the extension; other.txt is
        ' there to be left out.
        Dim folder As String = NewFolder("first.1stnote", "other.txt")
        Using server As New VersionServer(ProgramVersion), window As MainForm = ShowMainForm(server.Url, folder)
            Assert.Equal({"first"}, window.NotesListBox.Items.Cast(Of String)())
            ' The second note is written after the form was shown, so it can only appear if the
            ' reload button lists the folder again.
            File.WriteAllText(Path.Combine(folder, "second.1stnote"), "")
            window.ReloadBtn.PerformClick()
            ' The items are sorted before comparing, since this test does not check the order of
            ' the listing.
            Assert.Equal({"first", "second"}, window.NotesListBox.Items.Cast(Of String)().OrderBy(Function(name) name))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickingANoteOpensItsFileInANoteForm()
        Dim folder As String = NewFolder()
        Dim file As String = Path.Combine(folder, "plan.1stnote")
        ' The file holds a %scriptMode% line, the rich text between %richtext% and %richend%, the
        ' ::scriptRichTextFastColored:: separator and then the script; each part should land in
        ' its own box.
        IO.File.WriteAllText(file, "%scriptMode%" & vbCrLf & "%richtext%Buy milk%richend%" & vbCrLf & "::scriptRichTextFastColored::" & vbCrLf & "Dim x = 1" & vbCrLf)
        Using server As New VersionServer(ProgramVersion), window As MainForm = ShowMainForm(server.Url, folder)
            window.NotesListBox.SelectedIndex = 0
            ' ListBox has no public way to fire DoubleClick, so Raise calls its protected
            ' OnDoubleClick through reflection.
            Raise(window.NotesListBox, "OnDoubleClick")
            ' Single fails if the double click opened no NoteForm or more than one.
            Using note As NoteForm = Application.OpenForms.OfType(Of NoteForm).Single()
                Assert.Equal(file, note.Text)
                Assert.Equal("plan", note.TextBox1.Text)
                Assert.Equal("Buy milk", note.RichTextBox1.Text)
                Assert.Equal("Dim x = 1", note.ScriptBox.Text)
                Assert.True(note.ScriptBox.Visible)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ThePlusButtonOpensABlankNote()
        Using server As New VersionServer(ProgramVersion), window As MainForm = ShowMainForm(server.Url, NewFolder())
            window.CreateBtn.PerformClick()
            Using note As NoteForm = Application.OpenForms.OfType(Of NoteForm).Single()
                Assert.Equal("Note", note.Text)
                Assert.Equal("", note.RichTextBox1.Text)
                ' A blank note still offers the item that places a script box.
                Assert.True(note.PlaceAScriptBoxToolStripMenuItem.Available)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheTitleTakesAnotherFontOnEachTickAndStaysCentred()
        Using server As New VersionServer(ProgramVersion), window As MainForm = ShowMainForm(server.Url, NewFolder())
            Dim before As Font = window.TitleLabel.Font
            ' Pump runs timer ticks for 1.5 seconds, so the form's timer can change the title's
            ' font before it is checked.
            Pump(1500)
            Dim title As Label = window.TitleLabel
            Assert.NotSame(before, title.Font)
            Assert.Contains(title.Font.FontFamily, New Drawing.Text.InstalledFontCollection().Families)
            ' Centring uses integer division: in a 400-pixel client area, a 121-pixel text gives
            ' (400 - 121) \ 2 = 139 as its Left.
            Assert.Equal((window.ClientSize.Width - TextRenderer.MeasureText(title.Text, title.Font).Width) \ 2, title.Left)
        End Using
    End Sub

    <Fact>
    Public Sub TheSettingsWindowSavesAnotherNotesFolder()
        Dim folder As String = NewFolder(), other As String = NewFolder("moved.1stnote")
        Using server As New VersionServer(ProgramVersion), window As MainForm = ShowMainForm(server.Url, folder)
            window.SettingsBtn.PerformClick()
            ' ShowDialog runs its own message loop, and in it the Dialogs timer answers the folder
            ' dialog with the path of other.
            Using settingsWindow As SettingsForm = Application.OpenForms.OfType(Of SettingsForm).Single(), dialogs As New Dialogs(other)
                Assert.Equal(folder, settingsWindow.PathValue.Text)
                settingsWindow.ChangeFolderBtn.PerformClick()
            End Using
            ' Reload reads the stored settings back, so this checks that the new folder was saved
            ' and not only set in memory.
            Settings.Reload()
            Assert.Equal(other, Settings.OutputPath)
            window.ReloadBtn.PerformClick()
            Assert.Equal({"moved"}, window.NotesListBox.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub TheFirstStartMakesTheNotesFolderAndStoresTheChosenOne()
        Dim folder As String = NewFolder(), firstNotes As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "First Notes")
        Settings.HasAlreadyLaunchedApp = False
        ' The answers are taken in order by what the first start raises: OK to two message boxes,
        ' folder to the folder dialog, and OK to the box that then shows "SelectedPath : " and the
        ' path.
        Using server As New VersionServer(ProgramVersion), dialogs As New Dialogs("OK", "OK", folder, "OK")
            Settings("UpdateUrl") = server.Url
            Using window As New MainForm()
                ' The first-start work has to happen inside Show, because the form is disposed
                ' right after it.
                window.Show()
            End Using
            Assert.True(Directory.Exists(firstNotes))
            Assert.Equal("SelectedPath : " & folder, dialogs.Texts.Last())
        End Using
        Settings.Reload()
        ' After Reload, both the chosen folder and the launched flag must already have been saved
        ' by the first start.
        Assert.Equal(folder, Settings.OutputPath)
        Assert.True(Settings.HasAlreadyLaunchedApp)
    End Sub
End Class
