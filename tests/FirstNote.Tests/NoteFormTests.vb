Imports FirstNote

''' <summary>
''' OpenNote's caption is either a file path, which the tests expect the form to load, or "Note" for
''' a blank note; Dialogs records each message box and answers it OK unless it is told otherwise.
''' </summary>
Public Class NoteFormTests
    ''' <summary>
    ''' A saved script note in the layout the form reads: marker line, rich text between %richtext%
    ''' and %richend%, the ::scriptRichTextFastColored:: separator, then the script.
    ''' </summary>
    Private Const ScriptNote As String = "%scriptMode%" & vbCrLf & "%richtext%old text%richend%" & vbCrLf & "::scriptRichTextFastColored::" & vbCrLf & "old script" & vbCrLf

    <Fact>
    Public Sub AScriptNoteIsSavedOverItsFileAndReadBack()
        Dim file As String = NoteFile(ScriptNote)
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote(file)
            ' A script note keeps no picture path, both before saving and after reopening.
            Assert.True(String.IsNullOrEmpty(note.PictureBox1.ImageLocation))
            ' The rich text holds a line feed and backticks, so reading it back checks that the
            ' file layout neither loses nor changes them.
            note.RichTextBox1.Text = "first `line`" & vbLf & "second line"
            note.ScriptBox.Text = "print('hi')"
            note.SaveNoteToolStripMenuItem.PerformClick()
            ' Saving over an existing file should show exactly one box, with this text.
            Assert.Equal({"Successfully saved file."}, dialogs.Texts)
        End Using
        Using dialogs As New Dialogs(), reopened As NoteForm = OpenNote(file)
            ' Opening a saved note should raise no message box.
            Assert.Empty(dialogs.Texts)
            Assert.True(String.IsNullOrEmpty(reopened.PictureBox1.ImageLocation))
            ' TextBox1 is expected to hold the file's name without its extension, here "note" from
            ' note.1stnote.
            Assert.Equal("note", reopened.TextBox1.Text)
            Assert.Equal("first `line`" & vbLf & "second line", reopened.RichTextBox1.Text)
            Assert.Equal("print('hi')", reopened.ScriptBox.Text)
            Assert.True(reopened.ScriptBox.Visible)
            Assert.False(reopened.PictureBox1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub APictureNoteIsSavedOverItsFileAndReadBackWithItsExactPath()
        Dim file As String = NoteFile(ScriptNote), picture As String = Path.Combine(NewFolder(), "shot.png")
        ' From the test's output folder, the path climbs five folders to reach blank.png under
        ' src/Resources, and the picture is copied into a new folder of its own.
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "src", "Resources", "blank.png"), picture)
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote(file)
            note.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.PerformClick()
            note.PictureBox1.ImageLocation = picture
            note.RichTextBox1.Text = "caption"
            note.SaveNoteToolStripMenuItem.PerformClick()
        End Using
        Using reopened As NoteForm = OpenNote(file)
            Assert.True(reopened.PictureBox1.Visible)
            Assert.False(reopened.ScriptBox.Visible)
            Assert.Equal("caption", reopened.RichTextBox1.Text)
            ' The picture's path must come back exactly as it was saved, not only its image.
            Assert.Equal(picture, reopened.PictureBox1.ImageLocation)
        End Using
    End Sub

    <Fact>
    Public Sub CtrlSInTheRichTextSaves()
        Dim file As String = NoteFile(ScriptNote)
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote(file)
            note.RichTextBox1.Text = "saved by key"
            ' Keys.Control Or Keys.S stands for Ctrl+S; Raise calls the box's protected OnKeyDown,
            ' so the form's KeyDown handler runs.
            Raise(note.RichTextBox1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.S))
            ' Contains is used instead of Equal because only the rich-text part of the file is
            ' checked.
            Assert.Contains("%richtext%saved by key%richend%", IO.File.ReadAllText(file))
        End Using
    End Sub

    <Fact>
    Public Sub SavingWithNeitherBoxWarnsAndWritesNothing()
        ' OutputPath points to a new empty folder, which must still be empty after the refused
        ' save.
        Settings.OutputPath = NewFolder()
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote("Note")
            note.SaveNoteToolStripMenuItem.PerformClick()
            Assert.Equal({"Please insert a Script Box or Picture Box first!"}, dialogs.Texts)
            Assert.Empty(Directory.GetFiles(Settings.OutputPath))
        End Using
    End Sub

    <Fact>
    Public Sub ThePlaceItemsShowTheirBoxAndHideBothItems()
        Using forScript As NoteForm = OpenNote("Note"), forPicture As NoteForm = OpenNote("Note")
            forScript.PlaceAScriptBoxToolStripMenuItem.PerformClick()
            forPicture.PlaceAPictureBoxToolStripMenuItem.PerformClick()
            Assert.True(forScript.ScriptBox.Visible)
            ' Placing a picture box also shows Button1 and ComboBox1 beside it.
            Assert.True(forPicture.PictureBox1.Visible AndAlso forPicture.Button1.Visible AndAlso forPicture.ComboBox1.Visible)
            For Each note As NoteForm In {forScript, forPicture}
                ' Once either box is placed, both place items are expected to be unavailable.
                Assert.False(note.PlaceAScriptBoxToolStripMenuItem.Available OrElse note.PlaceAPictureBoxToolStripMenuItem.Available)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheSwapItemsSwapTheBoxes()
        Using note As NoteForm = OpenNote(NoteFile(ScriptNote))
            note.RemoveScriptBoxAndPlaceAPictureBoxToolStripMenuItem.PerformClick()
            Assert.True(note.PictureBox1.Visible AndAlso Not note.ScriptBox.Visible)
            note.RemovePictureBoxAndPlaceAScriptBoxToolStripMenuItem.PerformClick()
            ' Going back to a script box should hide ComboBox1 as well, not only the picture.
            Assert.True(note.ScriptBox.Visible AndAlso Not note.PictureBox1.Visible AndAlso Not note.ComboBox1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheSizeModeListSetsThePicturesSizeMode()
        Using note As NoteForm = OpenNote("Note")
            Dim modes As PictureBoxSizeMode() = {PictureBoxSizeMode.Normal, PictureBoxSizeMode.CenterImage, PictureBoxSizeMode.StretchImage, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.AutoSize}
            ' The list is expected to map indexes 0 to 4 onto Normal, CenterImage, StretchImage,
            ' Zoom and AutoSize; stepping down from 4 makes every assignment a different index
            ' from the one before.
            For index As Integer = modes.Length - 1 To 0 Step -1
                note.ComboBox1.SelectedIndex = index
                Assert.Equal(modes(index), note.PictureBox1.SizeMode)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheCopyItemsAndKeysPutTheTextsOnTheClipboard()
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote(NoteFile(ScriptNote))
            note.CopyScriptToolStripMenuItem.PerformClick()
            Assert.Equal("old script", Clipboard.GetText())
            note.CopyRichTextToolStripMenuItem.PerformClick()
            Assert.Equal("old text", Clipboard.GetText())
            ' F1 in the rich text copies the script, and F2 in the script box copies the rich
            ' text, so each key copies the other box.
            Raise(note.RichTextBox1, "OnKeyDown", New KeyEventArgs(Keys.F1))
            Assert.Equal("old script", Clipboard.GetText())
            Raise(note.ScriptBox, "OnKeyDown", New KeyEventArgs(Keys.F2))
            Assert.Equal("old text", Clipboard.GetText())
            ' Only the two keys should raise a box; the two menu copies are expected to copy
            ' silently.
            Assert.Equal({"Script copied.", "Text copied."}, dialogs.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub CopyingAnEmptyBoxByKeyShowsTheErrorAndByMenuLeavesTheClipboard()
        Using dialogs As New Dialogs(), note As NoteForm = OpenNote("Note")
            ' F2 with an empty rich text should still show one box, but not the success text.
            Raise(note.ScriptBox, "OnKeyDown", New KeyEventArgs(Keys.F2))
            Assert.NotEqual("Text copied.", dialogs.Texts.Single())
            Clipboard.SetText("kept")
            note.CopyRichTextToolStripMenuItem.PerformClick()
            note.ScriptBox.Text = ""
            note.CopyScriptToolStripMenuItem.PerformClick()
            ' Neither menu copy may touch the clipboard when its box is empty, so "kept" must
            ' survive both.
            Assert.Equal("kept", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub ToggleTopMostFlipsTopMost()
        Using note As NoteForm = OpenNote("Note")
            note.ToggleTopMostWindowInFirstPlanToolStripMenuItem.PerformClick()
            Assert.True(note.TopMost)
            note.ToggleTopMostWindowInFirstPlanToolStripMenuItem.PerformClick()
            Assert.False(note.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub AScriptSyntaxItemColoursTheKeywordsOfItsLanguage()
        Using note As NoteForm = OpenNote("Note")
            note.ScriptBox.Text = "local Dim"
            note.LuaToolStripMenuItem.PerformClick()
            ' With Lua chosen, "local" at index 0 is a keyword and takes a colour, while "Dim" at
            ' index 6 keeps ForeColor; choosing VB should swap the two.
            Assert.NotEqual(TextColour(note, 0), TextColour(note, 6))
            Assert.Equal(note.ScriptBox.ForeColor.ToArgb(), TextColour(note, 6).ToArgb())
            note.VBToolStripMenuItem.PerformClick()
            Assert.Equal(note.ScriptBox.ForeColor.ToArgb(), TextColour(note, 0).ToArgb())
            Assert.NotEqual(note.ScriptBox.ForeColor.ToArgb(), TextColour(note, 6).ToArgb())
        End Using
    End Sub

    ''' <summary>The colour of the script's text at one place: RichTextBox's own SelectionColor.</summary>
    Private Shared Function TextColour(note As NoteForm, index As Integer) As Color
        ' Reading the colour moves the box's selection to the one character at index.
        Dim text As RichTextBox = note.ScriptBox
        text.Select(index, 1)
        Return text.SelectionColor
    End Function

    <Fact>
    Public Sub QuitClosesOnYesSavesOnNoAndStaysOnCancel()
        Dim file As String = NoteFile(ScriptNote)
        ' The answers are used in order: Cancel for the first quit question, No and then OK for
        ' the second quit and the save box that follows, and Yes for the third quit.
        Using dialogs As New Dialogs("Cancel", "No", "OK", "Yes"), note As NoteForm = OpenNote(file)
            note.RichTextBox1.Text = "changed"
            note.QuitToolStripMenuItem.PerformClick()
            Assert.True(note.Visible)
            ' Cancel should leave both the form and the file as they were.
            Assert.Contains("old text", IO.File.ReadAllText(file))
            note.QuitToolStripMenuItem.PerformClick()
            Assert.True(note.Visible)
            ' No saves the changed text but keeps the form open.
            Assert.Contains("changed", IO.File.ReadAllText(file))
            note.QuitToolStripMenuItem.PerformClick()
            Assert.False(note.Visible)
        End Using
    End Sub
End Class
