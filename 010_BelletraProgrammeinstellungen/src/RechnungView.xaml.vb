Imports Belletra.Basis.App
Imports Belletra.Basis.Datentypen
Imports Belletra.Basis.Datenbank
Imports Belletra.Basis.Vorgaben
Imports Belletra.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' Adds nothing to VorgabeViewControl; the XAML only declares the ZweitesPDFZiel box.
''' </summary>
Class RechnungView
    Inherits VorgabeViewControl

End Class
