Partial Public Class BrataVanRegalView

    Friend WithEvents LokalerPfad As Global.Belletra.Programmeinstellungen.Schnittstellen.VorgabeWpfTextBox
End Class
