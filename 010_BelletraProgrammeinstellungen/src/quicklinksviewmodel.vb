Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class QuicklinksView

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub
End Class

''' <summary>
''' Holds no properties or commands; it only inherits change notification.
''' </summary>
Public Class QuicklinksViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()
    End Sub

End Class
