' Edits the product-group table through a grid. Each DataTable row is wrapped in a
' Warengruppen_EigeneUIModel held in an observable collection. Handlers on that collection's add,
' delete and change events carry edits into the DataTable, and each field change pushes all
' pending table changes to the database at once through the adapter. CmdAdd creates a table row
' and a matching UI item together, and CmdRemove deletes after a confirmation.
' Unload_VorgabewerteSaveValues commits the grid's open edit and saves whatever is still pending.
' A rounding-scheme list with a leading blank entry feeds the rounding selection.
Imports LiBraS.Artikel.Datenzugriff.tblWarengruppen
Imports LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF




Public Class Warengruppen_EigeneViewModel    : Inherits ViewModelNotifyPropertyChanged

    Private objWarengruppenTableAdapter As WarengruppenTableAdapter
    Private dtWarengruppenTable As WarengruppenDataTable
    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand
    Private _WarengruppenList As Warengruppen_EigeneUIModelCollection
    Private _ListSelectedItem As Warengruppen_EigeneUIModel
    Private _RundungsschemaList As List(Of RundungsschemaListObjekt)


    Public Sub New()
        ' The field is always Nothing at this point, so each view model gets its own adapter.
        ' Every later Update call goes through this one adapter and this one DataTable.
        If objWarengruppenTableAdapter Is Nothing Then objWarengruppenTableAdapter = New WarengruppenTableAdapter
        dtWarengruppenTable = objWarengruppenTableAdapter.GetData

        Dim list As New Warengruppen_EigeneUIModelCollection

        For Each row As WarengruppenRow In dtWarengruppenTable
            Dim newKunde As New Warengruppen_EigeneUIModel
            ' The item is linked to its owning collection before any of its values are assigned.
            newKunde.EvrovanUIModelList = list
            ' The Warengruppe setter also runs a DCount query on Artikel to fill AnzahlTitel, so
            ' loading n groups issues n count queries.
            newKunde.Warengruppe = row.Warengruppe
            newKunde.Bezeichnung = row.Bezeichnung
            newKunde.Regalmeter = row.Regalmeter
            newKunde.USERundungID = row.UseRundungID
            newKunde.Anzahlung = row.Anzahlung
            ' Row is what the ItemChanged handler writes into, so every loaded item is bound to
            ' its own DataTable row.
            newKunde.Row = row
            list.Add(newKunde)
        Next

        Dim RundungsschemaList As New List(Of RundungsschemaListObjekt)

        ' The first SELECT returns one (0, '') row for each header row, and UNION collapses those
        ' duplicates into one. For example, with three headers the list holds one blank entry plus
        ' three schemes, four in all. If the header table is empty, no blank entry appears. ID 0
        ' matches the UseRundungID = 0 that new rows receive.
        With SQLConnect.GetDataEdit("Select 0 as ID, '' as Bezeichnung FROM Rundungstabelle_Kopf " _
                                     &
                                    " UNION SELECT ID, Bezeichnung FROM Rundungstabelle_Kopf")

            Dim dtRundung = .DataTable
            For i As Integer = 0 To .DataTable.Rows.Count - 1
                ' Columns are read by position, with 0 as ID and 1 as Bezeichnung. The ID text is
                ' converted back to Integer when assigned to the property.
                RundungsschemaList.Add(New RundungsschemaListObjekt With {
                    .ID = dtRundung.Rows.Item(i).ItemArray(0).ToString,
                    .Bezeichnung = dtRundung.Rows.Item(i).ItemArray(1).ToString
                })
            Next
        End With

        Me.RundungsschemaList = RundungsschemaList


        ' Every column gets a value, including the non-nullable BratavanRegal. Any exception is
        ' caught and discarded, so the list item remains even if no row was added.
        AddHandler list.ItemAdded, Sub(newItem As Warengruppen_EigeneUIModel)
                                       Try


                                           Dim row As WarengruppenRow = dtWarengruppenTable.NewRow
                                           row.Warengruppe = ""
                                           row.Bezeichnung = ""
                                           row.Regalmeter = 0
                                           row.Anzahlung = False
                                           row.UseRundungID = 0
                                           row.BratavanRegal = False

                                           dtWarengruppenTable.AddWarengruppenRow(row)

                                       Catch ex As Exception

                                       End Try

                                   End Sub

        AddHandler list.ItemDeleted, Sub(deletedItem As Warengruppen_EigeneUIModel)
                                         ' The row is found by its Warengruppe key. Delete only
                                         ' marks the row, and the database removal happens at the
                                         ' next adapter Update, either from a field change or on
                                         ' unload.
                                         Dim row = dtWarengruppenTable.FindByWarengruppe(deletedItem.Warengruppe)
                                         If row IsNot Nothing Then row.Delete()
                                     End Sub

        AddHandler list.ItemChanged, Sub(itemChanged As Warengruppen_EigeneUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                         Try


                                             ' The new value goes first into the row bound to the
                                             ' edited item, and that is the row the following
                                             ' Update writes.
                                             itemChanged.Row.Item(dataField) = value

                                             ' Update writes every pending change in the table,
                                             ' not just this field, so rows added or deleted
                                             ' earlier reach the database here too.
                                             objWarengruppenTableAdapter.Update(dtWarengruppenTable)

                                             ' The row is looked up again by the Warengruppe value
                                             ' carried in keys, then written inside
                                             ' BeginEdit/EndEdit so the row's change events fire
                                             ' once, at EndEdit. Any exception from the write, the
                                             ' Update or the lookup is caught and dropped, so the
                                             ' item keeps its new value regardless.
                                             Dim rowToEdit = dtWarengruppenTable.FindByWarengruppe(keys("Warengruppe").PropertyValue)
                                             If rowToEdit IsNot Nothing Then
                                                 rowToEdit.BeginEdit()
                                                 rowToEdit.Item(dataField) = value
                                                 rowToEdit.EndEdit()

                                             End If

                                         Catch ex As Exception

                                         End Try

                                     End Sub
        WarengruppenList = list
    End Sub

    Public ReadOnly Property CmdAdd As System.Windows.Input.ICommand
        Get
            ' The command is built on first access and reused afterwards.
            If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub()
                                                                           ' Every column gets a value here, including the
                                                                           ' non-nullable BratavanRegal, before the row joins
                                                                           ' the table.
                                                                           Dim title As WarengruppenRow = dtWarengruppenTable.NewRow

                                                                           title.Warengruppe = ""
                                                                           title.Bezeichnung = ""
                                                                           title.Regalmeter = 0
                                                                           title.Anzahlung = False
                                                                           title.UseRundungID = 0
                                                                           title.BratavanRegal = False


                                                                           dtWarengruppenTable.AddWarengruppenRow(title)


                                                                           ' The initializer sets Warengruppe before
                                                                           ' AnzahlTitel. Setting "" runs the setter, because
                                                                           ' Nothing and "" are not equal, and its DCount
                                                                           ' result is then overwritten by AnzahlTitel = 0.
                                                                           Dim newUiTitel As New Warengruppen_EigeneUIModel() With {
                                                                             .Warengruppe = "",
                                                                             .Bezeichnung = "",
                                                                             .AnzahlTitel = 0,
                                                                             .Regalmeter = 0,
                                                                             .Anzahlung = False,
                                                                             .BratavanRegal = False,
                                                                             .Row = title
                                                                         }

                                                                           WarengruppenList.Add(newUiTitel)
                                                                           ' The selection goes through the ListSelectedItem
                                                                           ' validation. If the currently selected item fails
                                                                           ' RunValidateModel, the new item is added to the
                                                                           ' list but does not become selected.
                                                                           ListSelectedItem = newUiTitel
                                                                       End Sub)
            Return _CmdAdd
        End Get
    End Property

    Public ReadOnly Property CmdRemove As System.Windows.Input.ICommand
        Get
            ' The grid arrives as the command parameter and may be Nothing, in which case the
            ' removal happens without a grid refresh.
            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                                                 If ListSelectedItem Is Nothing Then
                                                                                     MsgBox("Sie müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                                                     Return
                                                                                 End If
                                                                                 ' The dialog defaults to No. Only EvrovanYes removes
                                                                                 ' the item, and any other result leaves the list
                                                                                 ' unchanged.
                                                                                 Select Case Forms.EvrovanMsgBox.Show("Soll die Warengruppe gelöscht werden?", Forms.EvrovanMsgBoxStyle.PictureInformation + Forms.EvrovanMsgBoxStyle.DefaultButtonNo + Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "Löschen", "Warengruppen löschen Frage")
                                                                                     Case Forms.EvrovanMsgBoxResult.EvrovanYes
                                                                                         WarengruppenList.Remove(ListSelectedItem)
                                                                                         If currentDataGrid IsNot Nothing Then currentDataGrid.CommitAndRefresh()
                                                                                 End Select
                                                                             End Sub)
            Return _CmdRemove
        End Get
    End Property

    Public Property WarengruppenList As Warengruppen_EigeneUIModelCollection
        Get
            Return _WarengruppenList
        End Get
        Set(value As Warengruppen_EigeneUIModelCollection)
            If _WarengruppenList Is value Then Return
            SetAndNotify(_WarengruppenList, value, Function() WarengruppenList)
        End Set
    End Property

    ''' <summary>
    ''' This flag is set to True when a selection change is refused, and nothing in this class
    ''' resets it.
    ''' </summary>
    Public Property TexteCancelSelectedChanged As Boolean

    Public Property ListSelectedItem As Warengruppen_EigeneUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As Warengruppen_EigeneUIModel)
            ' Only a switch to a different, non-null item is checked. Setting Nothing, or
            ' reselecting the current item, is never blocked by validation.
            If Not value Is Nothing Then
                If Not ListSelectedItem Is Nothing Then
                    If Not ListSelectedItem Is value Then
                        ' For example, if item A is selected and fails validation, choosing B
                        ' leaves A selected and raises no notification.
                        If ListSelectedItem.RunValidateModel = False Then
                            TexteCancelSelectedChanged = True
                            Return
                        End If
                    End If
                End If
            End If

            If _ListSelectedItem Is value Then Return
            SetAndNotify(_ListSelectedItem, value, Function() ListSelectedItem)
        End Set
    End Property

    Public Property RundungsschemaList As List(Of RundungsschemaListObjekt)
        Get
            Return _RundungsschemaList
        End Get
        Set(value As List(Of RundungsschemaListObjekt))
            If _RundungsschemaList Is value Then Return
            SetAndNotify(_RundungsschemaList, value, Function() _RundungsschemaList)
        End Set
    End Property


    ''' <summary>
    ''' CommitEdit first pushes the grid's open cell edit into the bound data, so Update also saves
    ''' the last edit. The constructor always creates the adapter, so the save runs and the method
    ''' returns True in every case that gets past the commit.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If objWarengruppenTableAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objWarengruppenTableAdapter.Update(dtWarengruppenTable)
        End If
        Return True
    End Function


