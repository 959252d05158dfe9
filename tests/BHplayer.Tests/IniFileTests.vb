''' <summary>
''' Checks that IniFile matches section and key names in any case, and that a missing file, section
''' or key reads as an empty string or 0. It also checks that a write through a second instance
''' changes a key where it stands, appends new keys and sections, and keeps comments, blank lines
''' and other sections.
''' </summary>
Public Class IniFileTests
    <Fact>
    Public Sub NamesMatchInAnyCaseMissingValuesReadEmptyAndAWriteKeepsTheRest()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, {"; BHplayer", "[Player]", "Volume = 40", "", "[Skin]", "Skin=Dark"})
        Dim reader As New IniFile(file)
        Dim writer As New IniFile(file)

        Assert.Equal("40", reader.IniReadValue("PLAYER", "volume"))
        Assert.Equal(40, reader.IniReadIntValue("player", "VOLUME"))
        Assert.Equal("", reader.IniReadValue("Player", "Screen"))
        Assert.Equal("", reader.IniReadValue("Position", "Volume"))
        Assert.Equal(0, reader.IniReadIntValue("Playlist", "Items"))
        Assert.Equal("", New IniFile(file & ".absent").IniReadValue("Player", "Volume"))

        writer.IniWriteValue("player", "Volume", "60")
        writer.IniWriteValue("Player", "Screen", "True")
        writer.IniWriteValue("Position", "Top", "10")

        ' The reader was built before the writes, yet it sees 60, so reads go back to the file
        ' rather than to values loaded at construction.
        Assert.Equal("60", reader.IniReadValue("Player", "Volume"))
        ' The new Screen key lands after Volume and before the blank line that ends [Player], and
        ' [Position] is appended at the end of the file.
        Assert.Equal({"; BHplayer", "[Player]", "Volume=60", "Screen=True", "", "[Skin]", "Skin=Dark", "[Position]", "Top=10"}, IO.File.ReadAllLines(file))
    End Sub
End Class
