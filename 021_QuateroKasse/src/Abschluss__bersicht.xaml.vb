' Code-behind for a WPF window that handles its Closing and Loaded events and a tab-selection
' change, all with empty bodies.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Imports Belletra.Artikel
Imports Belletra.POS

Public Class AbschlussÜbersicht

   ''' <summary>
   ''' Leaves e.Cancel unset, so this handler never blocks the window from closing.
   ''' </summary>
   Private Sub AbschlussÜbersicht_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
   End Sub

   Private Sub AbschlussÜbersicht_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
   End Sub

   ''' <summary>
   ''' Has no Handles clause, so it runs only when attached elsewhere, such as in markup.
   ''' </summary>
   Private Sub TabControl_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
   End Sub
End Class
