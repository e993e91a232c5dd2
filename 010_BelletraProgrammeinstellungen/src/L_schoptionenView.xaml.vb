Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für LöschoptionenView.xaml
''' </summary>
Public Partial Class LöschoptionenView
    Inherits VorgabeViewControl
End Class
