Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Public Class AuAnUmstellung

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' The stored count must fit the control's range, 0 to 100 by default, or setting Value
        ' throws.
        nudAktInH.Value = UtilInt.Convert( _
     RegistryInt.GetSetting(RegistrySection.System, "Auftragsannahme_AutoAktAnzahl", 60), 60)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub AuAnUmstellung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Written on every close, however the form is closed.
        Quatero.Basis.Registry.RegistryInt.SaveSetting(Quatero.Basis.Registry.RegistrySection.System, _
       "Auftragsannahme_AutoAktAnzahl", UtilInt.Convert(nudAktInH.Value, 60), 60)

    End Sub

End Class
