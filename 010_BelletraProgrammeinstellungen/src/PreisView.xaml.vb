Imports System.ComponentModel
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Contains only the controls declared in XAML, with no logic in code-behind.
''' </summary>
Public Class PreisView
    Inherits VorgabeViewControl

    Private objBezeichnung As SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

End Class
