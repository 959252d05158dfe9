' Title-bar form whose buttons open dialogs and the help file, and show or hide the info, playlist
' and video windows. Shown windows are placed around FMain, and each visibility choice is written
' to config.ini. Exit writes the current file to bhplayer.ini and the playlist to playlist.ini,
' then ends the program.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Friend Class frmTitle
    Inherits System.Windows.Forms.Form

    'INI files
    Dim iniConfig As New IniFile(AppPath & "/Data/Config/config.ini")
    Dim iniPlayer As New IniFile(AppPath & "/Data/Config/bhplayer.ini")
    Dim iniPlaylist As New IniFile(AppPath & "/Data/Config/playlist.ini")

    Private Sub cmdAbout_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        FAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process immediately, so everything to keep must be written before it.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        Dim x As Integer
        'Save current file
        If Not FVideo.wmp.URL = "" Then _
            iniPlayer.IniWriteValue("Save", "File", FVideo.wmp.URL)
        'Save playlist
        iniPlaylist.IniWriteValue("Playlist", "Items", FPlaylist.lstPlaylist.Items.Count.ToString)
        iniPlaylist.IniWriteValue("Playlist", "Label", FPlaylist.txtName.Text)
        iniPlaylist.IniWriteValue("Playlist", "File", FPlaylist.lblFilename.Text)
        ' Each entry is stored under its zero-based index as key, with Items holding the count, so
        ' keys 0 to Items-1 make up the list.
        For x = 0 To FPlaylist.lstPlaylist.Items.Count - 1
            iniPlaylist.IniWriteValue("Playlist", x.ToString, FPlaylist.lstPlaylist.Items(x).ToString)
        Next
        End
    End Sub

    Private Sub cmdHelp_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        ' The PDF opens through the shell with whatever program handles that file type.
        LaunchApp(New ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Help/Help.pdf")
    End Sub

    Private Sub cmdInfo_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        If FInfo.Visible = True Then
            FInfo.Visible = False
            iniConfig.IniWriteValue("Player", "Info", "False")
        Else
            FInfo.Visible = True
            ' Info is placed flush against FMain's left side with the bottom edges aligned. For
            ' example, FMain.Left 300 and Info width 200 give Left 100.
            FInfo.Left = FMain.Left - FInfo.Width
            FInfo.Top = FMain.Top + FMain.Height - FInfo.Height
            iniConfig.IniWriteValue("Player", "Info", "True")
        End If
    End Sub

    Private Sub cmdPlaylist_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        If FPlaylist.Visible = True Then
            FPlaylist.Visible = False
            iniConfig.IniWriteValue("Player", "Playlist", "False")
            ' The icon shows the action the button will do next: open when hidden, close when
            ' shown.
            cmdPlaylist.Image = Image.FromFile(New ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/listopen.ico")
        Else
            FPlaylist.Visible = True
            ' The playlist sits against FMain's right side, with the bottom edges aligned.
            FPlaylist.Left = FMain.Left + FMain.Width
            FPlaylist.Top = FMain.Top + FMain.Height - FPlaylist.Height
            iniConfig.IniWriteValue("Player", "Playlist", "True")
            cmdPlaylist.Image = Image.FromFile(New ApplicationServices.WindowsFormsApplicationBase().Info.DirectoryPath & "/Data/Buttons/listclose.ico")
        End If
    End Sub

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, _
 ByVal lpParameters As String, ByVal lpDirectory As String, _
 ByVal nShowCmd As Integer) As Integer

    Public Sub LaunchApp(ByVal URL As String)
        ' An empty operation runs the file's default verb; 1 shows the window normally. Empty
        ' strings, not null ones, since Mono's marshalling of a null String argument throws.
        ShellExecute(0, "", URL, "", "", 1)
    End Sub

    Private Sub cmdScreen_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        Try
            If FVideo.Visible = True Then
                'CLOSE VIDEO WINDOW
                FVideo.Visible = False
                ' With no video, this bar sits directly above FMain. Only this form moves here;
                ' FVideo's position is not set in this method.
                Me.Top = FMain.Top - Me.Height
                Me.Left = FMain.Left
                'SAVE CONFIG
                iniConfig.IniWriteValue("Player", "Screen", "False")
            Else
                'VIEW VIDEO WINDOW
                FVideo.Visible = True
                ' This bar is lifted by the video height to leave room between it and FMain. For
                ' example, FMain.Top 500, bar height 30 and video 300 give Top 170.
                Me.Top = FMain.Top - Me.Height - FVideo.Height
                Me.Left = FMain.Left
                'SAVE CONFIG
                iniConfig.IniWriteValue("Player", "Screen", "True")
            End If
        Catch
            ' ErrorToString returns the message of the error just caught.
            MessageBox.Show("Error!" & Environment.NewLine & ErrorToString(), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSettings_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        FSettings.ShowDialog()
    End Sub


    Private Sub frmTitle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
