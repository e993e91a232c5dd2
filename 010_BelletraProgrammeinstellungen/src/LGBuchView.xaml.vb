' Settings view whose constructor binds a new ModelLGBuch as its data source.
Imports Belletra.Programmeinstellungen.Schnittstellen
Public Class LGBuchView
    Inherits VorgabeViewControl

    Public Sub New()

        InitializeComponent()
        DataContext = New ModelLGBuch()

    End Sub

End Class
