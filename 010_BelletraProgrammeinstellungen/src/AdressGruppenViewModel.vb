' Loads the address groups from the database into a typed table through a table adapter and
' mirrors each row as an AdressGruppeUIModel in an observable collection that the grid shows.
' Handlers on the collection's ItemAdded, ItemDeleted and ItemChanged events keep the table in
' step with the list. The ribbon commands add a group with the next free number, or delete the
' selected group after asking the user. Nothing reaches the database until
' Unload_VorgabewerteSaveValues commits the grid edit, validates it and writes the table back. In
' design mode the constructor and the command getters return early, so no data or commands exist
' there.
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports System.Collections.ObjectModel
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' _GruppenTable holds the rows that get saved and _GruppenList is what the grid binds to. Only the
''' handlers attached in the constructor copy changes from the list into the table.
''' </summary>
Public Class AdressGruppenViewModel : Inherits ViewModelNotifyPropertyChanged

#Region " Klassen-Deklarationen "

#Region " Eigene Klassen-Variablen "

    ''' <summary>
    ''' Eigene Klassen-Variable zur Programmeinstellungs-Gruppen-Tabelle
    ''' </summary>
    ''' <remarks></remarks>
    Private _GruppenTable As tblAdrGruppe.AdrGruppeDataTable
    ''' <summary>
    ''' Eigene Klassen-Variable zum Programmeinstellungs-Gruppen-TableAdapter
    ''' </summary>
    ''' <remarks></remarks>
    Private _GruppenAdapter As tblAdrGruppeTableAdapters.AdrGruppeTableAdapter

    ''' <summary>
    ''' Eigene Klassen-Variable zum Speichern der ausgewählten Grid-Zeilen
    ''' </summary>
    ''' <remarks></remarks>
    Private _GruppenSelectedItems As IList

#End Region

#Region " Routed UI Commands for Ribbon "

    ''' <summary>
    ''' Command für RibbonMenüButton Eigenen Datensatz hinzufügen.
    ''' </summary>
    ''' <remarks></remarks>
    Private _CmdAdd As UiDelegateCommand ' Routed Command for Ribbon

    ''' <summary>
    ''' Command für RibbonMenüButton Eigenen Datensatz löschen.
    ''' </summary>
    ''' <remarks></remarks>
    Private _CmdRemove As UiDelegateCommand ' Routed Command fir Ribbon

#End Region

#End Region

#Region " Eigenschaften "

    ''' <summary>
    ''' Command für RibbonMenüButton Eigenen Datensatz hinzufügen.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property CmdAdd() As System.Windows.Input.ICommand
        Get
            ' Returns Nothing in the designer, the same case in which the constructor loads no
            ' data.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            ' The command is created on first access and then cached in _CmdAdd.
            If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub()
                                                                           '-->Adressgruppen
                                                                           Dim MyGruppe As New AdressGruppeUIModel
                                                                           With MyGruppe
                                                                               .EvrovanUIModelList = GruppenList
                                                                               ' GetNeueNummer returns the highest number plus one.
                                                                               ' With existing numbers 1, 2 and 5, the new group
                                                                               ' gets 6.
                                                                               .Nummer = GruppenList.GetNeueNummer()
                                                                               .Gruppe = ""
                                                                               .NeueAdrNummer = 1
                                                                               .Aktiv = True
                                                                           End With
                                                                           ' This command does not create a table row. The
                                                                           ' matching row comes from the ItemAdded handler set
                                                                           ' up in the constructor.
                                                                           GruppenList.Add(MyGruppe)
                                                                       End Sub)
            Return _CmdAdd
        End Get
    End Property

    ''' <summary>
    ''' Command für RibbonMenüButton Eigenen Datensatz löschen.
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property CmdRemove() As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            ' The command parameter is the grid. It may be Nothing, and then the grid commit and
            ' refresh below are skipped.
            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As DataGrid)
                                                                                 '-->Adressgruppe
                                                                                 Dim MyGruppe As AdressGruppeUIModel = Me.GetSelectedRow
                                                                                 If MyGruppe Is Nothing Then
                                                                                     'no rows selected on datagrid
                                                                                     MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Quatero Programmeinstellungen - Hinweis")
                                                                                 Else
                                                                                     'Gruppe löschen
                                                                                     If Quatero.Basis.Forms.EvrovanMsgBox.Show(String.Format("Soll die Gruppe '{0} - {1}' wirklich gelöscht werden?" & vbNewLine &
                                                                                  "Falls diese Gruppe bereits einer Adresse zugeordnet ist, geht die Verbindung verloren!", NZ(MyGruppe.Nummer), NZ(MyGruppe.Gruppe)), Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo Or Quatero.Basis.Forms.EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "AdrGruppeLöschen", "AdrGruppe löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                                                                                         ' The deletion is logged before the item is removed
                                                                                         ' from the list.
                                                                                         ProgLog.Anlegen(ProgLog.EvrovanModul.Adressen, String.Format("AdrGruppe '{0} - {1}' wurde vom Benutzer gelöscht", NZ(MyGruppe.Nummer), NZ(MyGruppe.Gruppe)), ProgLog.Wichtigkeit.unkritisch)
                                                                                         ' The ItemDeleted handler in the constructor marks
                                                                                         ' the matching table row for deletion. The database
                                                                                         ' row goes away only on the next save.
                                                                                         GruppenList.Remove(MyGruppe)
                                                                                         If currentDataGrid IsNot Nothing Then
                                                                                             ' Commits any pending cell edit and redraws the grid
                                                                                             ' so the removed row disappears.
                                                                                             currentDataGrid.CommitEdit()
                                                                                             currentDataGrid.Items.Refresh()
                                                                                         End If
                                                                                     End If
                                                                                 End If
                                                                             End Sub)
            Return _CmdRemove
        End Get
    End Property

