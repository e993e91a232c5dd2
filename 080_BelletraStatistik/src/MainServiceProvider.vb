' Restores the current main statistics window from minimized and then activates it when another
' caller asks for it. If no such window exists, the call does nothing.
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

Public Class MainServiceProvider : Inherits BaseServiceType
    Implements Daten.IStatistikService

    Public Sub OpenStatistikMain() Implements Daten.IStatistikService.OpenStatistikMain

        Dim window = Belletra.Statistik.StatistikMain.CurrentStatistikMainWindow
        If window IsNot Nothing Then
            If window.WindowState = Windows.WindowState.Minimized Then window.WindowState = Windows.WindowState.Normal
            window.Activate()
        End If

    End Sub
End Class
