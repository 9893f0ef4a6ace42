' Stand-in for the RealPlayer ActiveX control, which needs COM. It plays no sound: when Source is
' set while AutoStart is on, it writes one line naming the file.
Imports System.ComponentModel

Namespace Global.AxRealAudioObjects

    Public Class AxRealAudio
        Inherits Control
        Implements ISupportInitialize

        Private sourceFile As String

        Public Property OcxState As AxHost.State
        Public Property AutoStart As Boolean

        Public Property Source As String
            Get
                Return sourceFile
            End Get
            Set(ByVal value As String)
                sourceFile = value
                If AutoStart Then Console.WriteLine("RealPlayer: play " & value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
