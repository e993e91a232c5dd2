' Code-behind for a delivery-note search view. Once InitializeComponent has built the columns,
' Init always hides four of them, and hides clmOK unless the global setting
' Lieferschein_MitPositionswahl is on.
Option Strict On
Imports Quatero.Kasse.Daten

Partial Public Class Lieferschein_SucheAnzeige_Vorgänge
    Private Sub Init()
        Dim bolSetResourceReference As Boolean = False
        clmHKZ.Visibility = Windows.Visibility.Collapsed
        clmBestellNr.Visibility = Windows.Visibility.Collapsed
        clmText1.Visibility = Windows.Visibility.Collapsed
        clmtext2.Visibility = Windows.Visibility.Collapsed
        If Not VorgabenVerwalten.globalVorgaben.Lieferschein_MitPositionswahl Then
            clmOK.Visibility = Windows.Visibility.Collapsed
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

End Class
