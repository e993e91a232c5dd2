' View class deriving from VorgabeViewControl, without members of its own.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class NachrichtSMSView
    Inherits Schnittstellen.VorgabeViewControl

End Class
