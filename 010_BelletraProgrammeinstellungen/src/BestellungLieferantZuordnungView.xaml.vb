' Hosts the supplier-assignment grid and hooks the unload of the view. When saving defaults is
' enabled and the DataContext is a BestellungLieferantZuordnungViewModel, the model commits the
' grid and writes its table. If that save reports failure, the view puts itself back as the main
' window's current content instead of being left.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BestellungLieferantZuordnungView
    Inherits VorgabeViewControl

    Dim objZuordnung As SqlConnectResult

    Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)

        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If Not DataContext Is Nothing Then
                Dim vmModel As BestellungLieferantZuordnungViewModel = TryCast(DataContext, BestellungLieferantZuordnungViewModel)
                If Not vmModel Is Nothing Then
                    ' Restores this view as the visible content so the user stays on the unsaved
                    ' data.
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If

    End Sub

    Private Function HandleSaveValues() As Boolean

        If VorgabeViewSaveValues Then
            If Not DataContext Is Nothing Then

                Dim vmModel As BestellungLieferantZuordnungViewModel = TryCast(DataContext, BestellungLieferantZuordnungViewModel)
                If Not vmModel Is Nothing Then
                    Return vmModel.Unload_VorgabewerteSaveValues(grdLieferantZuordnung)
                End If
            End If
        End If

        ' There is nothing to save when the flag is off or there is no matching model, so this
        ' counts as success and the view unloads normally.
        Return True
    End Function


End Class
