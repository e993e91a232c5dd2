' Stand-in for the Windows Media Player ActiveX control (a renderer): the called members only.
' The control keeps the media it is given and the play state; it renders nothing.
Namespace WMPLib

    Public Class IWMPMedia
        Public Sub New(ByVal url As String)
            sourceURL = url
        End Sub
        Public ReadOnly Property sourceURL As String
    End Class

    Public Class IWMPControls
        Public Property Playing As Boolean
        Public Sub play()
            Playing = True
        End Sub
        Public Sub [stop]()
            Playing = False
        End Sub
    End Class

End Namespace

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property windowlessVideo As Boolean
        Public Property currentMedia As WMPLib.IWMPMedia
        Public ReadOnly Property Ctlcontrols As New WMPLib.IWMPControls

        Public Function newMedia(ByVal url As String) As WMPLib.IWMPMedia
            Return New WMPLib.IWMPMedia(url)
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
