Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' ViewModel für die Eingabe von anderen Setups die für Programme außerhalb LiBraS benötigt werden
''' </summary>
Public Class ExterneSetupsViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' The class adds no members to its base type beyond this constructor.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
