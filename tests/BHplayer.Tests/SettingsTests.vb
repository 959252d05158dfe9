''' <summary>
''' Runs the settings dialog through Answering. The first handler inspects and drives the dialog,
''' and each following Press answers the next prompt in order. The first test checks the listed
''' skins and languages, the saved choices and the reloaded language and skin. It also checks that
''' Cancel and the close button only close after a Yes. The second test chooses a skin that fails to
''' load in a child process, because the program ends.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsListSkinsAndLanguagesAndOkAppliesThem()
        Dim folder As String = NewFolder()
        Dim languages As String = folder & "/Data/Languages/"
        ' A second language is added as a copy of English with only NO_FILE changed, so reading
        ' "(none)" later proves the new file was loaded.
        File.AppendAllText(languages & "langs.lst", "Second" & Environment.NewLine)
        File.WriteAllText(languages & "Second.ini", File.ReadAllText(languages & "English.ini").Replace("NO_FILE=[No File]", "NO_FILE=(none)"))
        Dim main As frmMain = Start(folder)
        Dim skin As Image = main.BackgroundImage
        Dim listed As String = ""

        Answering(Sub() FTitle.cmdSettings.PerformClick(),
                  Sub(dialog)
                      listed = String.Join(",", FSettings.lstSkin.Items.Cast(Of String)()) & " " & FSettings.lstSkin.SelectedIndex & " " &
                               String.Join(",", FSettings.lstLangs.Items.Cast(Of String)()) & " " & FSettings.lstLangs.SelectedIndex
                      FSettings.lstLangs.SelectedIndex = 1
                      FSettings.cmdOk.PerformClick()
                  End Sub, Press("Yes"), Press("OK"))

        ' One skin at index 0, then two languages with English at index 0.
        Assert.Equal("BHplayer 0 English,Second 0", listed)
        Assert.False(FSettings.Visible)
        Assert.Equal("BHplayer", Ini(folder, "config.ini").IniReadValue("Skin", "Skin"))
        Assert.Equal("Second", Ini(folder, "config.ini").IniReadValue("Player", "Language"))
        Assert.Equal("Second", Instances.Language)
        Assert.Equal("(none)", ReadLanguage("Main", "NO_FILE"))
        ' A new image object shows the skin was reloaded on OK even though the skin name did not
        ' change.
        Assert.NotSame(skin, main.BackgroundImage)

        ' Shown again, it lists each entry once; Cancel and the close button close it only when
        ' the question is answered Yes.
        Dim entries As Integer
        Answering(Sub() FTitle.cmdSettings.PerformClick(),
                  Sub(dialog)
                      ' Three entries are one skin and two languages, so showing the dialog again
                      ' does not append the lists a second time.
                      entries = FSettings.lstSkin.Items.Count + FSettings.lstLangs.Items.Count
                      Press("Cancel")(dialog)
                  End Sub, Press("No"), Press("cmdExit"), Press("No"), Press("cmdExit"), Press("Yes"))
        Assert.Equal(3, entries)
        Assert.False(FSettings.Visible)
    End Sub

    <Fact>
    Public Sub ASkinThatFailsToLoadResetsTheSkinNameAndEndsTheProgram()
        Dim folder As String = NewFolder()
        File.AppendAllText(folder & "/Data/Skins/skins.lst", "Missing" & Environment.NewLine)

        ' The choice is run in a child process because a failed skin ends the program.
        RunChild(folder, "BHplayer.Tests.SettingsTests.ChooseTheMissingSkin", "", True)

        ' After the failure the saved skin name is back to BHplayer rather than Missing.
        Assert.Equal("BHplayer", Ini(folder, "config.ini").IniReadValue("Skin", "Skin"))
    End Sub

    ''' <summary>
    ''' Entry point run by the child; index 1 is the Missing skin appended to skins.lst.
    ''' </summary>
    Public Shared Sub ChooseTheMissingSkin()
        Answering(Sub() FTitle.cmdSettings.PerformClick(),
                  Sub(dialog)
                      FSettings.lstSkin.SelectedIndex = 1
                      FSettings.cmdOk.PerformClick()
                  End Sub, Press("Yes"), Press("OK"))
    End Sub
End Class
