' Form that hides three field groups when it is created, then on load imports account profiles,
' builds the form, restores the last profile choice from the registry and loads that profile.
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Kontoueberwachung.Datenzugriff

Partial Public Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region " Lokale Fields "

#End Region

#Region " Konstruktoren "

    Public Sub New()
        ' Init stays True from here until the end of the Load handler.
        Init = True
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        FelderEinAusBlenden("SpaltenFest", False)
        FelderEinAusBlenden("SpaltenNormal", False)
        FelderEinAusBlenden("VorzeichenNachNummern", False)
    End Sub

#End Region

#Region " Hilfsmethoden "

#End Region

#Region " Event-Handler "

    ' Standard-Setting holen falls vorhanden    
    Private Sub KontoüberwKontoBew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        KontoProfil.ProfileImportieren()
        LoadFormular()
        ' The stored profile ID is applied before LoadProfil; the current selection serves as the
        ' default when no setting exists.
        cmbProfile.SelectedValue = RegistryInt.GetSetting(RegistrySection.KontoueberwachungMDI, "KontoProfilAuswahl", CInt(cmbProfile.SelectedValue))
        LoadProfil()
        Init = False
    End Sub

    Private Sub KontoüberwKontoBew_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

#End Region

End Class
