' Provides a settings view with two buttons that run functions in the host Access application
' through EvrovanWpfAccessAufruf, after switching the UI to its busy state. The Loaded handler
' clears the DataContext's Loading flag, as the other views do.
Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.WPF


Public Class ArtikelErweitertView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        DataContext.Loading = False
    End Sub

    ''' <summary>
    ''' The selected classification is saved first, so that the global-variable reinitialisation and
    ''' then WarGr_SystematikFestlegen both work with the new value. Reordering these steps would
    ''' run them against the old setting.
    ''' </summary>
    Private Sub cmdWarengruppeZuordnen_Click(sender As Object, e As RoutedEventArgs) Handles cmdWarengruppeZuordnen.Click
        WPF.EvrovanUIWaitService.SetBusyState()

        cmbWarGrSystem.SaveVorgabewert()

        Dim objBelletraAccessWpfAufruf As New EvrovanWpfAccessAufruf()
        ' Each call passes the function name followed by thirty arguments, all given the same
        ' string here.
        objBelletraAccessWpfAufruf.RunFunctionWithArgs("COM_ReInitGlobalVar", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        objBelletraAccessWpfAufruf.RunFunctionWithArgs("WarGr_SystematikFestlegen", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
    End Sub

    Private Sub cmdLagerbeständeSichern_Click(sender As Object, e As RoutedEventArgs) Handles cmdLagerbeständeSichern.Click
        WPF.EvrovanUIWaitService.SetBusyState()

        Dim objBelletraAccessWpfAufruf As New EvrovanWpfAccessAufruf()
        ' Saves stock levels through the host application and touches no local state.
        objBelletraAccessWpfAufruf.RunFunctionWithArgs("LagerBeständeSichern", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                           "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
    End Sub

End Class
