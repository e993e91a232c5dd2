' Code-behind for the RechnungView XAML; all behaviour comes from VorgabeViewControl.
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Class RechnungView
    Inherits VorgabeViewControl

End Class
