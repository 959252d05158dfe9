''' <summary>
''' Context menu of DVD navigation commands for the video window. Each click handler first asks
''' FVideo.wmp.dvd whether the named command is available right now, and issues the command only if
''' it is, so a click on an unavailable command does nothing. When the form loads, the four item
''' captions are read from the Popup section of the language data.
''' </summary>
Friend Class frmPopup
    Inherits System.Windows.Forms.Form

    Public Sub mnuDVDBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If FVideo.wmp.dvd.isAvailable("back") = True Then
            FVideo.wmp.dvd.back()
        End If
    End Sub

    Public Sub mnuDVDResume_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If FVideo.wmp.dvd.isAvailable("resume") Then
            FVideo.wmp.dvd.resume()
        End If
    End Sub

    Public Sub mnuDVDTitle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If FVideo.wmp.dvd.isAvailable("titleMenu") Then
            FVideo.wmp.dvd.titleMenu()
        End If
    End Sub

    Public Sub mnuDVDTop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If FVideo.wmp.dvd.isAvailable("topMenu") Then
            FVideo.wmp.dvd.topMenu()
        End If
    End Sub

    Private Sub MainMenu1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Captions are set only here, so after a language change this form shows the new text only
        ' once it loads again.
        mnuDVDBack.Text = ReadLanguage("Popup", "BACK")
        mnuDVDResume.Text = ReadLanguage("Popup", "RESUME")
        mnuDVDTitle.Text = ReadLanguage("Popup", "TITLE_MENU")
        mnuDVDTop.Text = ReadLanguage("Popup", "TOP_MENU")
    End Sub

End Class
