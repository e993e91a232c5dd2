<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ELSSchnittstelle
    Inherits Belletra.Adressen.AdressenAllgemein.ADRSchnittstelle

End Class
