' Supplies a view with two bindable lists: form templates with form status 1000 and the
' exchange-rate table. The constructor creates both table adapters and fills a DataTable from
' each. It then exposes each table's DefaultView through a property that raises change
' notification via SetAndNotify. Both lists are loaded once per instance; no member here reloads
' them.
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_Neu
Imports Quatero.Basis.DataSets.tblAuftrag_Formular_NeuTableAdapters
Imports Quatero.Basis.WPF

Public Class PreisetikettViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private objAuftrag_Formular_NeuAdapter As Auftrag_Formular_NeuTableAdapter
    Private dtAuftrag_Formular_NeuTablePreisetikett As Auftrag_Formular_NeuDataTable
    Private objUmrechnungskurseAdapter As tblUmrechnungskurseTableAdapters.Umrechnungskurse_SQLTableAdapter
    Private dtUmrechnungskurseTable As tblUmrechnungskurse.Umrechnungskurse_SQLDataTable

    Sub New()
        ' In a new instance both fields are still Nothing at this point, so both adapters are
        ' always created here.
        If objAuftrag_Formular_NeuAdapter Is Nothing Then objAuftrag_Formular_NeuAdapter = New Auftrag_Formular_NeuTableAdapter
        If objUmrechnungskurseAdapter Is Nothing Then objUmrechnungskurseAdapter = New tblUmrechnungskurseTableAdapters.Umrechnungskurse_SQLTableAdapter

        dtAuftrag_Formular_NeuTablePreisetikett = objAuftrag_Formular_NeuAdapter.GetDataByFormStatus(1000)
        dtUmrechnungskurseTable = objUmrechnungskurseAdapter.GetData()

        ' DefaultView lets bound controls sort and filter a view instead of the table itself.
        ' Assigning through the properties raises the change notification.
        PreisetikettVorlageList = dtAuftrag_Formular_NeuTablePreisetikett.DefaultView
        UmrechnungskurseListe = dtUmrechnungskurseTable.DefaultView
    End Sub

    Dim _PreisetikettVorlageList As IEnumerable

    Public Property PreisetikettVorlageList As IEnumerable
        Get
            Return _PreisetikettVorlageList
        End Get
        Set(value As IEnumerable)
            ' This is a reference check, so assigning the same view object again returns without
            ' notifying.
            If _PreisetikettVorlageList Is value Then Return

            SetAndNotify(_PreisetikettVorlageList, value, Function() PreisetikettVorlageList)

        End Set
    End Property

#Region "Umrechnungskurse"

    Dim _UmrechnungskurseListe As IEnumerable

    Public Property UmrechnungskurseListe As IEnumerable

        Get
            Return _UmrechnungskurseListe
        End Get
        Set(value As IEnumerable)
            If Equals(_UmrechnungskurseListe, value) = False Then
                SetAndNotify(_UmrechnungskurseListe, value, Function() UmrechnungskurseListe)
            End If
        End Set
    End Property

#End Region
End Class