End Class

''' <summary>
''' An ID and label pair, one per entry in the rounding-scheme selection.
''' </summary>
Public Class RundungsschemaListObjekt

    Public Property ID As Integer

    Public Property Bezeichnung As String

End Class


Public Class Warengruppen_EigeneUIModelCollection   : Inherits EvrovanUIModelBaseObservableCollection(Of Warengruppen_EigeneUIModel)

End Class


''' <summary>
''' A grid row model. Each attributed property names the DataField it maps to, and the ItemChanged
''' handler uses that name as the column index into Row.
''' </summary>
Public Class Warengruppen_EigeneUIModel    : Inherits EvrovanUIModelBase

    Private _Warengruppe As String
    Private _Bezeichnung As String
    Private _Regalmeter As Double
    Private _Anzahlung As Boolean
    Private _USERundungID As Integer
    Private _AnzahlTitel As Double
    Private _BratavanRegal As Boolean
    Private _Row As WarengruppenRow

    Public Property Row As WarengruppenRow
        Get
            Return _Row
        End Get
        Set(value As WarengruppenRow)
            _Row = value
        End Set
    End Property


    ''' <summary>
    ''' Both Warengruppe and Bezeichnung are flagged PrimaryKey, but the ItemChanged handler looks
    ''' up only the "Warengruppe" entry of keys.
    ''' </summary>
    <EvrovanUIModel(DataField:="Warengruppe", NullAllowed:=True, EmptyStringAllowed:=False, PrimaryKey:=True, MaxStringLength:=200, UniqueField:=False)>
    Public Property Warengruppe As String
        Get
            Return _Warengruppe
        End Get
        Set(value As String)
            If Object.Equals(_Warengruppe, value) Then Return
            SetAndNotify(_Warengruppe, value, Function() Warengruppe)


            ' The article count is recomputed on every change of group. Single quotes are doubled
            ' for the SQL literal, so Kinder'buch becomes 'Kinder''buch'.
            AnzahlTitel = SQLConnect.DCount("ArtikelIdent", "Artikel", "Warengruppe='" & Replace(Warengruppe, "'", "''") & "'")

        End Set
    End Property

    <EvrovanUIModel(DataField:="Bezeichnung", NullAllowed:=True, EmptyStringAllowed:=False, PrimaryKey:=True, MaxStringLength:=50, UniqueField:=False)>
    Public Property Bezeichnung As String
        Get
            Return _Bezeichnung
        End Get
        Set(value As String)
            If Object.Equals(_Bezeichnung, value) Then Return
            SetAndNotify(_Bezeichnung, value, Function() Bezeichnung)

        End Set
    End Property

    <EvrovanUIModel(DataField:="Regalmeter", NullAllowed:=True)>
    Public Property Regalmeter As Double
        Get
            Return _Regalmeter
        End Get
        Set(value As Double)
            If Object.Equals(_Regalmeter, value) Then Return
            SetAndNotify(_Regalmeter, value, Function() Regalmeter)

        End Set
    End Property

    <EvrovanUIModel(DataField:="Anzahlung", NullAllowed:=True)>
    Public Property Anzahlung As Boolean
        Get
            Return _Anzahlung
        End Get
        Set(value As Boolean)
            If Object.Equals(_Anzahlung, value) Then Return
            SetAndNotify(_Anzahlung, value, Function() Anzahlung)

        End Set
    End Property

    <EvrovanUIModel(DataField:="USERundungID", NullAllowed:=True)>
    Public Property USERundungID As Integer
        Get
            Return _USERundungID
        End Get
        Set(value As Integer)
            If Object.Equals(_USERundungID, value) Then Return
            SetAndNotify(_USERundungID, value, Function() USERundungID)

        End Set
    End Property

    ''' <summary>
    ''' This is the only property that disallows null, and both add paths set it to False.
    ''' </summary>
    <EvrovanUIModel(DataField:="BratavanRegal", NullAllowed:=False)>
    Public Property BratavanRegal As Boolean
        Get
            Return _BratavanRegal
        End Get
        Set(value As Boolean)
            If Object.Equals(_BratavanRegal, value) Then Return
            SetAndNotify(_BratavanRegal, value, Function() BratavanRegal)

        End Set
    End Property

    ''' <summary>
    ''' It has no EvrovanUIModel attribute, unlike the column-backed properties, so it only holds
    ''' the derived article count.
    ''' </summary>
    Public Property AnzahlTitel As Double
        Get
            Return _AnzahlTitel
        End Get
        Set(value As Double)
            If Object.Equals(_AnzahlTitel, value) Then Return
            SetAndNotify(_AnzahlTitel, value, Function() AnzahlTitel)
        End Set
    End Property

End Class
