' Dialog window that shows the passed parameter object through data binding and closes itself when
' its close button is clicked.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten
Public Class AbschlussDetailsParameter
  Inherits EvrovanWindow
  Public Sub New(objFilter As clsDaten_AbschlussDetailParameter)
    InitializeComponent()
    
    ' Bindings resolve against the caller's own object instance, which is set only after the
    ' controls are created.
    DataContext = objFilter
  End Sub
  Private Sub btnClose_Click(sender As Object, e As RoutedEventArgs) Handles btnClose.Click
    Me.Close()
  End Sub
End Class
