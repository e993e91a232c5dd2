' Code-behind for the orders settings view, built on VorgabeViewControl.
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

Public Class BestellungenView
    Inherits VorgabeViewControl

    Dim objVorlage As SqlConnectResult


End Class
