Imports System.Windows
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF

Public Class PBSView
    Inherits VorgabeViewControl
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    ''' <summary>
    ''' Overwrites both fields with fixed defaults without asking. The local path ends in a
    ''' backslash.
    ''' </summary>
    Private Sub Default_Click(sender As Object, e As RoutedEventArgs) Handles [Default].Click
        MailBestPfadLokal.Text = "C:\Libras\Best\PBSNETWORK\"
        MailBest_Address.Text = "order-in@pbseasy.eu"
    End Sub

End Class

Public Class PBSViewModel
    Inherits ViewModelNotifyPropertyChanged
End Class
