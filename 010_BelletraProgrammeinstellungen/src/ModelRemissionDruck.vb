' Exposes the Auftrag_Formular_Neu rows with form status 102, queried once when the model is
' created, along with a free-text Platzhalter property.
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_Neu
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters
Imports Quatero.Basis.WPF

Public Class ModelRemissionDruck
    Inherits ViewModelNotifyPropertyChanged

    Private objAuftragFormularNeuAdapter As Auftrag_Formular_NeuTableAdapter = New Auftrag_Formular_NeuTableAdapter()

    Public Property VorlageList As IEnumerable(Of Auftrag_Formular_NeuRow) = objAuftragFormularNeuAdapter.GetDataByFormStatus(102)

    Public Property Platzhalter As String

End Class
