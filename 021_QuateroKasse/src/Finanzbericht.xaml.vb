' Code-behind for a WPF window that builds its designer-defined controls in the constructor and
' handles the window's own Loaded and Closing events.
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten
Imports Quatero.Basis.WPF
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Praxisdaten
Public Class Finanzbericht
    Private Sub Init()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run before Init so that any control Init touches already exists.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub
#Region "Bildschirm Options"

#End Region


#Region "Steuerung"

#End Region
 
    Private Sub Finanzbericht_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub


    Private Sub Finanzbericht_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
