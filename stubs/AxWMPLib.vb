' Stand-in for the Windows Media Player ActiveX control, which needs COM. It plays no sound: told
' to play, it writes one line naming the file, so a run shows which sound the program chose.
Imports System.ComponentModel

Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property URL As String
        Public ReadOnly Property settings As New WindowsMediaPlayerSettings
        Public ReadOnly Property Ctlcontrols As WindowsMediaPlayerControls

        Public Sub New()
            Ctlcontrols = New WindowsMediaPlayerControls(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class WindowsMediaPlayerSettings
        Public Property autoStart As Boolean

        ' Nothing is played, so there is no mode (such as "loop") to keep.
        Public Sub setMode(ByVal modeName As String, ByVal value As Boolean)
        End Sub
    End Class

    Public Class WindowsMediaPlayerControls
        Private ReadOnly player As AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        Public Sub play()
            Console.WriteLine("Windows Media Player: play " & player.URL)
        End Sub
    End Class

End Namespace
