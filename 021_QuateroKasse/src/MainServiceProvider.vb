' Service endpoint whose OpenKasseMain brings the current main register window to the front,
' restoring it from minimized first, and does nothing if no such window exists.
Imports System.Windows

Public Class MainServiceProvider
    Inherits Quatero.Basis.WPF.EvrovanWCFCommunication.BaseServiceType
    Implements Quatero.Kasse.Daten.IKasseService

    Public Sub OpenKasseMain() Implements Daten.IKasseService.OpenKasseMain
        Dim UiKasseMain As KasseHauptWindow = KasseHauptWindow.CurrentKasseMainWindow
        If UiKasseMain IsNot Nothing Then
            If UiKasseMain.WindowState = WindowState.Minimized Then
                UiKasseMain.WindowState = WindowState.Normal
            End If
            UiKasseMain.Activate()
        End If
    End Sub

End Class
