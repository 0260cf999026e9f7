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
    Public Sub TheSameVersionWithALineBreakAsksNothingAndShowsBothVersions()
        Dim version As String = ProgramVersion
        Using server As New VersionServer(version & vbLf), dialogs As New Dialogs(), window As MainForm = ShowMainForm(server.Url, NewFolder())
            Assert.Empty(dialogs.Texts)
            Assert.Equal("Current Version: " & version, window.VersionValue.Text)
            Assert.Equal("Update Available: " & version, window.NewestVer.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnAddressWhereNothingListensShowsTheError()
        Using dialogs As New Dialogs(), window As MainForm = ShowMainForm("http://127.0.0.1:" & FreePort() & "/vrs.txt", NewFolder())
            Assert.StartsWith("There has been an error while checking for updates: ", dialogs.Texts(0))
        End Using
    End Sub
End Class
