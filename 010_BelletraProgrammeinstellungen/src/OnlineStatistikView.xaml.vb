' Keeps the OnlineStatistik_Aktiv checkbox in step with a stored setting that holds the ID of the
' program owning the online statistics. On load it reads the setting into the view model, and on
' unload it writes the box state back.
Imports System.Windows
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Belletra.Basis.Variables
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class OnlineStatistikView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        CType(Me.DataContext, OnlineStatistikViewModel).Loading = True

        CType(Me.DataContext, OnlineStatistikViewModel).OnlineStatistik_Aktiv = VorgabeStr.GetVorgabewert("OnlineStatistik_Aktiv", "") = GlobalVar.ProgID
        CType(Me.DataContext, OnlineStatistikViewModel).Loading = False

    End Sub

    Private Sub VorgabeWpfCheckBox_Unloaded(sender As Object, e As RoutedEventArgs)
        If CType(Me.DataContext, OnlineStatistikViewModel).OnlineStatistik_Aktiv Then
            VorgabeStr.SaveVorgabewert("OnlineStatistik_Aktiv", GlobalVar.ProgID)
        Else
            ' Clears the setting only when this program owns it, so a value written under another
            ' program ID is kept.
            If VorgabeStr.GetVorgabewert("OnlineStatistik_Aktiv", "") = GlobalVar.ProgID Then VorgabeStr.SaveVorgabewert("OnlineStatistik_Aktiv", "")
        End If
    End Sub

End Class
