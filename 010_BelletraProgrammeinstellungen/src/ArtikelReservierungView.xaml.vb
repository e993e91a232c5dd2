Imports System.Windows

Public Class ArtikelReservierungView

    Public ReadOnly Property CurrentDataContext As Object
        Get
            Return DataContext
        End Get
    End Property

    ''' <summary>
    ''' Ends the load phase, so from now on switching on Artikel_BestAbtModus shows the hint. The
    ''' call is late-bound through Object.
    ''' </summary>
    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)

        CurrentDataContext.BeimLaden = False
    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

End Class
