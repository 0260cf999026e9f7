Imports FirstNote

Public Class UpdateCheckTests
    <Fact>
    Public Sub AGreaterVersionAsksToInstallAndNoGoesOn()
        Using server As New VersionServer("9.9.9.9" & vbLf), dialogs As New Dialogs("No"), window As MainForm = ShowMainForm(server.Url, NewFolder())
            Assert.Equal("There are some updates available, would you like to install them now?", dialogs.Texts(0))
            Assert.StartsWith("Not installing updates.", dialogs.Texts(1))
            Assert.True(window.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheSameVersionWithALineBreakOrPaddedPartsAsksNothingAndShowsBothVersions()
        Dim version As String = ProgramVersion
        ' The second text is the same version with each part after the first written with a leading 0.
        For Each served As String In {version & vbLf, version.Replace(".", ".0")}
            Using server As New VersionServer(served), dialogs As New Dialogs(), window As MainForm = ShowMainForm(server.Url, NewFolder())
                Assert.Empty(dialogs.Texts)
                Assert.Equal("Current Version: " & version, window.VersionValue.Text)
                Assert.Equal("Update Available: " & served.Trim(), window.NewestVer.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AnAddressWhereNothingListensShowsTheError()
        ' FreePort gives a port that it has just released, so nothing listens there and the
        ' request to it fails.
        Using dialogs As New Dialogs(), window As MainForm = ShowMainForm("http://127.0.0.1:" & FreePort() & "/vrs.txt", NewFolder())
            Assert.StartsWith("There has been an error while checking for updates: ", dialogs.Texts(0))
        End Using
    End Sub
End Class
