' Runs the main window of a media player. It drives a player control hosted on a separate video
' form and keeps the title, video, playlist and info forms placed around itself. On load it
' restores window position, language, volume, playlist entries and panel visibility from INI
' files, then opens either the file named on the command line, which starts playing, or the last
' saved file, which is only loaded. A timer keeps an elapsed clock in hh/mm/ss and compares it
' with the media duration split into timeh/timem/times; when they match, it moves through the
' playlist. The fields timing, mediaFlag and isList are shared by all handlers. Anything that
' starts new media sets timing to 1 so the next tick reads the duration again.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds window position, language, volume, skin name and the "True"/other visibility flags. It
	''' is read on load and written when the window is dragged or the volume changes.
	''' </summary>
	Dim iniConfig As New IniFile(AppPath & "/Data/Config/config.ini")
	''' <summary>
	''' Only the Save/File key is read: it names the file to load when no command-line argument is
	''' given.
	''' </summary>
	Dim iniPlayer As New IniFile(AppPath & "/Data/Config/bhplayer.ini")
	''' <summary>
	''' Layout: Items is the entry count, then Label and File, then one key per entry named "0" to
	''' Items-1.
	''' </summary>
	Private iniPlaylist As New IniFile(AppPath & "/Data/Config/playlist.ini")
	''' <summary>
	''' A shared info file outside the application folder, filled in by MakeInfo.
	''' </summary>
	Private iniCommon As New IniFile("C:/Program Files/Common Files/LannoTo Software/BHplayer/info.ini")
	''' <summary>
	''' Sending WM_NCLBUTTONDOWN with HTCAPTION after ReleaseCapture makes Windows treat a click on
	''' the client area as a drag of the caption. This lets the borderless window be moved.
	''' </summary>
	Public Const WM_NCLBUTTONDOWN As Integer = &HA1
	Public Const HTCAPTION As Integer = 2
	Private Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
	<System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="ReleaseCapture")> _
	Public Shared Function ReleaseCapture() As Boolean
	End Function
	<System.Runtime.InteropServices.DllImport("User32.dll", EntryPoint:="SendMessage")> _
	Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	End Function
	
	''' <summary>
	''' Tick counter since media start. At 1 the next tick reads the duration and resets the clock.
	''' At 5 the duration is read a second time. Every completed tick adds one.
	''' </summary>
	Private timing As Integer
	''' <summary>
	''' True while playback is considered running. cmdPlayPouse uses it to choose between pause and
	''' play.
	''' </summary>
	Private mediaFlag As Boolean
	''' <summary>
	''' True only when the current media came from playlist(). The end-of-media handling in the tick
	''' advances the playlist only when it is set.
	''' </summary>
	Private isList As Boolean
	''' <summary>
	''' Loads the playlist entry at index, starts it, and arms the timer with timing 1 so the next
	''' tick computes the new duration. The timer is disabled first so no tick runs against
	''' half-loaded media. An index out of range throws and is reported by the Catch.
	''' </summary>
	Public Sub playlist(ByVal index As Integer)
		Dim fs As String
		
		Try
			tmrTiming.Enabled = False
			timing = 1
			FVideo.wmp.URL = FPlaylist.lstPlaylist.Items(index).ToString
			lblFilename.Text = FVideo.wmp.currentMedia.name
			FVideo.wmp.Ctlcontrols.play()
			FInfo.GetInfo()
			timing = 1
			tmrTiming.Enabled = True
			mediaFlag = True
			cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/pause.ico")
			isList = True
		Catch exc As Exception
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR") & Environment.NewLine & exc.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End Try
		
	End Sub
	
	''' <summary>
	''' Clearing FileName first means a cancelled dialog leaves it empty, so nothing is opened. The
	''' filter is a chain of description|pattern pairs, and the first pair groups every media
	''' extension.
	''' </summary>
	Private Sub cmdBrowse_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
		Try
			cdlOpen.FileName = ""
			cdlOpen.Title = LangReader.ReadLanguage("Main", "OPEN_MEDIA_FILE")
			cdlOpen.Filter = LangReader.ReadLanguage("Main", "ALL_MEDIA_FILES") & "|*.ogg;*.ogm;*.mid;*.rmi;*.midi;*.mpeg;*.mpg;*.m1v;*.mp2;*.mpa;*.mpe;*.ifo;*.vob;*.wav;*.snd;*.au;*.aif;*.aiff;*.wma;*.mp3;*.asf;*.wm;*.wma;*.wmv;*.wmd;*.avi|" & LangReader.ReadLanguage("Main", "OGG_MEDIA_FILES") & " (*.ogg,*.ogm)|*.ogg;*.ogm|" & LangReader.ReadLanguage("Main", "MIDI_FILES") & " (*.mid,*.rmi,*.midi)|*.mid;*.rmi;*.midi|" & LangReader.ReadLanguage("Main", "MOVIE_FILES") & " (*.mpeg,*.mpg,*.m1v,*.mp2,*.mpa,*.mpe,*.ifo,*.vob)|*.mpeg;*.mpg;*.m1v;*.mp2;*.mpa;*.mpe;*.ifo;*.vob|" & LangReader.ReadLanguage("Main", "MUSIC_FILES") & " (*.wav,*.snd,*.au,*.aif,*.aiff,*.wma,*.mp3)|*.wav;*.snd;*.au;*.aif;*.aiff;*.wma;*.mp3|" & LangReader.ReadLanguage("Main", "WINDOWS_MEDIA_FILES") & " (*.asf,*.wm,*.wma,*.wmv,*.wmd)|*.asf;*.wm;*.wma;*.wmv;*.wmd|" & LangReader.ReadLanguage("Main", "WINDOWS_VIDEO_FILES") & " (*.avi,*.wmv)|*.avi;*.wmv|" & LangReader.ReadLanguage("Main", "ALL_FILES") & " (*.*)|*.*"
			cdlOpen.ShowDialog()
			If Not cdlOpen.FileName = "" Then
				Call RunMedia(cdlOpen.FileName)
				Call PlayCurrentMedia()
			End If
		Catch exc As Exception
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR") & Environment.NewLine & exc.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End Try
	End Sub
	
	''' <summary>
	''' Loads a file without starting it and shows the play icon. Clearing isList stops the
	''' end-of-media handling from advancing the playlist. An empty path is ignored. Call
	''' PlayCurrentMedia afterwards to start playback.
	''' </summary>
	Private Sub RunMedia(ByVal file As String)
		If file <> "" Then
			isList = False
			tmrTiming.Enabled = False
			timing = 1
			FVideo.wmp.URL = file
			lblFilename.Text = FVideo.wmp.currentMedia.name
			FInfo.GetInfo()
			cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
			
		End If
	End Sub
	
	''' <summary>
	''' Starts the loaded media and re-arms the timer with timing 1, so the first tick reads the
	''' duration and resets the clock.
	''' </summary>
	Private Sub PlayCurrentMedia()
		mediaFlag = True
		FVideo.wmp.Ctlcontrols.play()
		timing = 1
		tmrTiming.Enabled = True
		cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/pause.ico")
	End Sub
	
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			' initInstances(Me) is called before any companion form is touched.
			Call initInstances(Me)
			Call MakeInfo()
			Call SetSkin()
			' Integer.Parse throws on a missing or non-numeric value. That sends the rest of Load
			' to the critical-error Catch, so the remaining setup is skipped.
			Me.Top = Integer.Parse(iniConfig.IniReadValue("Position", "Top"))
			Me.Left = Integer.Parse(iniConfig.IniReadValue("Position", "Left"))
			' The twips round trip reduces to Me.Top minus the video height, which places the
			' video form directly above the main window. Example: Top 500 and height 300 give 200.
			FVideo.Top = CInt(Fix(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Top) - VB6.PixelsToTwipsY(FVideo.Height))))
			FVideo.Left = Me.Left
			FTitle.Show()
			FTitle.Height = 28
			
			Language = iniConfig.IniReadValue("Player", "Language")
			Call LangReader.SetLanguage(Language)
			
			lblFilename.Text = LangReader.ReadLanguage("Main", "NO_FILE")
			
			Dim ITEMS As Integer
			' Example: Items = 3 reads the keys "0", "1" and "2". A value of zero or less loads no
			' entries and leaves the playlist label and file untouched.
			ITEMS = iniPlaylist.IniReadIntValue("Playlist", "Items")
			If ITEMS > 0 Then
				FPlaylist.txtName.Text = iniPlaylist.IniReadValue("Playlist", "Label")
				FPlaylist.lblFilename.Text = iniPlaylist.IniReadValue("Playlist", "File")
				For i As Integer = 0 To (ITEMS - 1)
					FPlaylist.lstPlaylist.Items.Add(iniPlaylist.IniReadValue("Playlist", i.ToString))
				Next i
			End If
			
			' Only the exact string "True" shows a panel. Any other value leaves the panel at its
			' designer visibility.
			If Not iniConfig.IniReadValue("Player", "Screen") = "True" Then
				
			Else
				FVideo.Visible = True
				
			End If
			
			' The title form sits above the video form when the video is shown, otherwise directly
			' above the main window. Example: Top 500, title 28 and video 300 give 172.
			If Not FVideo.Visible Then
				FTitle.Top = Me.Top - FTitle.Height
				FTitle.Left = Me.Left
			Else
				FTitle.Top = Me.Top - FTitle.Height - FVideo.Height
				FTitle.Left = Me.Left
			End If
			
			If Not iniConfig.IniReadValue("Player", "Playlist") = "True" Then
				
			Else
				FPlaylist.Visible = True
				' The playlist docks to the right edge and its bottom aligns with the main
				' window's bottom.
				FPlaylist.Left = Me.Left + Me.Width
				FPlaylist.Top = Me.Top + Me.Height - FPlaylist.Height
				FTitle.cmdPlaylist.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/listclose.ico")
			End If
			
			If Not iniConfig.IniReadValue("Player", "Info") = "True" Then
				
			Else
				FInfo.Visible = True
				' The info panel docks to the left edge, also aligned at the bottom.
				FInfo.Left = Me.Left - FInfo.Width
				FInfo.Top = Me.Top + Me.Height - FInfo.Height
			End If
			
			scrollVolume.Value = Integer.Parse(iniConfig.IniReadValue("Player", "Volume"))
			FVideo.wmp.settings.volume = scrollVolume.Value
			mediaFlag = False
			isList = False
			Dim filemp3 As String
			filemp3 = ""
			Dim filemp3shell As Boolean
			filemp3shell = False
			Dim arguments() As String
			arguments = Environment.GetCommandLineArgs()
			' Element 0 of GetCommandLineArgs is the executable, so element 1 is a file passed in,
			' resolved against the current directory. A file from the command line plays at once;
			' the saved file is only loaded.
			If arguments.Length > 1 Then
				filemp3 = IO.Path.GetFullPath(arguments(1))
				filemp3shell = True
			Else
				filemp3 = iniPlayer.IniReadValue("Save", "File")
				filemp3shell = False
			End If
			If Not filemp3 = "" Then
				Call RunMedia(filemp3)
				If filemp3shell Then
					Call PlayCurrentMedia()
				End If
			End If
			
		Catch 
			' ErrorToString() with no argument returns the message of the current Err object.
			MessageBox.Show(LangReader.ReadLanguage("Main", "CRITICAL_ERROR") & Environment.NewLine & ErrorToString(), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End Try
	End Sub
	
	''' <summary>
	''' Loads bhplayer.bsf from the configured skin folder as the background of four forms, and
	''' title.bsf for the title form. If any load fails, the skin name is reset to "BHplayer" in
	''' config.ini and the application ends, so the next start uses that skin.
	''' </summary>
	Private Sub SetSkin()
		Try
			Dim iniSkin As New IniFile(Instances.AppPath & "/Data/Config/config.ini")
			Dim Skin As String
			Dim SkinPath As String
			Skin = iniSkin.IniReadValue("Skin", "Skin")
			SkinPath = New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Skins/" & Skin
			Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
			Me.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
			FPlaylist.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
			FSettings.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
			FInfo.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
			FTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
			FTitle.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/title.bsf")
		Catch
			MessageBox.Show(LangReader.ReadLanguage("Main", "CRITICAL_ERROR_WHILE_LOADING_SETTINGS") & Environment.NewLine & ErrorToString() & Environment.NewLine & LangReader.ReadLanguage("Main", "CALIBARATING_SKIN_SETTINGS"), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			iniConfig.IniWriteValue("Skin", "Skin", "BHplayer")
			End
		End Try
	End Sub
	
	''' <summary>
	''' Creates both folders, ignoring the error when they already exist. Opening the file for
	''' Output and closing it leaves it empty before the keys are written.
	''' </summary>
	Private Sub MakeInfo()
		Try
			MkDir("C:/Program Files/Common Files/LannoTo Software")
		Catch
		End Try
		Try
			MkDir("C:/Program Files/Common Files/LannoTo Software/BHplayer")
		Catch
		End Try
		
		
		Try
			FileOpen(1, "C:/Program Files/Common Files/LannoTo Software/BHplayer/info.ini", OpenMode.Output)
		Catch
		End Try
		Dim verSplit() As String
		Try
			FileClose(1)
		Catch
		End Try
		Try
			verSplit = Application.ProductVersion.Split("."c)
			iniCommon.IniWriteValue("Info", "Path", AppPath)
			iniCommon.IniWriteValue("Info", "Major", verSplit(0))
			iniCommon.IniWriteValue("Info", "Minor", verSplit(1))
			iniCommon.IniWriteValue("Info", "Build", verSplit(2))
			iniCommon.IniWriteValue("Info", "Revision", verSplit(3))
		Catch
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR_SAVING_DATA"), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub
	
	''' <summary>
	''' SendMessage enters the system move loop and returns only when the drag ends. The companion
	''' forms are then re-docked to the final position and that position is saved. The save also
	''' happens for clicks with other buttons.
	''' </summary>
	Private Sub frmMain_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
		Try
			If eventArgs.Button = MouseButtons.Left Then
				Call ReleaseCapture()
				Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
				
			End If
			FVideo.Top = Me.Top - FVideo.Height
			FVideo.Left = Me.Left
			
			If Not FVideo.Visible Then
				FTitle.Top = Me.Top - FTitle.Height
				FTitle.Left = Me.Left
			Else
				FTitle.Top = Me.Top - FTitle.Height - FVideo.Height
				FTitle.Left = Me.Left
			End If
			
			If Not FPlaylist.Visible Then
				
			Else
				FPlaylist.Left = Me.Left + Me.Width
				FPlaylist.Top = Me.Top + Me.Height - FPlaylist.Height
			End If
			
			If Not FInfo.Visible Then
				
			Else
				FInfo.Left = Me.Left - FInfo.Width
				FInfo.Top = Me.Top + Me.Height - FInfo.Height
			End If
			
			iniConfig.IniWriteValue("Position", "Top", Me.Top.ToString)
			iniConfig.IniWriteValue("Position", "Left", Me.Left.ToString)
			
		Catch exc As Exception
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR") & Environment.NewLine & exc.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End Try
	End Sub
	
	''' <summary>
	''' hh/mm/ss is the elapsed clock advanced by the timer. timeh/timem/times is the duration split
	''' the same way. Playback counts as finished when the two are equal.
	''' </summary>
	Dim timem As Integer
	Dim ss As Integer
	Dim hh As Integer
	Dim mm As Integer
	Dim timeh As Integer
	Dim times As Integer
	
	''' <summary>
	''' Seeks to the released thumb value, doing nothing if it equals the current clock in seconds.
	''' The clock is then rebuilt from the position the player actually reports. Example: 3725 gives
	''' hh 1 and a remainder of 125, then mm 2 and ss 5.
	''' </summary>
	Private Sub scrollTiming_Change(ByVal newScrollValue As Integer)
		Dim newValue As Integer
		Try
			Dim previousValue As Integer
			previousValue = hh * 3600 + mm * 60 + ss
			newValue = newScrollValue - previousValue
			If newValue = 0 Then
				Exit Sub
			End If
			FVideo.wmp.Ctlcontrols.currentPosition = newScrollValue
			
			newValue = CInt(Fix(FVideo.wmp.Ctlcontrols.currentPosition))
			
			hh = 0
			mm = 0
			ss = 0
			If newValue < 3600 Then
				GoTo passM
			End If
			hh = Int(newValue / 3600)
			newValue = newValue - hh * 3600
passM: 
			If newValue < 60 Then
				GoTo passS
			End If
			mm = Int(newValue / 60)
			newValue = newValue - mm * 60
passS: 
			ss = newValue
			
		Catch exc As Exception
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR") & Environment.NewLine & exc.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			
			Exit Sub
		End Try
	End Sub
	
	''' <summary>
	''' Applies the volume and persists it, so the next load restores it.
	''' </summary>
	Private Sub scrollVolume_Change(ByVal newScrollValue As Integer)
		Try
			FVideo.wmp.settings.volume = newScrollValue
			iniConfig.IniWriteValue("Player", "Volume", newScrollValue.ToString)
		Catch exc As Exception
			MessageBox.Show(LangReader.ReadLanguage("Main", "ERROR") & Environment.NewLine & exc.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Sub
		End Try
	End Sub
	
	Private Sub tmrTiming_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrTiming.Tick
		Try
			' Reading config on every tick means changes to the playlist flags take effect during
			' playback.
			Dim iniautoplay As New IniFile(AppPath & "/Data/Config/config.ini")
			
			' The scroll bar's highest reachable Value is Maximum - LargeChange + 1, so Maximum is
			' set so the reachable range is 0 to dur. Example: dur 245 with LargeChange 10 gives
			' Maximum 254, and the duration splits into 0 h, 4 min, 5 s. The Double duration is
			' rounded when assigned to an Integer.
			If timing = 1 Then
				FInfo.GetInfo()
				lblTiming.Text = "(" & FVideo.wmp.currentMedia.durationString & ")"
				hh = 0
				mm = 0
				ss = 1
				Dim dur As Integer
				dur = FVideo.wmp.currentMedia.duration
				scrollTiming.Maximum = dur + scrollTiming.LargeChange - 1
				If scrollTiming.Maximum - scrollTiming.LargeChange + 1 = 0 Then
					scrollTiming.Value = 0
				Else
					scrollTiming.Value = 1
				End If
				timeh = 0
				timem = 0
				times = 0
				If dur < 3600 Then
					GoTo passHM
				End If
				timeh = Int(dur / 3600)
				dur = dur - 3600 * timeh
passHM: 
				If dur < 60 Then
					GoTo passMS
				End If
				timem = Int(dur / 60)
				dur = dur - 60 * timem
passMS: 
				times = dur
			End If
			
			' On the fifth tick the duration is read again for zero-duration media and while a DVD
			' is available. Setting Value to 5 throws when the duration is under 5, and the silent
			' Catch below then ends the tick.
			If (timing = 5) AndAlso ((scrollTiming.Maximum - scrollTiming.LargeChange + 1 = 0) OrElse FVideo.wmp.dvd.isAvailable("dvd")) Then
				FInfo.GetInfo()
				lblTiming.Text = "(" & FVideo.wmp.currentMedia.durationString & ")"
				Dim dur As Integer
				dur = FVideo.wmp.currentMedia.duration
				scrollTiming.Maximum = dur + scrollTiming.LargeChange - 1
				scrollTiming.Value = 5
				timeh = 0
				timem = 0
				times = 0
				If dur < 3600 Then
					GoTo passHM2
				End If
				timeh = Int(dur / 3600)
				dur = dur - 3600 * timeh
passHM2: 
				If dur < 60 Then
					GoTo passMS2
				End If
				timem = Int(dur / 60)
				dur = dur - 60 * timem
passMS2: 
				times = dur
			End If
			
			' Pads single digits to two. Hours above 99 show three digits.
			If hh < 10 Then
				lblHours.Text = "0" & hh.ToString
			Else
				lblHours.Text = hh.ToString
			End If
			
			If mm < 10 Then
				lblMinutes.Text = "0" & mm.ToString
			Else
				lblMinutes.Text = mm.ToString
			End If
			
			If ss < 10 Then
				lblSeconds.Text = "0" & ss.ToString
			Else
				lblSeconds.Text = ss.ToString
			End If
			
			' The clock is compared before this tick's increment. A match on the fifth tick only
			' shows the end-of-DVD text and keeps the timer running. A match on any other tick
			' stops playback and picks what plays next.
			If ss = times AndAlso mm = timem AndAlso hh = timeh Then
				If timing = 5 Then
					Call FInfo.GetInfo()
					lblTiming.Text = LangReader.ReadLanguage("Main", "END_OF_DVD_REACHED")
				Else
					tmrTiming.Enabled = False
					mediaFlag = False
					
					cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
					
					'rPlaylist
					If isList AndAlso iniautoplay.IniReadValue("Player", "RandomPlaylist") = "True" Then
						'Select Index of random file
						Dim rand As New Random
						' Random.Next(items) returns 0 to items-1. The loop draws again while the
						' pick equals the current entry, unless the list has only one item. This
						' branch takes priority over sequential play and repeat.
						Dim items As Integer
						items = FPlaylist.lstPlaylist.Items.Count
						Dim ent As Integer
						ent = rand.Next(items)
						
						Do While ent = FPlaylist.lstPlaylist.SelectedIndex AndAlso items > 1
							ent = rand.Next(items)
						Loop
						
						FPlaylist.lstPlaylist.SelectedIndex = ent
						
						playlist(FPlaylist.lstPlaylist.SelectedIndex)
						' Set to 0 so the increment at the end of this tick leaves 1, and the next
						' tick treats the new entry as just started.
						timing = 0
					ElseIf isList AndAlso FPlaylist.lstPlaylist.SelectedIndex < FPlaylist.lstPlaylist.Items.Count - 1 Then
						'Goto next file
						FPlaylist.lstPlaylist.SelectedIndex = FPlaylist.lstPlaylist.SelectedIndex + 1
						' Advances one entry while the current entry is not the last one.
						playlist(FPlaylist.lstPlaylist.SelectedIndex)
						timing = 0
					ElseIf isList AndAlso iniautoplay.IniReadValue("Player", "RepeatPlaylist") = "True" AndAlso FPlaylist.lstPlaylist.SelectedIndex = FPlaylist.lstPlaylist.Items.Count - 1 Then
						'Repeat playlist
						FPlaylist.lstPlaylist.SelectedIndex = 0
						' From the last entry with RepeatPlaylist on, wraps to entry 0. With
						' neither flag set, isList is cleared and playback stays stopped.
						playlist(FPlaylist.lstPlaylist.SelectedIndex)
						timing = 0
					Else
						isList = False
					End If
				End If
			End If
			ss = ss + 1
			' The bar advances one step per tick but stops at its top reachable value, which
			' matches the duration.
			If scrollTiming.Value >= scrollTiming.Maximum - scrollTiming.LargeChange + 1 Then
			Else
				scrollTiming.Value = scrollTiming.Value + 1
			End If
			' Carries 60 seconds into a minute and 60 minutes into an hour.
			If ss = 60 Then
				ss = 0
				mm = mm + 1
			End If
			If mm = 60 Then
				mm = 0
				hh = hh + 1
			End If
			timing = timing + 1
			
		Catch
			Exit Sub
		End Try
	End Sub
	
	'UPGRADE_WARNING: El evento scrollTiming.Change descendió hasta el evento scrollTiming.Scroll, que tiene una nueva interfaz.
	Private Sub scrollTiming_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles scrollTiming.Scroll
		' Only EndScroll is forwarded, so a seek happens once when the thumb is released, not on
		' every intermediate move.
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				scrollTiming_Change(eventArgs.NewValue)
		End Select
	End Sub
	
	'UPGRADE_WARNING: El evento scrollVolume.Change descendió hasta el evento scrollVolume.Scroll, que tiene una nueva interfaz.
	Private Sub scrollVolume_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles scrollVolume.Scroll
		' Same rule for volume, which also limits config writes to one per drag.
		Select Case eventArgs.Type
			Case System.Windows.Forms.ScrollEventType.EndScroll
				scrollVolume_Change(eventArgs.NewValue)
		End Select
	End Sub
	
	''' <summary>
	''' Resuming re-syncs the clock and bar to the player's real position, because the clock may
	''' differ after stop, next or fast seek. A position outside the bar's range is ignored.
	''' Example: 95 s gives mm 1 and ss 35. timing is not reset, so the duration is not read again.
	''' </summary>
	Private Sub cmdPlayPouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayPouse.Click
		Dim Value As Integer
		If mediaFlag Then
			FVideo.wmp.Ctlcontrols.pause()
			mediaFlag = False
			tmrTiming.Enabled = False
			cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
		Else
			FVideo.wmp.Ctlcontrols.play()
			mediaFlag = True
			cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/pause.ico")
			tmrTiming.Enabled = True
			
			Value = CInt(Fix(FVideo.wmp.Ctlcontrols.currentPosition))
			Try
				scrollTiming.Value = Value
			Catch 
			End Try
			hh = 0
			mm = 0
			ss = 0
			If Value < 3600 Then
				GoTo passM
			End If
			hh = Int(Value / 3600)
			Value = Value - hh * 3600
passM: 
			If Value < 60 Then
				GoTo passS
			End If
			mm = Int(Value / 60)
			Value = Value - mm * 60
passS: 
			ss = Value
		End If
	End Sub
	
	''' <summary>
	''' Delegates to the player control and leaves the clock and timing untouched.
	''' </summary>
	Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
		FVideo.wmp.Ctlcontrols.next()
	End Sub
	
	Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
		FVideo.wmp.Ctlcontrols.previous()
	End Sub
	
	''' <summary>
	''' The clock fields keep their values until a play click re-syncs them.
	''' </summary>
	Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
		FVideo.wmp.Ctlcontrols.stop()
		mediaFlag = False
		tmrTiming.Enabled = False
		cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
	End Sub
	
	''' <summary>
	''' Clearing mediaFlag makes the next play/pause click call play() and re-sync the clock. The
	''' timer keeps running meanwhile.
	''' </summary>
	Private Sub cmdFastForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFastForward.Click
		mediaFlag = False
		FVideo.wmp.Ctlcontrols.fastForward()
		cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
	End Sub
	
	''' <summary>
	''' When the window is activated with the cursor outside its bounds, the companion forms are
	''' brought forward as well. Focus always returns to the main window.
	''' </summary>
	Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
		If Not (Cursor.Position.X >= Me.Left AndAlso Cursor.Position.X <= (Me.Left + Me.Width) AndAlso (Cursor.Position.Y >= Me.Top) AndAlso Cursor.Position.Y <= (Me.Top + Me.Height)) Then
			FTitle.Activate()
			
			If Not FVideo.Visible Then
			Else
				FVideo.Activate()
			End If
			If Not FPlaylist.Visible Then
			Else
				FPlaylist.Activate()
			End If
			If Not FInfo.Visible Then
			Else
				FInfo.Activate()
			End If
			
		End If
		Me.Focus()
	End Sub
	
	''' <summary>
	''' Same as fast forward, in reverse.
	''' </summary>
	Private Sub cmdFastReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFastReverse.Click
		mediaFlag = False
		FVideo.wmp.Ctlcontrols.fastReverse()
		cmdPlayPouse.Image = System.Drawing.Image.FromFile(New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/play.ico")
	End Sub
End Class
