Imports WMPLib

''' <summary>
''' Checks the transport controls of a started player against the embedded player's state, the
''' play/pause icon and the counter timer. Files are opened through Browse or Answering the file
''' dialog. Seeking and fast forward are followed by pumping the message loop until the hh:mm:ss
''' labels show the expected position. The volume bar's value is checked both in the player settings
''' and in config.ini.
''' </summary>
Public Class PlaybackTests
    <Fact>
    Public Sub BrowsePlaysTheChosenFileAndCancelLoadsNothing()
        Dim folder As String = NewFolder()
        Dim song As String = Wave(folder, "song.wav", 5)
        Dim main As frmMain = Browse(Start(folder), song)

        Assert.Equal(song, FVideo.wmp.URL)
        Assert.Equal(WMPPlayState.wmppsPlaying, FVideo.wmp.playState)
        Assert.Equal("song", main.lblFilename.Text)
        Assert.True(main.tmrTiming.Enabled)
        ' While playing, the play/pause button shows the pause icon; the icon always offers the
        ' opposite action.
        Assert.True(Shows(main.cmdPlayPouse.Image, "pause.ico"))

        ' Cancelling the file dialog must send nothing to the player and leave the current URL in
        ' place.
        Dim told As String = Harness.Told(Sub() Answering(Sub() main.cmdBrowse.PerformClick(), Press("Cancel")))
        Assert.DoesNotContain("wmp:", told)
        Assert.Equal(song, FVideo.wmp.URL)
    End Sub

    <Fact>
    Public Sub TransportButtonsReachThePlayerAndStopAndResumeTheCounter()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Browse(Start(folder), Wave(folder, "song.wav", 60))

        main.cmdPlayPouse.PerformClick()
        Assert.Equal(WMPPlayState.wmppsPaused, FVideo.wmp.playState)
        Assert.False(main.tmrTiming.Enabled)
        Assert.True(Shows(main.cmdPlayPouse.Image, "play.ico"))
        main.cmdPlayPouse.PerformClick()
        Assert.Equal(WMPPlayState.wmppsPlaying, FVideo.wmp.playState)
        Assert.True(main.tmrTiming.Enabled)
        Assert.True(Shows(main.cmdPlayPouse.Image, "pause.ico"))

        main.cmdFastForward.PerformClick()
        Assert.Equal(WMPPlayState.wmppsScanForward, FVideo.wmp.playState)
        ' Fast forward is not normal play, so the button goes back to offering play.
        Assert.True(Shows(main.cmdPlayPouse.Image, "play.ico"))
        main.cmdFastReverse.PerformClick()
        Assert.Equal(WMPPlayState.wmppsScanReverse, FVideo.wmp.playState)
        main.cmdStop.PerformClick()
        Assert.Equal(WMPPlayState.wmppsStopped, FVideo.wmp.playState)
        ' Stop also rewinds to position 0 and halts the counter timer.
        Assert.Equal(0, FVideo.wmp.Ctlcontrols.currentPosition)
        Assert.False(main.tmrTiming.Enabled)

        Dim told As String = Harness.Told(Sub()
                                              main.cmdNext.PerformClick()
                                              main.cmdPrev.PerformClick()
                                          End Sub)
        ' Next and previous are checked only through what the player was told.
        Assert.Contains("wmp: next", told)
        Assert.Contains("wmp: previous", told)
    End Sub

    <Fact>
    Public Sub CounterCountsEachSecondAndFollowsThePlayersPosition()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Browse(Start(folder), Wave(folder, "film.wav", 7200))
        ' Joins the three counter labels as hh:mm:ss so they can be compared with one string.
        Dim counter As Func(Of String) = Function() main.lblHours.Text & ":" & main.lblMinutes.Text & ":" & main.lblSeconds.Text

        Assert.True(PumpUntil(Function() counter() = "00:00:02", 4000), counter())
        ' The total length is shown in parentheses without a leading zero on the hours.
        Assert.Equal("(2:00:00)", main.lblTiming.Text)

        ' Releasing the seek bar moves the player; the counter splits its position, 3725 s.
        Raise(main.scrollTiming, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 3725))
        ' The range allows the player to move one second on after the seek.
        Assert.InRange(FVideo.wmp.Ctlcontrols.currentPosition, 3725, 3726)
        ' 3725 s splits as 3600 + 120 + 5, that is 1 hour, 2 minutes, 5 seconds.
        Assert.True(PumpUntil(Function() counter() = "01:02:05", 2000), counter())

        ' Playing after a fast forward takes the counter to where the player went.
        main.cmdFastForward.PerformClick()
        Pump(1500)
        main.cmdPlayPouse.PerformClick()
        ' Fix drops the fraction, so the expected counter matches whole seconds.
        Dim position As TimeSpan = TimeSpan.FromSeconds(Fix(FVideo.wmp.Ctlcontrols.currentPosition))
        ' Being past 3730 proves the fast forward actually moved the player beyond the 3725 s
        ' seek.
        Assert.True(position.TotalSeconds > 3730)
        ' The colons are escaped because a custom TimeSpan format takes them only as literals.
        Assert.True(PumpUntil(Function() counter() = position.ToString("hh\:mm\:ss"), 2000), counter())
    End Sub

    <Fact>
    Public Sub VolumeBarSetsAndSavesTheVolume()
        Dim folder As String = NewFolder()
        Dim main As frmMain = Start(folder)

        ' Only an EndScroll event is sent, with the new value 70, to stand for the user releasing
        ' the bar.
        Raise(main.scrollVolume, "OnScroll", New ScrollEventArgs(ScrollEventType.EndScroll, 70))

        Assert.Equal(70, FVideo.wmp.settings.volume)
        Assert.Equal("70", Ini(folder, "config.ini").IniReadValue("Player", "Volume"))
    End Sub
End Class
