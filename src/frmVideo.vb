' Handles mouse input on the form's embedded media player and the commands of its DVD menu. A
' right click opens the DVD context menu only when the player reports DVD support. A double click
' leaves full screen, or enters it only while playing. The DVD menu handlers act on the player of
' the shared Instances.FVideo form rather than on Me, and each checks isAvailable before calling
' its command, dropping any error.
Imports AxWMPLib
Imports WMPLib

Imports System.Environment


Friend Class frmVideo
    Inherits System.Windows.Forms.Form

#Region "Variables"

    Private Sub wmp_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxWMPLib._WMPOCXEvents_ClickEvent)

        Try
            ' Any button other than 2 returns at once, so left clicks never open the menu.
            If Not eventArgs.nButton = 2 Then Exit Sub
            If wmp.dvd.isAvailable("dvd") = True Then
                ' The menu opens at the mouse pointer, whose screen position is turned into one
                ' relative to this form.
                mnuDVD.Show(Me, PointToClient(MousePosition))
            End If

        Catch
            ' ErrorToString with no argument gives the message of the error just caught.
            MessageBox.Show("Error!" & System.Environment.NewLine & ErrorToString, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub wmp_DoubleClickEvent(ByVal eventSender As Object, ByVal eventArgs As AxWMPLib._WMPOCXEvents_DoubleClickEvent)

        Try
            If wmp.fullScreen = True Then
                wmp.fullScreen = False
            Else
                ' Outside full screen, a double click while paused or stopped does nothing.
                If Not wmp.playState = WMPPlayState.wmppsPlaying Then Exit Sub
                wmp.fullScreen = True
            End If

        Catch
            MessageBox.Show("Error!" & System.Environment.NewLine & ErrorToString, "BHplayer", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub wmp_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub mnuDVDBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            ' The empty Catch means a failing DVD command leaves the menu with no message.
            If Instances.FVideo.wmp.dvd.isAvailable("back") Then
                Instances.FVideo.wmp.dvd.back()
            End If
        Catch
        End Try


    End Sub

    Public Sub mnuDVDResume_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            If Instances.FVideo.wmp.dvd.isAvailable("resume") Then
                Instances.FVideo.wmp.dvd.resume()
            End If
        Catch
        End Try

    End Sub

    Public Sub mnuDVDTitle_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            If Instances.FVideo.wmp.dvd.isAvailable("titleMenu") Then
                Instances.FVideo.wmp.dvd.titleMenu()
            End If
        Catch
        End Try

    End Sub

    Public Sub mnuDVDTop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            If Instances.FVideo.wmp.dvd.isAvailable("topMenu") Then
                Instances.FVideo.wmp.dvd.topMenu()
            End If
        Catch
        End Try

    End Sub

#End Region

#Region "Form"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

End Class
