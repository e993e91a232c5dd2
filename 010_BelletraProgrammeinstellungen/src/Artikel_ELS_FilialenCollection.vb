' Defines the row model for the ELS branch settings grid and the observable collection that holds
' these models. Each property mirrors one column of the Artikel_ELS_Filialen table, named by its
' DataField attribute. AdrGruppe, AdrNummer and ELS_FileName together form the key. The view model
' uses that key to find the matching table row when the collection reports an added, changed or
' deleted item.
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen

''' <summary>
''' Typed collection bound to the grid. The view model subscribes to its ItemAdded, ItemDeleted and
''' ItemChanged events to keep the DataTable in step with the edited items.
''' </summary>
Public Class Artikel_ELS_FilialenCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of Artikel_ELS_FililalUIModel)

End Class

Public Class Artikel_ELS_FililalUIModel
    Inherits EvrovanUIModelBase

    Private dtArtikel_ELS_FilialenTable As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenDataTable

    Private _AdrGruppe As Integer
    ''' <summary>
    ''' DataField values must equal the table's column names, because the view model writes changed
    ''' values with currentRow.Item(dataField).
    ''' </summary>
    <EvrovanUIModel(DataField:="AdrGruppe", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property AdrGruppe As Integer
        Get
            Return _AdrGruppe
        End Get
        Set(value As Integer)
            ' Unchanged values return early, so SetAndNotify, and whatever it notifies, runs only
            ' for real changes. Object.Equals compares the boxed integers by value. Every setter
            ' below follows the same pattern.
            If Object.Equals(_AdrGruppe, value) Then Return
            SetAndNotify(_AdrGruppe, value, Function() AdrGruppe)
        End Set
    End Property

    Private _AdrNummer As Integer
    <EvrovanUIModel(DataField:="AdrNummer", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property AdrNummer As Integer
        Get
            Return _AdrNummer
        End Get
        Set(value As Integer)
            If Object.Equals(_AdrNummer, value) Then Return
            SetAndNotify(_AdrNummer, value, Function() AdrNummer)
        End Set
    End Property

    Private _ELS_FileName As String
    ''' <summary>
    ''' This is the third key part. New entries start with an empty name, and the view model
    ''' replaces it with a path built from AdrNummer when the number changes and the name does not
    ''' contain it.
    ''' </summary>
    <EvrovanUIModel(DataField:="ELS_FileName", PrimaryKey:=True, MaxStringLength:=100)>
    Public Property ELS_FileName As String
        Get
            Return _ELS_FileName
        End Get
        Set(value As String)
            If Object.Equals(_ELS_FileName, value) Then Return
            SetAndNotify(_ELS_FileName, value, Function() ELS_FileName)
        End Set
    End Property

    Private _Bestell_FileName As String
    ''' <summary>
    ''' Not a key column, so changing it does not affect the row lookup. It has the same 100
    ''' character limit as ELS_FileName.
    ''' </summary>
    <EvrovanUIModel(DataField:="Bestell_FileName", MaxStringLength:=100)>
    Public Property Bestell_FileName As String
        Get
            Return _Bestell_FileName
        End Get
        Set(value As String)
            If Object.Equals(_Bestell_FileName, value) Then Return
            SetAndNotify(_Bestell_FileName, value, Function() Bestell_FileName)
        End Set
    End Property

    Private _NeueAdrGruppe1Übermitteln As Boolean
    <EvrovanUIModel(DataField:="NeueAdrGruppe1Übermitteln")>
    Public Property NeueAdrGruppe1Übermitteln As Boolean
        Get
            Return _NeueAdrGruppe1Übermitteln
        End Get
        Set(value As Boolean)
            If Object.Equals(_NeueAdrGruppe1Übermitteln, value) Then Return
            SetAndNotify(_NeueAdrGruppe1Übermitteln, value, Function() NeueAdrGruppe1Übermitteln)
        End Set
    End Property

    Private _NeueAdrGruppe3Übermitteln As Boolean
    <EvrovanUIModel(DataField:="NeueAdrGruppe3Übermitteln")>
    Public Property NeueAdrGruppe3Übermitteln As Boolean
        Get
            Return _NeueAdrGruppe3Übermitteln
        End Get
        Set(value As Boolean)
            If Object.Equals(_NeueAdrGruppe3Übermitteln, value) Then Return
            SetAndNotify(_NeueAdrGruppe3Übermitteln, value, Function() NeueAdrGruppe3Übermitteln)
        End Set
    End Property

    Private _NeueAdrGruppe4Übermitteln As Boolean
    <EvrovanUIModel(DataField:="NeueAdrGruppe4Übermitteln")>
    Public Property NeueAdrGruppe4Übermitteln As Boolean
        Get
            Return _NeueAdrGruppe4Übermitteln
        End Get
        Set(value As Boolean)
            If Object.Equals(_NeueAdrGruppe4Übermitteln, value) Then Return
            SetAndNotify(_NeueAdrGruppe4Übermitteln, value, Function() NeueAdrGruppe4Übermitteln)
        End Set
    End Property


End Class
