''' <summary>
''' Starts the player from folders seeded with config.ini and playlist.ini values, and checks the
''' windows against them. Title, video and main are stacked at the saved Top and Left, the playlist
''' docks to the right and info to the left. The saved volume and language take effect, skins and
''' the playlist load, and an info.ini records the folder and version. A second test uses child
''' processes to check that the saved file is only opened while a file named on the command line is
''' opened and played.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsTheWindowsAtTheSavedPlaceWithTheSavedSettings()
        ' Each argument seeds config.ini as Section/Key=Value.
        Dim folder As String = NewFolder("Position/Top=400", "Position/Left=300", "Player/Screen=True", "Player/Playlist=True", "Player/Info=True", "Player/Volume=30")
        ' The playlist is stored as an item count plus one numbered key per item.
        Ini(folder, "playlist.ini").IniWriteValue("Playlist", "Items", "2")
        Ini(folder, "playlist.ini").IniWriteValue("Playlist", "0", "/music/a.mp3")
        Ini(folder, "playlist.ini").IniWriteValue("Playlist", "1", "/music/b.mp3")

        Dim main As frmMain = Start(folder)

        Assert.True(main.Visible)
        Assert.Equal(New Point(300, 400), main.Location)
        Assert.True(FTitle.Visible)
        ' Stacked bottom to top: main at y 400, the video just above it, the title above the
        ' video.
        Assert.Equal(New Point(300, 400 - FVideo.Height - FTitle.Height), FTitle.Location)
        Assert.True(FVideo.Visible)
        Assert.Equal(New Point(300, 400 - FVideo.Height), FVideo.Location)
        Assert.True(FPlaylist.Visible)
        Assert.Equal(New Point(300 + main.Width, 400 + main.Height - FPlaylist.Height), FPlaylist.Location)
        Assert.True(FInfo.Visible)
        Assert.Equal(New Point(300 - FInfo.Width, 400 + main.Height - FInfo.Height), FInfo.Location)
        Assert.Equal(30, FVideo.wmp.settings.volume)
        Assert.Equal("English", Instances.Language)
        Assert.Equal("File Information", FInfo.lblInfo.Text)
        Assert.NotNull(main.BackgroundImage)
        Assert.NotNull(FTitle.BackgroundImage)
        Assert.Equal({"/music/a.mp3", "/music/b.mp3"}, FPlaylist.lstPlaylist.Items.Cast(Of String)())
        ' info.ini is written under the test folder joined with a Windows-style path, so it can be
        ' read back here.
        Dim info As New IniFile(folder & "/C:/Program Files/Common Files/LannoTo Software/BHplayer/info.ini")
        Assert.Equal(folder, info.IniReadValue("Info", "Path"))
        ' The version is kept as four separate keys and joined with dots.
        Assert.Equal("1.0.0.0", String.Join(".", {"Major", "Minor", "Build", "Revision"}.Select(Function(part) info.IniReadValue("Info", part))))
    End Sub

    <Fact>
    Public Sub StartLoadsTheSavedFileAndPlaysAFileNamedOnTheCommandLine()
        Dim folder As String = NewFolder()
        Dim saved As String = Wave(folder, "saved.wav", 5)
        Dim named As String = Wave(folder, "named.wav", 5)
        Ini(folder, "bhplayer.ini").IniWriteValue("Save", "File", saved)

        Dim told As String = RunChild(folder, "", "", False, "wmp: open")
        Assert.Contains("wmp: open " & saved, told)
        ' A saved file is opened at start but not played.
        Assert.DoesNotContain("wmp: play", told)

        ' A quoted path on the command line is both opened and played.
        told = RunChild(folder, "", """" & named & """", False, "wmp: play")
        Assert.Contains("wmp: open " & named, told)
        Assert.Contains("wmp: play " & named, told)
    End Sub
End Class
