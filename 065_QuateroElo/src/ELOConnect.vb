' Exposes one process-wide SqlConnector through which ELODokument runs all its database SELECT
' queries.
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kreditoren.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen


Public Class ELOConnect

    Public Shared Property SqlConnector As New SqlConnector

End Class
