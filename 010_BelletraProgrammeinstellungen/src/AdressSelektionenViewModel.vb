' Loads the address groups and their user-defined selection labels from the database, shows them
' as one editable list per group, and writes grid edits back into a single shared data table that
' is saved on unload. The constructor fills _GruppenList from the group table and builds one
' selection collection per group, keyed by group number in _SelektionenCollectionList. Handlers on
' each collection turn ItemAdded into new table rows and ItemChanged into column edits, found
' through the Gruppe/Nummer primary key. Setting CurrentGruppe switches CurrentSelektionenList to
' that group's collection. Unload_VorgabewerteSaveValues commits the grid, validates it and pushes
' the table through the adapter.
Option Explicit On
Option Strict On
Option Compare Binary
Option Infer On

Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.DataSets.tblAdressenUserdefBezeichnung
Imports Quatero.Basis.DataSets.tblAdressenUserdefBezeichnungTableAdapters
Imports Quatero.Basis.WPF
Imports Quatero.Basis.DataSets.tblAdrGruppe

Public Class AdressSelektionenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _GruppenTable As AdrGruppeDataTable
    Private _SelektionenTable As AdressenUserdefBezeichnungDataTable
    ''' <summary>
    ''' Kept as a field because the adapter that filled _SelektionenTable saves it again in
    ''' Unload_VorgabewerteSaveValues; in design mode it stays Nothing, and that method then skips
    ''' saving.
    ''' </summary>
    Private _SelektionenAdapter As AdressenUserdefBezeichnungTableAdapter

    Private _GruppenList As AdressGruppeUIModelCollection
    Private _SelektionenCollectionList As AdressSelektionUIModelCollectionList

    Sub New()
        ' In the designer no database is read, so every field stays Nothing.
        If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return

        'Gruppen abholen und ViewModel-Liste erstellen
        Dim ta As New tblAdrGruppeTableAdapters.AdrGruppeTableAdapter
        _GruppenTable = ta.GetData
        _GruppenList = New AdressGruppeUIModelCollection

        'Selektionen abholen
        _SelektionenAdapter = New AdressenUserdefBezeichnungTableAdapter
        _SelektionenTable = _SelektionenAdapter.GetData
        _SelektionenCollectionList = New AdressSelektionUIModelCollectionList

        'Für jede Gruppe eine Collection von ViewModels erstellen mit den passenden Daten
        For Each gruppenRow As AdrGruppeRow In _GruppenTable.Rows
            _GruppenList.Add(New AdressGruppeUIModel With {.EvrovanUIModelList = _GruppenList, .Nummer = gruppenRow.Nummer, .Gruppe = gruppenRow.Gruppe})

            ' All matching rows share the same Gruppe, so the effective order is by Nummer: rows
            ' numbered 3, 1, 2 in group 5 come out as 1, 2, 3.
            Dim gruppenSelektionen = _SelektionenTable.Where(Function(r) r.Gruppe = gruppenRow.Nummer).OrderBy(Function(row) row.Gruppe).ThenBy(Function(row) row.Nummer)

            ' The group number becomes the collection's key, which CurrentGruppe later uses
            ' through CShort(value.Nummer).
            Dim uiModelList As New AdressSelektionUIModelCollection(CShort(gruppenRow.Nummer))
            For Each selektionenRow In gruppenSelektionen
                ' No handler is attached yet at this point, so loading existing rows adds nothing
                ' to the table.
                uiModelList.Add(New AdressSelektionUIModel With {.EvrovanUIModelList = uiModelList, .Gruppe = selektionenRow.Gruppe, .Nummer = selektionenRow.Nummer, .Bezeichnung = selektionenRow.Bezeichnung})
            Next
            ' KeyedCollection throws if a second collection with the same group number is added.
            _SelektionenCollectionList.Add(uiModelList)
        Next

        'Jede Collection "managed" Updates von GUI-Eingaben durch AddHandler
        For Each gruppenUiModel In _SelektionenCollectionList
            ' Each new UI item becomes a new row in the shared table; if CByte overflows (values
            ' above 255) or the key already exists, the exception is caught and no row is added.
            AddHandler gruppenUiModel.ItemAdded, Sub(newItem)
                                                     Try
                                                         Dim NewRow = CType(_SelektionenTable.NewRow, tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungRow)
                                                         NewRow.Gruppe = CByte(newItem.Gruppe)
                                                         NewRow.Nummer = CByte(newItem.Nummer)
                                                         NewRow.Bezeichnung = newItem.Bezeichnung
                                                         _SelektionenTable.AddAdressenUserdefBezeichnungRow(NewRow)
                                                     Catch ex As Exception
                                                     End Try
                                                 End Sub
            ' The row is found through the key values passed in keys, not through the item's
            ' current properties; dataField must name a column of the table, and a missing row
            ' ends in the catch without any change.
            AddHandler gruppenUiModel.ItemChanged, Sub(changedItem As AdressSelektionUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                       Try
                                                           Dim existingRow As tblAdressenUserdefBezeichnung.AdressenUserdefBezeichnungRow = _SelektionenTable.FindByGruppeNummer(CByte(keys("Gruppe").PropertyValue), CInt(keys("Nummer").PropertyValue))

                                                           existingRow.BeginEdit()
                                                           existingRow(dataField) = value
                                                           existingRow.EndEdit()
                                                       Catch ex As Exception
                                                       End Try
                                                   End Sub

            'Mindestens 12 Zeilen anzeigen, daher Fill the Blanks:
            If gruppenUiModel.Count < 12 Then
                ' The upper bound is evaluated once, before the Adds inside the loop raise Count.
                ' Example: loaded numbers 1, 2 and 5 give 9 blanks numbered 3, 4, 6, 7, 8, 9, 10,
                ' 11, 12.
                For i As Integer = 1 To 12 - gruppenUiModel.Count
                    gruppenUiModel.Add(New AdressSelektionUIModel With {.EvrovanUIModelList = gruppenUiModel, .Gruppe = gruppenUiModel.Gruppe, .Nummer = gruppenUiModel.GetNächsteFreieNummer(), .Bezeichnung = ""})
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False only when grid validation fails, so the caller knows nothing was saved;
    ''' without an adapter it returns True without saving.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If _SelektionenAdapter IsNot Nothing Then
            ' A cell still in edit mode is committed first, so validation and saving see its
            ' value.
            currentDataGrid.CommitEdit()
            If Not EvrovanUIValidationHelper.IsInvalid_ShowValidationMsgBox(currentDataGrid) Then
                _SelektionenAdapter.Update(_SelektionenTable)
            Else
                Return False
            End If
        End If
        Return True
    End Function

    Public Property GruppenList As AdressGruppeUIModelCollection
        Get
            Return _GruppenList
        End Get
        Set(value As AdressGruppeUIModelCollection)
            If _GruppenList IsNot value Then SetAndNotify(_GruppenList, value, Function() GruppenList)
        End Set
    End Property

    Private _CurrentGruppe As AdressGruppeUIModel
    Public Property CurrentGruppe As AdressGruppeUIModel
        Get
            Return _CurrentGruppe
        End Get
        Set(value As AdressGruppeUIModel)
            If _CurrentGruppe IsNot value Then
                ' The list only switches if the group has a collection; for Nothing or an unknown
                ' number the previous list stays, while CurrentGruppe still changes.
                If value IsNot Nothing AndAlso _SelektionenCollectionList IsNot Nothing AndAlso _SelektionenCollectionList.Contains(CShort(value.Nummer)) Then
                    CurrentSelektionenList = _SelektionenCollectionList(CShort(value.Nummer))
                End If
                SetAndNotify(_CurrentGruppe, value, Function() CurrentGruppe)
            End If
        End Set
    End Property

    Private _CurrentSelektionenList As AdressSelektionUIModelCollection
    Public Property CurrentSelektionenList As AdressSelektionUIModelCollection
        Get
            Return _CurrentSelektionenList
        End Get
        Set(value As AdressSelektionUIModelCollection)
            If _CurrentSelektionenList IsNot value Then SetAndNotify(_CurrentSelektionenList, value, Function() CurrentSelektionenList)
        End Set
    End Property

    Private _CmdAdd As UiDelegateCommand
