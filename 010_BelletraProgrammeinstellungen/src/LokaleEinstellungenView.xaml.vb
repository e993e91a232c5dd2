Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Base constructor runs before InitializeComponent, which loads the XAML content.
''' </summary>
Public Class LokaleEinstellungenView
    Inherits VorgabeViewControl

    Private objHauptlager As Quatero.Basis.Datenbank.SqlConnectResult

    Public Sub New()
        MyBase.new()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

End Class
