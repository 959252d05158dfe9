' Shows metadata for the media loaded in the player on FVideo. Load sets the caption labels
' through ReadLanguage and then calls GetInfo, which reads each field from the current media item.
' GetInfo is public, so it can be called again to refresh the values.
Option Strict Off
Option Explicit On
Public Class frmInfo
    Inherits System.Windows.Forms.Form

    Private Sub frmInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        lblInfo.Text = ReadLanguage("Info", "FILE_INFORMATION")
        lblArtistCaption.Text = ReadLanguage("Info", "ARTIST")
        lblAlbumCaption.Text = ReadLanguage("Info", "ALBUM")
        lblGenreCaption.Text = ReadLanguage("Info", "GENRE")
        lblSizeCaption.Text = ReadLanguage("Info", "SIZE")
        GetInfo()
    End Sub

    Public Sub GetInfo()
        ' With no URL loaded, nothing is read and the labels keep whatever they showed before.
        If Not FVideo.wmp.URL = "" Then
            'TITLE
            Try
                lblTitle.Text = FVideo.wmp.currentMedia.getItemInfo("Title")
            Catch
            End Try
            'AUTHOR
            Try
                lblArtist.Text = FVideo.wmp.currentMedia.getItemInfo("Author")
            Catch
            End Try
            'ALBUM
            Try
                lblAlbum.Text = FVideo.wmp.currentMedia.getItemInfo("Album")
            Catch
            End Try
            'SIZE
            Try
                ' Bytes are divided by 1048576 to get MB, then rounded to two decimals via ×100,
                ' Round, ÷100. For example, 3000000 bytes gives 2.861… then 286.1, rounded to 286,
                ' shown as "2.86 MB".
                lblSize.Text = Convert.ToString(Math.Round(Convert.ToDouble(FVideo.wmp.currentMedia.getItemInfo("Size")) / 1048576 * 100) / 100) & " MB"
            Catch
            End Try
            'GENRE
            Try
                lblGenre.Text = FVideo.wmp.currentMedia.getItemInfo("WM/Genre")
            Catch
            End Try
        End If
    End Sub

End Class
