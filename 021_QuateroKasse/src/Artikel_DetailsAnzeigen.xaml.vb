Public Class Artikel_DetailsAnzeigen

    ''' <summary>
    ''' Runs after InitializeComponent, so the named controls already exist.
    ''' </summary>
    Private Sub Init()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen hinzufügen.
        Init()

    End Sub


End Class
