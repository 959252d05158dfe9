Imports Microsoft.Win32

''' <summary>
''' Mono keeps HKEY_CLASSES_ROOT under MONO_REGISTRY_PATH, here a temporary folder.
''' </summary>
Public Class FileTypesTests
    Private Const Mp3Kind As String = "BHplayer MP3 Audio File"

    ''' <summary>
    ''' Runs before the class's first test touches the registry, so each test run keeps its class
    ''' root in a new, empty folder of its own.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "bhplayer-registry-" & Guid.NewGuid().ToString("N")))
    End Sub

    Private Shared Function Types(ByVal dialog As Form) As CheckedListBox
        Return AllControls(dialog).OfType(Of CheckedListBox)().First()
    End Function

    ''' <summary>
    ''' The default value of the extension's key is the kind it is linked to, and Nothing is
    ''' returned when the extension has no key.
    ''' </summary>
    Private Shared Function Kind(ByVal extension As String) As Object
        Dim key As RegistryKey = Registry.ClassesRoot.OpenSubKey(extension)
        Return If(key Is Nothing, Nothing, key.GetValue(""))
    End Function

    <Fact>
    Public Sub FileTypesFromSettingsLinkTheCheckedTypesOnSave()
        Start(NewFolder())
        Dim selectedAll As Integer
        ' Each step answers the next modal dialog in turn: settings, file types, the box after
        ' Save, file types again, then cancelling settings and answering Yes.
        Answering(Sub() FTitle.cmdSettings.PerformClick(),
                  Sub(settings) FSettings.btnFileTypes.PerformClick(),
                  Sub(dialog)
                      Press("Select All")(dialog)
                      selectedAll = Types(dialog).CheckedItems.Count
                      Press("Deselect All")(dialog)
                      ' Entry 8 is MP3, as the check on .mp3 below shows, and it is the only entry
                      ' Save links.
                      Types(dialog).SetItemChecked(8, True)
                      Press("Save")(dialog)
                  End Sub, Press("OK"),
                  Sub(settings) FSettings.btnFileTypes.PerformClick(),
                  Sub(dialog)
                      Press("Select All")(dialog)
                      ' Cancel must write nothing, so .wma stays unlinked although every entry was
                      ' checked.
                      Press("Cancel")(dialog)
                  End Sub, Press("Cancel"), Press("Yes"))

        Assert.Equal(13, selectedAll)
        Assert.Equal(Mp3Kind, Kind(".mp3"))
        Assert.Null(Kind(".wma"))
        ' Removes the link so that later tests sharing this registry start without it.
        FileAssociation.RemoveAssociation("mp3", Mp3Kind)
    End Sub

    <Fact>
    Public Sub SaveWritesAndRemovesTheLinksOfTheChangedTypesOnly()
        Start(NewFolder())
        Registry.ClassesRoot.CreateSubKey(".avi").SetValue("", "Another player")
        Registry.ClassesRoot.CreateSubKey(".wav").SetValue("Content Type", "audio/wav")
        ' With .mp3 linked here and .avi linked to another program, the dialog should check only
        ' MP3 on load, and a .wav key with no default value links nothing.
        FileAssociation.Associate("mp3", Mp3Kind, 10)
        Dim checkedAtLoad As Integer() = Nothing

        Answering(Sub() Call New frmFileTypes().ShowDialog(),
                  Sub(dialog)
                      checkedAtLoad = Types(dialog).CheckedIndices.Cast(Of Integer)().ToArray()
                      Types(dialog).SetItemChecked(8, False)
                      ' Entry 1 is WMA, and unchecking entry 8 must remove both the MP3 link and
                      ' its kind key.
                      Types(dialog).SetItemChecked(1, True)
                      Press("Save")(dialog)
                  End Sub, Press("OK"))

        Assert.Equal({8}, checkedAtLoad)
        Assert.Null(Kind(".mp3"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(Mp3Kind))
        Const wmaKind As String = "BHplayer Windows Media Audio File"
        ' .wma and .wax share one kind, so one checked entry links both extensions.
        Assert.Equal({wmaKind, wmaKind}, {Kind(".wma"), Kind(".wax")})
        Assert.Equal("Application/" & wmaKind, Registry.ClassesRoot.OpenSubKey(".wma").GetValue("Content Type"))
        Assert.Equal(Instances.AppPath & "\Data\Config\bhplayer.dll,3", Registry.ClassesRoot.OpenSubKey(wmaKind & "\DefaultIcon").GetValue(""))
        Assert.Equal("""" & GetType(frmMain).Assembly.Location & """ ""%1""", Registry.ClassesRoot.OpenSubKey(wmaKind & "\shell\open\command").GetValue(""))
        ' An extension whose entry was not changed keeps another program's link.
        Assert.Equal("Another player", Kind(".avi"))
        FileAssociation.RemoveAssociation("wma", wmaKind)
        FileAssociation.RemoveAssociation("wax", wmaKind)
        Registry.ClassesRoot.DeleteSubKeyTree(".avi")
        Registry.ClassesRoot.DeleteSubKeyTree(".wav")
    End Sub
End Class
