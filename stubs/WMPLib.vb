' Stand-in for the Windows Media Player type library (WMPLib): the parts of the player control in
' AxWMPLib.vb. Media reads the file's facts with TagLib; Controls runs the position with the clock.
Namespace WMPLib

    Friend Module Device
        ''' <summary>
        ''' One line on standard error for each call that would reach the device.
        ''' </summary>
        Friend Sub Tell(ByVal text As String)
            Console.Error.WriteLine("wmp: " & text)
        End Sub
    End Module

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsMediaEnded = 8
    End Enum

    ''' <summary>
    ''' Facts of one file. A file TagLib can't read has duration 0 and empty tags.
    ''' </summary>
    Public Class Media
        Private ReadOnly info As New Dictionary(Of String, String)
        Public ReadOnly duration As Double
        Public ReadOnly name As String

        Friend Sub New(ByVal path As String)
            Dim title As String = ""
            Try
                Using file As TagLib.File = TagLib.File.Create(path)
                    duration = file.Properties.Duration.TotalSeconds
                    title = If(file.Tag.Title, "")
                    info("Author") = If(file.Tag.FirstPerformer, "")
                    info("Album") = If(file.Tag.Album, "")
                    info("WM/Genre") = If(file.Tag.FirstGenre, "")
                End Using
            Catch
            End Try
            name = If(title <> "", title, IO.Path.GetFileNameWithoutExtension(path))
            info("Title") = name
            If IO.File.Exists(path) Then info("Size") = New IO.FileInfo(path).Length.ToString()
        End Sub

        ''' <summary>
        ''' mm:ss, or h:mm:ss from an hour.
        ''' </summary>
        Public ReadOnly Property durationString As String
            Get
                Dim length As TimeSpan = TimeSpan.FromSeconds(Math.Floor(duration))
                If length.TotalHours >= 1 Then
                    Return String.Format("{0}:{1:00}:{2:00}", Math.Floor(length.TotalHours), length.Minutes, length.Seconds)
                End If
                Return String.Format("{0:00}:{1:00}", length.Minutes, length.Seconds)
            End Get
        End Property

        Public Function getItemInfo(ByVal bstrItemName As String) As String
            Dim value As String = Nothing
            info.TryGetValue(bstrItemName, value)
            Return If(value, "")
        End Function
    End Class

    ''' <summary>
    ''' The transport. While it runs, the position moves with the clock at the current rate (1
    ''' playing, 5 and -5 scanning), within 0 and the duration.
    ''' </summary>
    Public Class Controls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Private ReadOnly clock As Stopwatch = Stopwatch.StartNew()
        Private startPosition As Double
        Private startTime As Double
        Private rate As Double
        Private stateValue As WMPPlayState = WMPPlayState.wmppsUndefined

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Property currentPosition As Double
            Get
                Dim position As Double = startPosition + rate * (clock.Elapsed.TotalSeconds - startTime)
                Return Math.Max(0, Math.Min(position, player.currentMedia.duration))
            End Get
            Set(ByVal value As Double)
                Tell("seek " & value.ToString())
                startTime = clock.Elapsed.TotalSeconds
                startPosition = Math.Max(0, Math.Min(value, player.currentMedia.duration))
            End Set
        End Property

        Friend ReadOnly Property State As WMPPlayState
            Get
                If rate > 0 AndAlso player.currentMedia.duration > 0 AndAlso currentPosition >= player.currentMedia.duration Then
                    Return WMPPlayState.wmppsMediaEnded
                End If
                Return stateValue
            End Get
        End Property

        Private Sub Run(ByVal verb As String, ByVal newRate As Double, ByVal newState As WMPPlayState)
            Tell(verb & " " & player.URL)
            startPosition = currentPosition
            startTime = clock.Elapsed.TotalSeconds
            rate = newRate
            stateValue = newState
        End Sub

        ''' <summary>
        ''' A new file stands stopped at its start.
        ''' </summary>
        Friend Sub Load()
            rate = 0
            startPosition = 0
            stateValue = WMPPlayState.wmppsStopped
        End Sub

        Public Sub play()
            Dim ended As Boolean = State = WMPPlayState.wmppsMediaEnded
            Run("play", 1, WMPPlayState.wmppsPlaying)
            If ended Then startPosition = 0
        End Sub

        Public Sub pause()
            Run("pause", 0, WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            Run("stop", 0, WMPPlayState.wmppsStopped)
            startPosition = 0
        End Sub

        Public Sub fastForward()
            Run("fastForward", 5, WMPPlayState.wmppsScanForward)
        End Sub

        Public Sub fastReverse()
            Run("fastReverse", -5, WMPPlayState.wmppsScanReverse)
        End Sub

        ''' <summary>
        ''' The player has no list of its own to move in.
        ''' </summary>
        Public Sub [next]()
            Tell("next")
        End Sub

        Public Sub previous()
            Tell("previous")
        End Sub
    End Class

    Public Class PlayerSettings
        Private volumeValue As Integer = 50

        Public Property volume As Integer
            Get
                Return volumeValue
            End Get
            Set(ByVal value As Integer)
                Tell("volume " & value.ToString())
                volumeValue = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A loaded .ifo or .vob file stands for a disc; the menu commands are taken only then.
    ''' </summary>
    Public Class Dvd
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Private ReadOnly Property onDisc As Boolean
            Get
                Dim extension As String = IO.Path.GetExtension(player.URL).ToLowerInvariant()
                Return extension = ".ifo" OrElse extension = ".vob"
            End Get
        End Property

        Public Function isAvailable(ByVal bstrItem As String) As Boolean
            Select Case bstrItem
                Case "dvd", "back", "resume", "titleMenu", "topMenu"
                    Return onDisc
            End Select
            Return False
        End Function

        Private Sub Take(ByVal command As String)
            If onDisc Then Tell("dvd " & command & " " & player.URL)
        End Sub

        Public Sub back()
            Take("back")
        End Sub

        Public Sub [resume]()
            Take("resume")
        End Sub

        Public Sub titleMenu()
            Take("titleMenu")
        End Sub

        Public Sub topMenu()
            Take("topMenu")
        End Sub
    End Class

End Namespace
