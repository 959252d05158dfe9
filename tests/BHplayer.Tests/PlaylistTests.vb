Imports WMPLib

''' <summary>
''' Checks the playlist window, which docks to the right of the main window and saves
''' Player/Playlist. It also checks that files added through the open dialog play on a double-click.
''' Then it plays short items to their end and changes config.ini during the run, to check what
''' plays next with no setting, with RepeatPlaylist and with RandomPlaylist.
''' </summary>
Public Class PlaylistTests
    ''' <summary>
    ''' Selects first and then raises the double-click, because the player plays whichever item is
    ''' selected.
    ''' </summary>
    Private Shared Sub DoubleClick(ByVal index As Integer)
        FPlaylist.lstPlaylist.SelectedIndex = index
        Raise(FPlaylist.lstPlaylist, "OnDoubleClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub PlaylistButtonDocksTheListWhoseAddedFilesPlayOnADoubleClick()
        Dim folder As String = NewFolder()
        Dim first As String = Wave(folder, "first.wav", 5)
        Dim second As String = Wave(folder, "second.wav", 5)
        Dim main As frmMain = Start(folder)

        FTitle.cmdPlaylist.PerformClick()
        Assert.True(FPlaylist.Visible)
        ' The playlist docks to the right of the main window with their bottoms aligned.
        Assert.Equal(New Point(main.Left + main.Width, main.Top + main.Height - FPlaylist.Height), FPlaylist.Location)
        Assert.Equal("True", Ini(folder, "config.ini").IniReadValue("Player", "Playlist"))
        Assert.True(Shows(FTitle.cmdPlaylist.Image, "listclose.ico"))

        ' The dialog answer is one string of quoted paths, as a multi-select file name box holds
        ' them.
        Answering(Sub() FPlaylist.cmdAdd.PerformClick(), Choose("""" & first & """ """ & second & """"))
        Assert.Equal({first, second}, FPlaylist.lstPlaylist.Items.Cast(Of String)())

        DoubleClick(1)
        Assert.Equal(second, FVideo.wmp.URL)
        Assert.Equal(WMPPlayState.wmppsPlaying, FVideo.wmp.playState)
        Assert.Equal("second", main.lblFilename.Text)

        FTitle.cmdPlaylist.PerformClick()
        Assert.False(FPlaylist.Visible)
        Assert.Equal("False", Ini(folder, "config.ini").IniReadValue("Player", "Playlist"))
        Assert.True(Shows(FTitle.cmdPlaylist.Image, "listopen.ico"))
    End Sub

    <Fact>
    Public Sub AtTheEndOfAnItemTheNextARandomOrTheFirstPlaysAsConfigSays()
        Dim folder As String = NewFolder()
        Dim config As IniFile = Ini(folder, "config.ini")
        Dim main As frmMain = Start(folder)
        FPlaylist.lstPlaylist.Items.Add(Wave(folder, "a.wav", 1))
        FPlaylist.lstPlaylist.Items.Add(Wave(folder, "b.wav", 1))
        ' The index of the playing URL in the list, or -1 if the player is on a file not in it.
        Dim playing As Func(Of Integer) = Function() FPlaylist.lstPlaylist.Items.IndexOf(FVideo.wmp.URL)

        ' The next item follows, and the last one stops the list.
        DoubleClick(0)
        Assert.True(PumpUntil(Function() playing() = 1, 3000))
        ' After the last item ends, the timer stops and the index stays 1, so the list does not
        ' wrap.
        Assert.True(PumpUntil(Function() Not main.tmrTiming.Enabled, 3000))
        Assert.Equal(1, playing())

        ' RepeatPlaylist goes on from the top after the last.
        config.IniWriteValue("Player", "RepeatPlaylist", "True")
        DoubleClick(1)
        Assert.True(PumpUntil(Function() playing() = 0, 3000))

        ' RandomPlaylist never plays the same item twice in a row when there are others.
        config.IniWriteValue("Player", "RepeatPlaylist", "False")
        config.IniWriteValue("Player", "RandomPlaylist", "True")
        ' Six seconds of output is split into lines and only the "wmp: open" lines are kept, one
        ' per item started.
        Dim opened As String() = Told(Sub() Pump(6000)).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(line) line.StartsWith("wmp: open")).ToArray()
        main.cmdStop.PerformClick()
        ' The range absorbs timing jitter in how many one-second items fit in six seconds.
        Assert.InRange(opened.Length, 4, 7)
        ' Compares each opened item with the one before it.
        For round As Integer = 1 To opened.Length - 1
            Assert.NotEqual(opened(round - 1), opened(round))
        Next
    End Sub
End Class
