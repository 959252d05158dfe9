Imports WMPLib

''' <summary>
''' Drives the info and video panels through the title-bar buttons on a started player, checking
''' where each panel docks and the Player/Info or Player/Screen flag saved in config.ini. The video
''' test then sends mouse events to the embedded player. Those events check full screen, the DVD
''' context menu and the commands it sends, and the counter while a disc plays. Each test starts in
''' its own folder, and the title, info and video forms are shared across the test.
''' </summary>
Public Class PanelTests
    <Fact>
    Public Sub InfoButtonDocksThePanelWithTheTagsOfTheCurrentFile()
        Dim folder As String = NewFolder()
        Dim song As String = Wave(folder, "song.wav", 26214)
        Using tagged As TagLib.File = TagLib.File.Create(song)
            tagged.Tag.Title = "Night Train"
            tagged.Tag.Performers = {"Ann Lee"}
            tagged.Tag.Album = "Blue Hours"
            tagged.Tag.Genres = {"Jazz"}
            tagged.Save()
        End Using
        ' The tags are saved before browsing, so the info panel reads them when the file is
        ' loaded.
        Dim main As frmMain = Browse(Start(folder), song)

        FTitle.cmdInfo.PerformClick()
        Assert.True(FInfo.Visible)
        ' The info panel docks to the left of the main window with their bottoms aligned; with
        ' main at Left 300 and an info panel 200 wide, its x is 100.
        Assert.Equal(New Point(main.Left - FInfo.Width, main.Top + main.Height - FInfo.Height), FInfo.Location)
        Assert.Equal("True", Ini(folder, "config.ini").IniReadValue("Player", "Info"))
        Assert.Equal({"Night Train", "Ann Lee", "Blue Hours", "Jazz", "2.5 MB"}, {FInfo.lblTitle.Text, FInfo.lblArtist.Text, FInfo.lblAlbum.Text, FInfo.lblGenre.Text, FInfo.lblSize.Text})

        ' A second click on the same button hides the panel and writes False back, so the button
        ' toggles rather than only showing the panel.
        FTitle.cmdInfo.PerformClick()
        Assert.False(FInfo.Visible)
        Assert.Equal("False", Ini(folder, "config.ini").IniReadValue("Player", "Info"))
    End Sub

    <Fact>
    Public Sub ScreenButtonShowsTheVideoWindowWhoseClicksReachThePlayer()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Browse(Start(folder), Wave(folder, "film.wav", 60))

        FTitle.cmdScreen.PerformClick()
        Assert.True(FVideo.Visible)
        ' Showing the video window pushes the title bar up by the video height, so the title still
        ' sits directly above the stacked windows.
        Assert.Equal(main.Top - FVideo.Height - FTitle.Height, FTitle.Top)
        Assert.Equal("True", Ini(folder, "config.ini").IniReadValue("Player", "Screen"))

        ' A double-click while playing toggles full screen; paused, it does not enter it.
        Dim doubleClick As New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0)
        Raise(FVideo.wmp, "OnMouseDoubleClick", doubleClick)
        Assert.True(FVideo.wmp.fullScreen)
        Raise(FVideo.wmp, "OnMouseDoubleClick", doubleClick)
        Assert.False(FVideo.wmp.fullScreen)
        ' This click pauses playback, so the following double-click must leave full screen off.
        main.cmdPlayPouse.PerformClick()
        Raise(FVideo.wmp, "OnMouseDoubleClick", doubleClick)
        Assert.False(FVideo.wmp.fullScreen)

        ' A right-click shows the DVD menu only on a disc, and its items reach the player.
        Dim menu As ContextMenuStrip = CType(Field(FVideo, "mnuDVD"), ContextMenuStrip)
        Dim rightClick As New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0)
        Raise(FVideo.wmp, "OnMouseClick", rightClick)
        Assert.False(menu.Visible)
        ' Browsing to a file with this disc-style .VOB name puts the player on a disc for the rest
        ' of the test; before that, the right-click above shows no menu.
        Dim disc As String = Path.Combine(folder, "VTS_01_1.VOB")
        File.WriteAllBytes(disc, New Byte(2047) {})
        Browse(main, disc)
        ' The cursor is placed first because the menu must open at the cursor position, which is
        ' checked just after.
        Cursor.Position = FVideo.PointToScreen(New Point(40, 30))
        Raise(FVideo.wmp, "OnMouseClick", rightClick)
        Assert.True(menu.Visible)
        Assert.Equal(Cursor.Position, menu.Location)
        ' Each menu item is clicked in turn, and every one must report its DVD command together
        ' with the disc path.
        Dim told As String = Harness.Told(Sub()
                                              For Each item As ToolStripItem In menu.Items
                                                  item.PerformClick()
                                              Next
                                          End Sub)
        For Each command As String In {"back", "resume", "titleMenu", "topMenu"}
            Assert.Contains("wmp: dvd " & command & " " & disc, told)
        Next
        menu.Close()

        ' Playing a disc, the counter counts each second.
        Assert.True(PumpUntil(Function() main.lblHours.Text & main.lblMinutes.Text & main.lblSeconds.Text = "000003", 5000))

        FTitle.cmdScreen.PerformClick()
        Assert.False(FVideo.Visible)
        ' With the video hidden, the title drops back to sit directly on top of the main window.
        Assert.Equal(main.Top - FTitle.Height, FTitle.Top)
        Assert.Equal("False", Ini(folder, "config.ini").IniReadValue("Player", "Screen"))
    End Sub
End Class
