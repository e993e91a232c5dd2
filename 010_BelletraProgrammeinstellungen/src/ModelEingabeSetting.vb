' Empty view model that only inherits change notification from its base.
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF

Public Class ModelEingabeSetting
    Inherits ViewModelNotifyPropertyChanged

End Class
