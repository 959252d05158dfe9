''' <summary>
''' Checks title-bar buttons: About shows the name and version, and Help hands the PDF path to the
''' system viewer. Exit saves the playlist and current file, which a later start reads back, so it
''' runs in a child process. A mouse-down on the main window redocks all other windows around it and
''' saves its position.
''' </summary>
Public Class TitleBarTests
    <Fact>
    Public Sub AboutShowsTheNameAndVersion()
        Start(NewFolder())
        Dim shown As String = ""

        Answering(Sub() FTitle.cmdAbout.PerformClick(),
                  Sub(dialog)
                      shown = FAbout.lblName.Text & " " & FAbout.lblVersion.Text
                      Press("Ok")(dialog)
                  End Sub)

        Assert.Equal("BHplayer Version 1.0.0.0", shown)
        Assert.False(FAbout.Visible)
    End Sub

    <Fact>
    Public Sub HelpOpensThePdfWithTheSystemViewer()
        Dim folder As String = NewFolder()
        Start(folder)
        Dim viewer As String = Path.Combine(folder, "xdg-open")
        ' A fake xdg-open placed first on PATH writes the path it was given to a file the test can
        ' read.
        File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & folder & "/opened""" & vbLf)
        Process.Start("chmod", "+x """ & viewer & """").WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            FTitle.cmdHelp.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try

        Assert.Equal(ProgramFolder & "/Help/Help.pdf", File.ReadAllText(folder & "/opened").Trim())
    End Sub

    <Fact>
    Public Sub ExitSavesTheFileAndPlaylistThatTheNextStartReadsBack()
        Dim folder As String = NewFolder()
        Dim first As String = Wave(folder, "a.wav", 5)
        Dim second As String = Wave(folder, "b.wav", 5)

        ' The exit runs in a child process because the Exit button ends the program.
        RunChild(folder, "BHplayer.Tests.TitleBarTests.FillThePlaylistAndExit", "", True)

        Dim playlist As IniFile = Ini(folder, "playlist.ini")
        ' Items holds the count, numbered keys hold the paths in order, and Label and File come
        ' from the name box and file label.
        Assert.Equal({"2", first, second, "Evening", "evening.lst"}, {"Items", "0", "1", "Label", "File"}.Select(Function(key) playlist.IniReadValue("Playlist", key)))
        ' The saved file is the second item, the index passed to FMain.playlist before exit.
        Assert.Equal(second, Ini(folder, "bhplayer.ini").IniReadValue("Save", "File"))
        Start(folder)
        Assert.Equal({first, second}, FPlaylist.lstPlaylist.Items.Cast(Of String)())
        Assert.Equal("Evening", FPlaylist.txtName.Text)
        Assert.Equal("evening.lst", FPlaylist.lblFilename.Text)
    End Sub

    Public Shared Sub FillThePlaylistAndExit()
        ' In the child run, AppPath is the test folder, which is where the two wave files were
        ' made.
        FPlaylist.lstPlaylist.Items.Add(Path.Combine(Instances.AppPath, "a.wav"))
        FPlaylist.lstPlaylist.Items.Add(Path.Combine(Instances.AppPath, "b.wav"))
        FPlaylist.txtName.Text = "Evening"
        FPlaylist.lblFilename.Text = "evening.lst"
        FMain.playlist(1)
        FTitle.cmdExit.PerformClick()
    End Sub

    <Fact>
    Public Sub MouseDownOnTheMainWindowRedocksTheOthersAndSavesThePosition()
        Dim folder As String = NewFolder("Player/Screen=True", "Player/Playlist=True", "Player/Info=True")
        Dim main As frmMain = Start(folder)
        main.Location = New Point(350, 450)

        ' Only the mouse-down is raised after moving the window, so it alone must redock the
        ' others and write the new position.
        Raise(main, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))

        Assert.Equal(New Point(350, 450 - FVideo.Height), FVideo.Location)
        Assert.Equal(New Point(350, 450 - FVideo.Height - FTitle.Height), FTitle.Location)
        Assert.Equal(New Point(350 + main.Width, 450 + main.Height - FPlaylist.Height), FPlaylist.Location)
        Assert.Equal(New Point(350 - FInfo.Width, 450 + main.Height - FInfo.Height), FInfo.Location)
        ' The position is saved as Top 450 and Left 350.
        Assert.Equal({"450", "350"}, {Ini(folder, "config.ini").IniReadValue("Position", "Top"), Ini(folder, "config.ini").IniReadValue("Position", "Left")})
    End Sub
End Class
