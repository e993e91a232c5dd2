''' <summary>
''' Interaktionslogik für RemissionView.xaml
''' </summary>
Public Class RemissionView
    Inherits Schnittstellen.VorgabeViewControl

    ''' <summary>
    ''' Only loads the XAML. This view defines no handlers of its own.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

End Class
