Partial Public Class SicherheitView

    Friend WithEvents chkPasswortAbfragen As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfCheckBox

    Friend WithEvents chkPasswortAbfragenGutscheinAbzahlung As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfCheckBox

    Friend WithEvents chkZugriffRechtePrüfen As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfCheckBox
End Class
