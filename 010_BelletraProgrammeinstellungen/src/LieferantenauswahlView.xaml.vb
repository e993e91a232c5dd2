' Code-behind for the selection dialog. The set button reads the selected item from the
' LieferantenauswahlViewModel in DataContext, stores its format and a description text in public
' properties, and sets DialogResult to True so the caller can read them. The back button closes
' without a result.
Imports System.Windows
Imports Quatero.Basis.WPF

Public Class LieferantenauswahlView
    Inherits EvrovanWindow

    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Property LieferantDetails As String
    Public Sub btnStdSetzen_Clicked(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles btnSetLieferant.Click
        Dim mLieferantenauswahlViewModel = TryCast(Me.DataContext, LieferantenauswahlViewModel)
        ' With no selection the click does nothing, and the dialog stays open.
        If mLieferantenauswahlViewModel.ListSelectedItem IsNot Nothing Then
            LieferantDetails = "ELSe von " & mLieferantenauswahlViewModel.ListSelectedItem.ZielFormat & " abholen und auf Server abspeichern"
            ZielFormat = mLieferantenauswahlViewModel.ListSelectedItem.ZielFormat
            Me.DialogResult = True
        End If


    End Sub

    Public Property ZielFormat As String

    Public Sub btnZurueck_Clicked(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles btnZurueck.Click
        Me.Close()

    End Sub
End Class
