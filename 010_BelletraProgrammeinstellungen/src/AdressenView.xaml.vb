' Loads address-related form records from the database and exposes them to a WPF view through
' bindable lists. AdressenViewModel's constructor runs three queries through one table adapter,
' each filtered by a different form status code, and keeps the resulting data tables in fields. It
' then publishes the default view of each table through a property whose setter raises a change
' notification, so the UI sees the data as soon as the model is built. AdressenView itself only
' initializes its XAML components.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Variables

Public Class AdressenView
    Private objAdressen As SqlConnectResult
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


    End Sub

End Class

Public Class AdressenViewModel
    Inherits WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' One adapter serves all three queries; the three data tables below differ only in the status
    ''' code passed to it.
    ''' </summary>
    Dim objAuftrag_Formular_NeuAdapter As tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter
    Dim dtAuftrag_Formular_NeuTableAdressetikettUeberAbo As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
    Dim dtAuftrag_Formular_NeuTableAdressetikettUeberKundenmaske As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable
    Dim dtAuftrag_Formular_NeuTableKundenkarte As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable

    Public Sub New()
        If objAuftrag_Formular_NeuAdapter Is Nothing Then objAuftrag_Formular_NeuAdapter = New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter

        ' Each GetDataByFormStatus call queries the database synchronously while the model is
        ' being built, so an exception from a query leaves the constructor and no model is
        ' created.
        dtAuftrag_Formular_NeuTableAdressetikettUeberAbo = objAuftrag_Formular_NeuAdapter.GetDataByFormStatus(1008)
        dtAuftrag_Formular_NeuTableAdressetikettUeberKundenmaske = objAuftrag_Formular_NeuAdapter.GetDataByFormStatus(1003)
        dtAuftrag_Formular_NeuTableKundenkarte = objAuftrag_Formular_NeuAdapter.GetDataByFormStatus(1006)

        ' DefaultView returns a DataView tied to its table, so later changes to the table's rows
        ' show up in the bound list without reassigning the property.
        AdressetikettUeberAboList = dtAuftrag_Formular_NeuTableAdressetikettUeberAbo.DefaultView()
        AdressetikettUeberKundenmaskeList = dtAuftrag_Formular_NeuTableAdressetikettUeberKundenmaske.DefaultView()
        AdressenKundenkarteList = dtAuftrag_Formular_NeuTableKundenkarte.DefaultView()
    End Sub


    Private _AdressetikettUeberAboList As System.Collections.IEnumerable
    Public Property AdressetikettUeberAboList As System.Collections.IEnumerable
        Get
            Return Me._AdressetikettUeberAboList
        End Get
        Set(value As System.Collections.IEnumerable)
            ' Assigning the same instance returns early and raises no PropertyChanged; a different
            ' view over the same table still counts as a change.
            If Me._AdressetikettUeberAboList Is value Then Return
            Me.SetAndNotify(Of System.Collections.IEnumerable)(Me._AdressetikettUeberAboList, value, Function() Me.AdressetikettUeberAboList)
        End Set
    End Property

    Private _AdressetikettUeberKundenmaskeList As System.Collections.IEnumerable
    Public Property AdressetikettUeberKundenmaskeList As System.Collections.IEnumerable
        Get
            Return Me._AdressetikettUeberKundenmaskeList
        End Get
        Set(value As System.Collections.IEnumerable)
            If Me._AdressetikettUeberKundenmaskeList Is value Then Return
            Me.SetAndNotify(Of System.Collections.IEnumerable)(Me._AdressetikettUeberKundenmaskeList, value, Function() Me.AdressetikettUeberKundenmaskeList)
        End Set
    End Property

    Private _AdressenKundenkarteList As System.Collections.IEnumerable
    Public Property AdressenKundenkarteList As System.Collections.IEnumerable
        Get
            Return Me._AdressenKundenkarteList
        End Get
        Set(value As System.Collections.IEnumerable)
            If Me._AdressenKundenkarteList Is value Then Return
            Me.SetAndNotify(Of System.Collections.IEnumerable)(Me._AdressenKundenkarteList, value, Function() Me.AdressenKundenkarteList)
        End Set
    End Property
End Class
