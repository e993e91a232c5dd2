' Code-behind for a settings view that adds nothing to VorgabeViewControl.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class AboView
    Inherits VorgabeViewControl


End Class
