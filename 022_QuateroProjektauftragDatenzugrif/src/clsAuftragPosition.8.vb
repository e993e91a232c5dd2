Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Kostenueberwachung.Datenzugriff

Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition

End Class
