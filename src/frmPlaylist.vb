Option Strict Off
Option Explicit On
''' <summary>
''' The playlist, docked right of the main window. Its list, name and label are saved by the title
''' bar's exit and loaded by frmMain_Load.
''' </summary>
Friend Class frmPlaylist
    Inherits System.Windows.Forms.Form

    Private Sub cmdAdd_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        cdlAdd.FileName = ""
        If cdlAdd.ShowDialog() = DialogResult.OK Then
            lstPlaylist.Items.AddRange(cdlAdd.FileNames)
        End If
    End Sub

    Private Sub lstPlaylist_DoubleClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles lstPlaylist.DoubleClick
        If Not lstPlaylist.SelectedIndex = -1 Then
            FMain.playlist(lstPlaylist.SelectedIndex)
        End If
    End Sub

End Class
