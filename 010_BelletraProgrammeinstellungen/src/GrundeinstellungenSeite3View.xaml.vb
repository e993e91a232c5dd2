' Keeps the cross-terminal parking checkbox off while KassenSichV is active in the bound view
' model. When clicked into the checked state under that condition, it shows a message and clears
' the box again.
Imports System.Windows
Imports Quatero.Kasse.Daten

Public Class GrundeinstellungenSeite3View
    Inherits Schnittstellen.VorgabeViewControl

    Private Sub checkBelegTerminalübergreifenParken_Click(sender As Object, e As RoutedEventArgs) Handles checkBelegTerminalübergreifenParken.Click
        If DataContext IsNot Nothing Then
            ' DataContext is typed Object, so KassenSichV_Aktiv is resolved late-bound at runtime.
            ' A DataContext without that property would fail here.
            If DataContext.KassenSichV_Aktiv = True And checkBelegTerminalübergreifenParken.IsChecked = True Then
                Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Kasse Vorgaben", "Terminalübergreifendes Parken", "Bei aktiver KassenSichV ist das terminalübergreifende Parken nicht möglich", "Aktion nicht möglich", "OK")
                checkBelegTerminalübergreifenParken.IsChecked = False
            End If
        End If
    End Sub
End Class
