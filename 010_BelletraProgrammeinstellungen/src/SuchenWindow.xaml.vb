' Code-behind for the settings search dialog. The constructor gives the search term to the
' XAML-created SuchenWindowModel and runs the search at once. A double-click on the results grid
' confirms through the same model method the OK command uses.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class SuchenWindow
    Inherits Quatero.Basis.WPF.EvrovanWindow
    Public Sub New()
        ' Passes Nothing as the term, so the search still runs, with an empty term.
        Me.New(Nothing)
    End Sub

    Public Sub New(SuchBegriff As String)
        InitializeComponent()
        ' DataContext is only available after InitializeComponent. Without a SuchenWindowModel, no
        ' term is set and no search runs.
        If Me.DataContext IsNot Nothing Then
            Dim model As SuchenWindowModel = TryCast(Me.DataContext, SuchenWindowModel)
            If model IsNot Nothing Then
                model.SuchBegriff = SuchBegriff
                model.Suchen()

            End If
        End If
    End Sub

    Private Sub grdSucheErgebnisse_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles grdSucheErgebnisse.MouseDoubleClick
        Dim model As SuchenWindowModel = TryCast(Me.DataContext, SuchenWindowModel)
        If model IsNot Nothing Then
            ' Double-click confirms like OK. With no row selected, it shows the warning and the
            ' dialog stays open.
            model.SelectAndClose(Me)

        End If
    End Sub
End Class
