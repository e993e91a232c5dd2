Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Code-behind only loads XAML; grid and remove command bind to DataContext.
''' </summary>
Public Class KurztastenStartView
    Inherits VorgabeViewControl

    Public Sub New()

        ' This call is required by the designer. 
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 

    End Sub

End Class