End Class

Public Class AdressSelektionUIModel
    Inherits EvrovanUIModelBase

    Private _Gruppe As Short
    ''' <summary>
    ''' Gruppe and Nummer together form the key that ItemChanged passes to FindByGruppeNummer.
    ''' </summary>
    <EvrovanUIModel(PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Gruppe As Short
        Get
            Return _Gruppe
        End Get
        Set(value As Short)
            If Not Object.Equals(_Gruppe, value) Then SetAndNotify(_Gruppe, value, Function() Gruppe)
        End Set
    End Property

    Private _Nummer As Int32
    <EvrovanUIModel(PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Nummer As Int32
        Get
            Return _Nummer
        End Get
        Set(value As Int32)
            If Not Object.Equals(_Nummer, value) Then SetAndNotify(_Nummer, value, Function() Nummer)
        End Set
    End Property

    Private _Bezeichnung As String
    <EvrovanUIModel(MaxStringLength:=30)>
    Public Property Bezeichnung As String
        Get
            Return _Bezeichnung
        End Get
        Set(value As String)
            If Not Object.Equals(_Bezeichnung, value) Then SetAndNotify(_Bezeichnung, value, Function() Bezeichnung)
        End Set
    End Property

End Class

Public Class AdressSelektionUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of AdressSelektionUIModel)

    Public Sub New(Gruppe As Short)
        Me.Gruppe = Gruppe
    End Sub

    Public Property Gruppe As Short

    ''' <summary>
    ''' Counts upward from 1 and returns the smallest number no item uses: items 1, 2 and 4 give 3.
    ''' Each step scans all items.
    ''' </summary>
    Public Function GetNächsteFreieNummer() As Integer
        Dim nummer = 1
        While Not IsNummerFrei(nummer)
            nummer += 1
        End While
        Return nummer
    End Function

    Private Function IsNummerFrei(Nummer As Integer) As Boolean
        For Each prop As AdressSelektionUIModel In Items
            If prop IsNot Nothing AndAlso prop.Nummer = Nummer Then
                Return False
            End If
        Next
        Return True
    End Function
End Class

Public Class AdressSelektionUIModelCollectionList
    Inherits KeyedCollection(Of Short, AdressSelektionUIModelCollection)

    ''' <summary>
    ''' The key is read from Gruppe, so a collection's Gruppe must not change after it has been
    ''' added, or key lookups would no longer match.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(item As AdressSelektionUIModelCollection) As Short
        Return item.Gruppe
    End Function
End Class
