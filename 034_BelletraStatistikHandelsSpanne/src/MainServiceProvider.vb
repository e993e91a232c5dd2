' Service endpoint hosted by the statistics window: a call brings the currently open window to the
' front, or does nothing when none is open.
Option Strict On
Option Explicit On
Imports Quatero.Basis.WPF
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Belletra.Statistik.Daten

Public Class MainServiceProvider : Inherits BaseServiceType : Implements IStatistikService_Handel

    Public Sub OpenHandelsSpanneMain() Implements IStatistikService_Handel.OpenHandelsSpanneMain
        Dim currentStatistikMain = HandelsSpanneMain.CurrentStatistikMainWindow
        If currentStatistikMain IsNot Nothing Then
            Call UtilWindow.BringWindowToFront(currentStatistikMain)
        End If
    End Sub

End Class
