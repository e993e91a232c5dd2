' Code-behind that creates its own view model and, when the control unloads, writes the two
' after-import checkbox values back to the store chosen by the view model's validity selection.
' "lokal" selects the local registry; any other value selects the shared defaults. The view model
' loads from the same store on that same selection, so reading and writing stay paired.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry

Public Class Artikel_NachImport_EinstellungenView

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If Not DataContext Is Nothing Then
            Dim mDataContext As Artikel_NachImport_EinstellungenViewModel
            mDataContext = TryCast(DataContext, Artikel_NachImport_EinstellungenViewModel)

            If Not mDataContext Is Nothing Then
                If mDataContext.GültigkeitSelectedValue = "lokal" Then
                    ' In Visual Basic, CInt of a Boolean gives -1 for True and 0 for False, the
                    ' integer form the view model turns back into a Boolean with CBool.
                    RegistryInt.SaveSetting(RegistrySection.BelleTra_EKAbschlag, "ArtNachImport_ShowRes", CInt(mDataContext.chkArtNachImport_ShowRes), -1)
                    RegistryInt.SaveSetting(RegistrySection.BelleTra_EKAbschlag, "ArtNachImport_ShowBest", CInt(mDataContext.chkArtNachImport_ShowBest), -1)
                Else
                    VorgabeInt.SaveVorgabewert("ArtNachImport_ShowRes", CInt(mDataContext.chkArtNachImport_ShowRes), -1)
                    VorgabeInt.SaveVorgabewert("ArtNachImport_ShowBest", CInt(mDataContext.chkArtNachImport_ShowBest), -1)
                End If

            End If

        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DataContext = New Artikel_NachImport_EinstellungenViewModel
    End Sub
End Class
