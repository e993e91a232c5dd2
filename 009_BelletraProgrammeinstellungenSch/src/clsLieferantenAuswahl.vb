' View model that loads the address rows of one group through a table adapter and exposes them as
' a bindable list. GetAdressenByGruppe sets AdressenAuswahlList, which notifies bindings, and
' returns the same view.
Imports Quatero.Basis.DataSets.tblAdressen
Imports Quatero.Basis.DataSets.tblAdressenTableAdapters
Imports Quatero.Basis.WPF

Public Class clsLieferantenAuswahl
    Inherits ViewModelNotifyPropertyChanged
    Public Class AdressenObjekt
        Inherits EvrovanUIModelBase
        Public Property Nummer As Integer
        Public Property SuchName As String
    End Class
    Private objAdressenAdapter As AdressenTableAdapter
    Private dtAdressenTable As AdressenDataTable

    Public Function GetAdressenByGruppe(AdrGruppe As Integer)
        ' The adapter is created on the first call and reused afterwards.
        If objAdressenAdapter Is Nothing Then
            objAdressenAdapter = New AdressenTableAdapter
        End If
        ' Only groups 1 and 3 query the database; any other number leaves the table from the
        ' previous call in place.
        Select Case AdrGruppe
            Case 1
                dtAdressenTable = objAdressenAdapter.GetDataByGruppe(1)
            Case 3
                dtAdressenTable = objAdressenAdapter.GetDataByGruppe(3)
        End Select
        AdressenAuswahlList = dtAdressenTable.DefaultView
        GetAdressenByGruppe = AdressenAuswahlList
    End Function
    Public Class AdressenAuswahlUIModelCollection
        Inherits EvrovanUIModelBaseObservableCollection(Of AdressenObjekt)

    End Class
    Private _AdressenAuswahlList As IEnumerable
    Public Property AdressenAuswahlList As IEnumerable
        Get
            Return _AdressenAuswahlList
        End Get
        Set(ByVal value As IEnumerable)
            SetAndNotify(_AdressenAuswahlList, value, Function() Me.AdressenAuswahlList)
        End Set
    End Property

End Class