#Region " Sonstige Eigenschaften "

    ''' <summary>
    ''' Ermittelt die aktuell bearbeitete, ausgewählte Zeile aus der Adressgruppen-DataGrid
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSelectedRow() As AdressGruppeUIModel
        ' Returns Nothing when nothing is selected, or when the first selected item is not an
        ' AdressGruppeUIModel.
        If GruppenSelectedItems.Count > 0 Then Return TryCast(GruppenSelectedItems(0), AdressGruppeUIModel) Else Return Nothing
    End Function

    Public Property GruppenSelectedItems As IList
        Get
            Return _GruppenSelectedItems
        End Get
        Set(ByVal value As IList)
            ' Notifies only when a different list instance is assigned, not when the list's
            ' contents change.
            If _GruppenSelectedItems IsNot value Then
                SetAndNotify(_GruppenSelectedItems, value, Function() GruppenSelectedItems)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds Nothing in design mode, because the constructor exits before creating the collection.
    ''' </summary>
    Public Property GruppenList As AdressGruppeUIModelCollection
        Get
            Return _GruppenList
        End Get
        Set(ByVal value As AdressGruppeUIModelCollection)
            If _GruppenList IsNot value Then
                SetAndNotify(_GruppenList, value, Function() GruppenList)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Eigene Deklaration für die Collection
    ''' </summary>
    ''' <remarks></remarks>
    Private _GruppenList As AdressGruppeUIModelCollection

#End Region

#End Region

#Region " Eigene Methoden "

#Region " Updates von DB per View Model "

    ''' <summary>
    ''' Returns False only when validation fails. The view then keeps the user on this page or
    ''' cancels closing the main window. If there is no adapter, as in design mode, it returns True
    ''' without saving.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean

        '-->Speichern der Werte
        If _GruppenAdapter IsNot Nothing Then
            ' Pushes the value still being typed into the model, and so into the table, before
            ' validation and saving.
            currentDataGrid.CommitEdit()
            ' Update writes every added, changed and deleted row of _GruppenTable back to the
            ' database.
            If Not EvrovanUIValidationHelper.IsInvalid_ShowValidationMsgBox(currentDataGrid) Then _GruppenAdapter.Update(_GruppenTable) Else Return False
        End If

        Return True
    End Function

#End Region

#End Region

#Region " Constructors & Inits "

    ''' <summary>
    ''' Erzeugt den ViewModel-Constructor und holt alle Daten aus der DB, welche im View angezeigt werden sollen.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' In the designer no adapter, table or list is created, so later saves and commands do
        ' nothing.
        If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Exit Sub

        '-->Programmeinstellungen
        _GruppenAdapter = New tblAdrGruppeTableAdapters.AdrGruppeTableAdapter
        _GruppenTable = _GruppenAdapter.GetData()

        '-->Adressgruppe
        _GruppenList = New AdressGruppeUIModelCollection
        '-->Adressgruppen
        For Each Gruppe As tblAdrGruppe.AdrGruppeRow In _GruppenTable.Rows
            ' The loaded items are added before any handlers are attached. This keeps them from
            ' being inserted into the table a second time.
            _GruppenList.Add(New AdressGruppeUIModel With {
                             .EvrovanUIModelList = _GruppenList,
                             .Nummer = Gruppe.Nummer,
                             .Gruppe = Gruppe.Gruppe,
                             .NeueAdrNummer = Gruppe.NeueAdrNummer,
                             .Aktiv = Gruppe.Aktiv
                            })
        Next

        ' Copies the four fields of a newly added item into a new table row. An exception is
        ' swallowed; for example, a Nummer that already exists in the table breaks the key. The
        ' item then stays in the list without a matching row, so it is not saved.
        AddHandler _GruppenList.ItemAdded, Sub(newItem As AdressGruppeUIModel)
                                               Try

                                                   Dim row As tblAdrGruppe.AdrGruppeRow = CType(_GruppenTable.NewRow(), tblAdrGruppe.AdrGruppeRow)

                                                   row.Nummer = newItem.Nummer
                                                   row.Gruppe = newItem.Gruppe
                                                   row.NeueAdrNummer = newItem.NeueAdrNummer
                                                   row.Aktiv = newItem.Aktiv

                                                   _GruppenTable.AddAdrGruppeRow(row)

                                               Catch ex As Exception
                                               End Try
                                           End Sub

        ' Finds the row by its key Nummer. Delete marks an existing row as deleted and drops a row
        ' that was only added in memory. If no row is found, nothing happens.
        AddHandler _GruppenList.ItemDeleted, Sub(deletedItem As AdressGruppeUIModel)
                                                 Dim deletedRow As tblAdrGruppe.AdrGruppeRow = _GruppenTable.FindByNummer(deletedItem.Nummer)
                                                 If deletedRow IsNot Nothing Then
                                                     deletedRow.Delete()
                                                 End If
                                             End Sub

        ' keys(0) is taken as the Nummer key and dataField is used directly as the column name, so
        ' the model property names must match the table columns. If no row is found, row is
        ' Nothing, the exception is swallowed and the change is not stored.
        AddHandler _GruppenList.ItemChanged, Sub(changedItem As AdressGruppeUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                 Try

                                                     'data handling
                                                     Dim row As tblAdrGruppe.AdrGruppeRow = _GruppenTable.FindByNummer(CInt(keys(0).PropertyValue))
                                                     ' BeginEdit and EndEdit wrap the single column
                                                     ' assignment so the row is updated as one edit.
                                                     row.BeginEdit()
                                                     row(dataField) = value
                                                     row.EndEdit()

                                                 Catch ex As Exception
                                                 End Try
                                             End Sub

    End Sub

#End Region

End Class

#Region " AdressGruppen UI-Model "

''' <summary>
''' One editable address group. The EvrovanUIModel attributes declare the rules for each field:
''' Nummer is the unique primary key and may be neither null nor empty, and Gruppe may not be null
''' and holds at most 30 characters.
''' </summary>
Public Class AdressGruppeUIModel : Inherits EvrovanUIModelBase

    <EvrovanUIModel(PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Nummer As Integer
        Get
            Return _Nummer
        End Get
        Set(ByVal value As Integer)
            ' Notifies only on a real change, so setting the same value raises no change.
            If Not Object.Equals(_Nummer, value) Then SetAndNotify(_Nummer, value, Function() Nummer)
        End Set
    End Property
    Private _Nummer As Integer

    <EvrovanUIModel(NullAllowed:=False, MaxStringLength:=30)>
    Public Property Gruppe As String
        Get
            Return _Gruppe
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Gruppe, value) Then SetAndNotify(_Gruppe, value, Function() Gruppe)
        End Set
    End Property
    Private _Gruppe As String

    <EvrovanUIModel()>
    Public Property NeueAdrNummer As Integer
        Get
            Return _NeueAdrNummer
        End Get
        Set(ByVal value As Integer)
            If Not Object.Equals(_NeueAdrNummer, value) Then SetAndNotify(_NeueAdrNummer, value, Function() NeueAdrNummer)
        End Set
    End Property
    Private _NeueAdrNummer As Integer

    <EvrovanUIModel()>
    Public Property Aktiv As Boolean
        Get
            Return _Aktiv
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_Aktiv, value) Then SetAndNotify(_Aktiv, value, Function() Aktiv)
        End Set
    End Property
    Private _Aktiv As Boolean

End Class

''' <summary>
''' The collection of group models whose ItemAdded, ItemDeleted and ItemChanged events the view
''' model handles. It also computes the next free group number.
''' </summary>
Public Class AdressGruppeUIModelCollection : Inherits EvrovanUIModelBaseObservableCollection(Of AdressGruppeUIModel)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Ermittelt die nächste, unbenutzte Nummer eines Datensatzes
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetNeueNummer() As Integer
        ' Nothing assigned to an Integer is 0, so an empty list gives 1. Items that are Nothing
        ' are skipped, and if every number is 0 or below, the result is also 1.
        Dim MyResult As Integer = Nothing
        For Each Row As AdressGruppeUIModel In Me.Items
            If Row IsNot Nothing Then If Row.Nummer > MyResult Then MyResult = Row.Nummer
        Next
        ' With the numbers 3 and 7 the loop ends at 7 and returns 8. Gaps such as 4 to 6 are never
        ' reused.
        Return MyResult + 1
    End Function

End Class

#End Region
