Imports System.Windows
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' Answers the calls of IAuftragsannahmeService: each is handed to the open order-intake window on
''' its own thread. With no window open, a call does nothing.
''' </summary>
Public Class MainServiceProvider
    Inherits BaseServiceType
    Implements IAuftragsannahmeService

    Private Shared Sub AmFenster(ByVal Aufruf As Action(Of MainWindow))
        Dim Fenster = MainWindow.CurrentAuftragsannahmeMainWindow
        If Fenster IsNot Nothing Then
            Fenster.Dispatcher.Invoke(Sub() Aufruf(Fenster))
        End If
    End Sub

    Public Sub OpenAuftragsannahmeMain() Implements IAuftragsannahmeService.OpenAuftragsannahmeMain
        AmFenster(Sub(Fenster)
                      If Fenster.WindowState = WindowState.Minimized Then
                          Fenster.WindowState = WindowState.Normal
                      End If
                      Fenster.Activate()
                  End Sub)
    End Sub

    Public Sub AdrNummerEinfuegen(ByVal AdrNr As Integer) Implements IAuftragsannahmeService.AdrNummerEinfuegen
        AmFenster(Sub(Fenster) Fenster.AdrNummerEinfuegen(AdrNr))
    End Sub

    Public Sub SetGeparktinAuswahlByID(ByVal ID As Integer) Implements IAuftragsannahmeService.SetGeparktinAuswahlByID
        AmFenster(Sub(Fenster) Fenster.SetGeparktinAuswahlByID(ID))
    End Sub

End Class
