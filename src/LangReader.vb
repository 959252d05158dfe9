''' <summary>
''' Loads one language file through SetLanguage; ReadLanguage then looks up a text by form and
''' label, so SetLanguage must run first.
''' </summary>
Public Module LangReader
    Private iniLang As IniFile

    Public Sub SetLanguage(ByVal language As String)
        iniLang = New IniFile(Instances.AppPath & "/Data/Languages/" & language & ".ini")
    End Sub

    Public Function ReadLanguage(ByVal form As String, ByVal label As String) As String
        Return iniLang.IniReadValue(form, label)
    End Function

End Module
