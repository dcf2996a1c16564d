' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer), which needs
' COM and Windows. It plays nothing: it only keeps what the program tells it, so that a run can read
' it back.
Namespace Global.AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property URL As String
        Public ReadOnly Property settings As New MediaPlayerSettings()
        Public ReadOnly Property Ctlcontrols As New MediaPlayerControls()

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class MediaPlayerSettings
        Public Property autoStart As Boolean
        Public Property playCount As Integer
        Public Property volume As Integer
    End Class

    Public Class MediaPlayerControls
        Public Property currentPosition As Double
        ''' <summary>
        ''' True after play(), False after stop().
        ''' </summary>
        Public Property Playing As Boolean

        Public Sub play()
            Playing = True
        End Sub

        Public Sub [stop]()
            Playing = False
        End Sub
    End Class

End Namespace
