' Code-behind for the backup settings view; it only sets the base class.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BackupView
    Inherits VorgabeViewControl


End Class
