' Stand-in for the Windows Media Player ActiveX control (AxWMPLib), a COM control that this machine
' can't have. It is a renderer and a device, so it makes no sound or picture: it keeps the player's
' bookkeeping (the loaded file's facts in WMPLib.Media, the transport's position and state in
' WMPLib.Controls) and writes each call that would reach the device to standard error.
Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ClickEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_ClickEvent)
        Public Event DoubleClickEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_DoubleClickEvent)

        Private urlValue As String = ""
        Private media As New WMPLib.Media("")
        Private fullScreenValue As Boolean

        Public Sub New()
            BackColor = Color.Black
            Ctlcontrols = New WMPLib.Controls(Me)
            dvd = New WMPLib.Dvd(Me)
        End Sub

        ''' <summary>
        ''' The designer sets it from the form's resources; the stand-in has no state to restore.
        ''' </summary>
        Public Property OcxState As AxHost.State

        Public ReadOnly Property Ctlcontrols As WMPLib.Controls
        Public ReadOnly Property settings As New WMPLib.PlayerSettings
        Public ReadOnly Property dvd As WMPLib.Dvd

        Public ReadOnly Property currentMedia As WMPLib.Media
            Get
                Return media
            End Get
        End Property

        ''' <summary>
        ''' Loads the file's facts and stops at its start; play() starts it.
        ''' </summary>
        Public Property URL As String
            Get
                Return urlValue
            End Get
            Set(ByVal value As String)
                WMPLib.Device.Tell("open " & value)
                urlValue = value
                media = New WMPLib.Media(value)
                Ctlcontrols.Load()
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return Ctlcontrols.State
            End Get
        End Property

        Public Property fullScreen As Boolean
            Get
                Return fullScreenValue
            End Get
            Set(ByVal value As Boolean)
                WMPLib.Device.Tell("fullScreen " & value.ToString)
                fullScreenValue = value
            End Set
        End Property

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            RaiseEvent ClickEvent(Me, New _WMPOCXEvents_ClickEvent(ButtonNumber(e.Button)))
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            RaiseEvent DoubleClickEvent(Me, New _WMPOCXEvents_DoubleClickEvent(ButtonNumber(e.Button)))
        End Sub

        ''' <summary>
        ''' The player numbers the buttons 1 (left), 2 (right) and 4 (middle).
        ''' </summary>
        Private Shared Function ButtonNumber(ByVal button As MouseButtons) As Short
            Select Case button
                Case MouseButtons.Left
                    Return 1
                Case MouseButtons.Right
                    Return 2
                Case MouseButtons.Middle
                    Return 4
            End Select
            Return 0
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class _WMPOCXEvents_ClickEvent
        Public nButton As Short

        Public Sub New(ByVal nButton As Short)
            Me.nButton = nButton
        End Sub
    End Class

    Public Class _WMPOCXEvents_DoubleClickEvent
        Public nButton As Short

        Public Sub New(ByVal nButton As Short)
            Me.nButton = nButton
        End Sub
    End Class

End Namespace
