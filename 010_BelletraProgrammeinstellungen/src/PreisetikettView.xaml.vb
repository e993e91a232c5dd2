' Code-behind for the PreisetikettView XAML, declaring two private SqlConnectResult fields,
' objPreis and objVorlage.
Imports Quatero.Basis.App
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_Neu
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters
Imports Belletra.Basis.tblPreise
Imports Belletra.Basis.tblPreiseTableAdapters
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Class PreisetikettView

    Private objPreis As SqlConnectResult
    Private objVorlage As SqlConnectResult
End Class
