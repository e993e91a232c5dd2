Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Interaktionslogik für StatistikView.xaml
''' </summary>
Public Class StatistikView
    Inherits VorgabeViewControl

    ''' <summary>
    ''' This only loads the XAML. No model or load handler is attached here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
