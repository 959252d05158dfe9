''' <summary>
''' Settings dialog that lets the user pick a skin and a language from lists read out of skins.lst
''' and langs.lst, with the entries stored in config.ini preselected. Confirming writes each chosen
''' value back to config.ini. It then applies the skin by reloading the background images of the
''' main, playlist, info, title and settings forms, and applies the language through SetLanguage.
''' Cancel and exit both ask for confirmation before closing without saving. Any exception in a
''' handler is shown in a localized error box instead of being passed on.
''' </summary>
Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim result As DialogResult

            ' The warning joins two language entries with a newline. Only a Yes answer closes the
            ' dialog; No leaves it open with its selections intact.
            result = MessageBox.Show(ReadLanguage("Settings", "IF_MADE_CHANGES_WONT_BE_SAVED") & System.Environment.NewLine & ReadLanguage("Settings", "ARE_YOU_SURE_LEAVE_SETTINGS"), "BHplayer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ReadLanguage("Settings", "ERROR") & System.Environment.NewLine & ex.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim result As DialogResult
            ' This is the same confirmation as cancel, so both buttons behave identically.
            result = MessageBox.Show(ReadLanguage("Settings", "IF_MADE_CHANGES_WONT_BE_SAVED") & System.Environment.NewLine & ReadLanguage("Settings", "ARE_YOU_SURE_LEAVE_SETTINGS"), "BHplayer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ReadLanguage("Settings", "ERROR") & System.Environment.NewLine & ex.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdOk_Click(ByVal Sender As Object, ByVal e As System.EventArgs)
        Try
            Dim result As DialogResult

            ' An index of -1 means no skin is selected, and then the skin step and its question
            ' are skipped. Answering No returns before the language is saved as well, so neither
            ' change is applied.
            If Not lstSkin.SelectedIndex = -1 Then
                result = MessageBox.Show(ReadLanguage("Settings", "ARE_YOU_SURE_START_CHANGES"), "BHplayer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = DialogResult.No Then
                    Exit Sub
                End If

                ' The name is written before SetSkin runs because SetSkin reads it back from
                ' config.ini, not from the list.
                iniConfig.IniWriteValue("Skin", "Skin", lstSkin.Items.Item(lstSkin.SelectedIndex).ToString)
                Call SetSkin()
            End If

            If Not lstLangs.SelectedIndex = -1 Then
                ' The shared Language value is updated first, so the ini write and SetLanguage
                ' both use the same string.
                BHplayer.Language = lstLangs.Items.Item(lstLangs.SelectedIndex).ToString
                iniConfig.IniWriteValue("Player", "Language", BHplayer.Language)
                SetLanguage(BHplayer.Language)
            End If

            MessageBox.Show(ReadLanguage("Settings", "CHANGES_SAVED_SUCCESS") & System.Environment.NewLine & ReadLanguage("Settings", "SOME_CHANGES_PLAYER_RESTART"), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ReadLanguage("Settings", "ERROR") & System.Environment.NewLine & ex.Message, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SetSkin()
        Try
            Dim SkinName As String
            Dim SkinPath As String
            ' A new IniFile on the same path reads the value cmdOk_Click has just written.
            Dim settingsFile As New IniFile(AppPath & "/Data/Config/config.ini")

            SkinName = settingsFile.IniReadValue("Skin", "Skin")
            ' Skins live under the application directory. For example, skin "BHplayer" resolves to
            ' <dir>/Data/Skins/BHplayer, which holds bhplayer.bsf for most forms and title.bsf for
            ' FTitle.
            SkinPath = (New Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).Info.DirectoryPath & "/Data/Skins/" & SkinName

            ' ImageLayout.None draws the image at its own size from the top-left corner instead of
            ' tiling or stretching it.
            FMain.BackgroundImageLayout = ImageLayout.None

            FMain.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
            FPlaylist.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
            Me.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")
            FInfo.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/bhplayer.bsf")

            FTitle.BackgroundImageLayout = ImageLayout.None
            FTitle.BackgroundImage = System.Drawing.Image.FromFile(SkinPath & "/title.bsf")
            
        Catch ex As Exception
            MessageBox.Show(ReadLanguage("Settings", "CRITICAL_ERROR_WHILE_LOADING_SETTINGS") & System.Environment.NewLine & ex.Message & System.Environment.NewLine & ReadLanguage("Settings", "CALIBARATING_SKIN_SETTINGS"), "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On any load failure the skin setting is reset to BHplayer before the application
            ' ends, so the next start uses that skin.
            iniConfig.IniWriteValue("Skin", "Skin", "BHplayer")
            End
        End Try
    End Sub

    Private Sub btnFileTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form opens modally, and Dispose follows because closing a form shown with ShowDialog
        ' does not dispose it.
        Dim fileTypes As New frmFileTypes
        fileTypes.ShowDialog()
        fileTypes.Dispose()

    End Sub

    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim DefaultSkin As String
        Dim DefaultLanguage As String
        Dim CurrentSkin As String
        Dim ItemIndex As Integer
        ' This local IniFile shadows the form's field inside Load and is used only for reading the
        ' stored choices.
        Dim iniConfig As New IniFile(AppPath & "/Data/Config/config.ini")


        lblSettings.Text = ReadLanguage("Settings", "SETTINGS")
        lblLanguage.Text = ReadLanguage("Settings", "LANGUAGE")
        lblSkin.Text = ReadLanguage("Settings", "SKIN")
        cmdOk.Text = ReadLanguage("Settings", "OK")
        cmdCancel.Text = ReadLanguage("Settings", "CANCEL")
        lblOther.Text = ReadLanguage("Settings", "OTHER_SETTINGS")
        btnFileTypes.Text = ReadLanguage("Settings", "FILE_TYPES")

        DefaultSkin = iniConfig.IniReadValue("Skin", "Skin")
        ' ItemIndex starts at 0, so if the stored skin is not in the list, the first entry is
        ' selected.
        ItemIndex = 0

        ' Load runs each time the dialog is shown, so both lists are filled afresh.
        lstSkin.Items.Clear()
        FileOpen(1, BHplayer.AppPath & "/Data/Skins/skins.lst", OpenMode.Input)

            While Not EOF(1)
                CurrentSkin = LineInput(1)
                lstSkin.Items.Add(CurrentSkin)
                ' With duplicate lines the last match wins, because ItemIndex is overwritten on
                ' each match.
                If CurrentSkin = DefaultSkin Then
                    ItemIndex = lstSkin.Items.Count - 1
                End If
            End While
        ' File number 1 must be closed here because the language list reopens it under the same
        ' number.
        FileClose(1)

        lstSkin.SelectedIndex = ItemIndex
        ' The index is reset so that a skin match cannot carry over as the language selection.
        ItemIndex = 0

        DefaultLanguage = iniConfig.IniReadValue("Player", "Language")

        lstLangs.Items.Clear()
        FileOpen(1, BHplayer.AppPath & "/Data/Languages/langs.lst", OpenMode.Input)

            While Not EOF(1)
                ' CurrentSkin is reused here to hold each language name.
                CurrentSkin = LineInput(1)
                lstLangs.Items.Add(CurrentSkin)
                If CurrentSkin = DefaultLanguage Then
                    ItemIndex = lstLangs.Items.Count - 1
                End If
            End While
        FileClose(1)

        lstLangs.SelectedIndex = ItemIndex
    End Sub

    ''' <summary>
    ''' This field is what cmdOk_Click and SetSkin's error path write through; it is created once
    ''' with the form.
    ''' </summary>
    Private iniConfig As New IniFile(AppPath & "/Data/Config/config.ini")
End Class
