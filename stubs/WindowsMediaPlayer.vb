' Stand-in for Windows Media Player (the AxWMPLib ActiveX control and the WMPLib player), a device
' that can't be had here. A plain Control, not an AxHost: it keeps what it was told (the URL, the
' loop setting, playing or stopped) so that a screen or a test can read it back.
Namespace WMPLib

    Public Class Controls
        Public Property IsPlaying As Boolean

        Public Sub play()
            IsPlaying = True
        End Sub

        Public Sub [stop]()
            IsPlaying = False
        End Sub
    End Class

    Public Class Settings
        Public ReadOnly Modes As New Dictionary(Of String, Boolean)

        Public Sub setMode(mode As String, value As Boolean)
            Modes(mode) = value
        End Sub
    End Class

    Public Class WindowsMediaPlayer
        Public ReadOnly Property Ctlcontrols As New Controls
        Public ReadOnly Property settings As New Settings
        Private str_URL As String = ""

        ' Setting the URL starts playing it, as the player does with autoStart on.
        Public Property URL As String
            Get
                Return str_URL
            End Get
            Set(value As String)
                str_URL = value
                Ctlcontrols.play()
            End Set
        End Property
    End Class

End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly player As New WMPLib.WindowsMediaPlayer

        Public Property OcxState As AxHost.State

        Public ReadOnly Property Ctlcontrols As WMPLib.Controls
            Get
                Return player.Ctlcontrols
            End Get
        End Property

        Public ReadOnly Property settings As WMPLib.Settings
            Get
                Return player.settings
            End Get
        End Property

        Public Property URL As String
            Get
                Return player.URL
            End Get
            Set(value As String)
                player.URL = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
