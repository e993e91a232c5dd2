' Empty view model for packaging that adds no members to its change-notifying base.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Public Class VerpackungenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()

    End Sub


End Class
