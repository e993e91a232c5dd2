' Shows the address-based confirmation settings in a grid and saves them to the database when the
' view unloads. The view model loads the table rows and wraps each one in a UI model inside an
' observable collection. Handlers on that collection copy each add, delete and field change back
' into the DataTable, and the table adapter writes them out when the view unloads. The selection
' setter and the grid's SelectionChanged handler work together through TexteCancelSelectedChanged.
' A row whose supplier fields are still empty holds the selection until those fields are filled.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BestSicherheitsabfrageView
    Dim objSicherheitsabfrage As Quatero.Basis.Datenbank.SqlConnectResult

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The base unload runs before the values are saved. If saving reports failure, the view puts
    ''' itself back as the main window's current content.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            If DataContext IsNot Nothing Then
                Dim ViewModel As BestSicherheitsabfrageViewModel = TryCast(DataContext, BestSicherheitsabfrageViewModel)
                If ViewModel IsNot Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving happens only when VorgabeViewSaveValues is set and the DataContext is this view
    ''' model. In every other case the method returns True, so the unload goes ahead.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso DataContext IsNot Nothing Then
            Dim ViewModel As BestSicherheitsabfrageViewModel = TryCast(DataContext, BestSicherheitsabfrageViewModel)
            If ViewModel IsNot Nothing Then
                Return ViewModel.Unload_VorgabewerteSaveValues(grdSicherheitsabfrage)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' When the view model's selection setter refuses to leave an incomplete row, it sets the flag.
    ''' This handler then undoes the grid's selection change and clears the flag, so the next change
    ''' is handled normally.
    ''' </summary>
    Private Sub grdSicherheitsabfrage_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles grdSicherheitsabfrage.SelectionChanged
        Dim ViewModel As BestSicherheitsabfrageViewModel = TryCast(DataContext, BestSicherheitsabfrageViewModel)
        If ViewModel IsNot Nothing Then
            If ViewModel.TexteCancelSelectedChanged Then
                grdSicherheitsabfrage.CancelSelectionChanged(e)
                ViewModel.TexteCancelSelectedChanged = False
            End If
        End If
    End Sub
End Class

''' <summary>
''' Holds the data for the confirmation grid and its two lookup lists, and keeps the UI collection
''' and the DataTable in step until the adapter writes the table back.
''' </summary>
Public Class BestSicherheitsabfrageViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private objAdressen_BestSicherheitsabfrageAdapter As tblAdressen_BestSicherheitsabfrageTableAdapters.Adressen_BestSicherheitsabfrageTableAdapter
    Private dtAdressen_BestSicherheitsabfrageTable As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageDataTable
    Private objVorgabewerteBestellExportAdapter As tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
    Private dtVorgabewerteBestellExportTable As tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable

    Public Sub New()
        If objAdressen_BestSicherheitsabfrageAdapter Is Nothing Then
            objAdressen_BestSicherheitsabfrageAdapter = New tblAdressen_BestSicherheitsabfrageTableAdapters.Adressen_BestSicherheitsabfrageTableAdapter
        End If
        If objVorgabewerteBestellExportAdapter Is Nothing Then
            objVorgabewerteBestellExportAdapter = New tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
        End If
        ' Every confirmation row is loaded. Only export formats marked active are loaded as the
        ' source for the supplier selection.
        dtAdressen_BestSicherheitsabfrageTable = objAdressen_BestSicherheitsabfrageAdapter.GetData()
        dtVorgabewerteBestellExportTable = objVorgabewerteBestellExportAdapter.GetDataByFormatAktiv(True)

        Dim _listModemODBC As New Adressen_BestSicherheitsabfrageCollection
        Dim LieferantenNummerEinstellung As clsLieferantenAuswahl
        For Each Zeile As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageRow In dtAdressen_BestSicherheitsabfrageTable.Rows
            Dim _Modem As New Adressen_BestSicherheitsabfrageUIModel With {
                .EvrovanUIModelList = _listModemODBC,
                .ID = Zeile.ID,
                .BezVorgabeBestExport = Zeile.BezVorgabeBestExport,
                .AdressID = Zeile.AdressID}
            _listModemODBC.Add(_Modem)
        Next
        ' The handlers are attached only after the loop, so the rows loaded above are not sent
        ' back into the table as new rows. A new row takes only ID and AdressID here;
        ' BezVorgabeBestExport reaches the table later through ItemChanged.
        AddHandler _listModemODBC.ItemAdded, Sub(newItem As Adressen_BestSicherheitsabfrageUIModel)
                                                 Try
                                                     Dim NewRow As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageRow = dtAdressen_BestSicherheitsabfrageTable.NewRow()
                                                     NewRow.ID = newItem.ID
                                                     NewRow.AdressID = newItem.AdressID
                                                     dtAdressen_BestSicherheitsabfrageTable.AddAdressen_BestSicherheitsabfrageRow(NewRow)
                                                 Catch ex As Exception

                                                 End Try
                                             End Sub

        ' Delete marks the row as deleted instead of removing it, so the adapter's Update can
        ' issue the matching database delete. An ID with no row in the table is ignored.
        AddHandler _listModemODBC.ItemDeleted, Sub(deletedItem As Adressen_BestSicherheitsabfrageUIModel)
                                                   Dim deletedRow As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageRow
                                                   deletedRow = dtAdressen_BestSicherheitsabfrageTable.FindByID(deletedItem.ID)
                                                   If deletedRow IsNot Nothing Then
                                                       deletedRow.Delete()
                                                   End If
                                               End Sub

        ' The row is found through the primary key ID, and the column named by dataField is set to
        ' the new value. Any exception is caught and discarded, so the table keeps its earlier
        ' value.
        AddHandler _listModemODBC.ItemChanged, Sub(itemChanged As Adressen_BestSicherheitsabfrageUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                   Try
                                                       Dim editRow As tblAdressen_BestSicherheitsabfrage.Adressen_BestSicherheitsabfrageRow
                                                       editRow = dtAdressen_BestSicherheitsabfrageTable.FindByID(keys("ID").PropertyValue)
                                                       editRow.BeginEdit()
                                                       editRow(dataField) = value
                                                       editRow.EndEdit()
                                                   Catch ex As Exception

                                                   End Try
                                               End Sub

        BestSicherheitsList = _listModemODBC

        LieferantenNummerEinstellung = New clsLieferantenAuswahl
        LieferantenNummerList = LieferantenNummerEinstellung.GetAdressenByGruppe(3)

        LieferantenList = dtVorgabewerteBestellExportTable.DefaultView
    End Sub

    ''' <summary>
    ''' The new entry gets the next free ID and AdressID 0. Because of that 0, the selection setter
    ''' will not let the user leave this entry until a supplier is chosen.
    ''' </summary>
    Private Sub Add()
        Dim NewBestSicherheit As New Adressen_BestSicherheitsabfrageUIModel With
            {.ID = BestSicherheitsList.GetNewSortID(),
            .AdressID = 0}
        BestSicherheitsList.Add(NewBestSicherheit)
        ListSelectedItem = NewBestSicherheit
    End Sub

    ''' <summary>
    ''' Nothing is removed without a selection and a Yes answer. Removing the item triggers
    ''' ItemDeleted, which marks the table row; the grid is then committed and refreshed.
    ''' </summary>
    Private Sub Remove(currentDataGrid As EvrovanDataGrid)
        If ListSelectedItem Is Nothing Then
            MsgBox("Sich müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Exit Sub
        End If
        If EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.SpeicherOptionJaNeinSpeichern, "Löschen", "Nicht löschen", "ProgEinstellungen", "TextLöschen", "Text löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            BestSicherheitsList.Remove(ListSelectedItem)
            If currentDataGrid IsNot Nothing Then
                currentDataGrid.CommitAndRefresh()
            End If
        End If
    End Sub

    Private _CmdAdd As UiDelegateCommand
    ''' <summary>
    ''' Each command is created on its first read and reused after that.
    ''' </summary>
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(AddressOf Add)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(AddressOf Remove)
            End If
            Return _CmdRemove
        End Get
    End Property

    Private _BestSicherheitsList As Adressen_BestSicherheitsabfrageCollection
    Public Property BestSicherheitsList As Adressen_BestSicherheitsabfrageCollection
        Get
            Return _BestSicherheitsList
        End Get
        Set(value As Adressen_BestSicherheitsabfrageCollection)
            If _BestSicherheitsList IsNot value Then
                ' SetAndNotify runs only when a different instance is assigned, so assigning the
                ' same collection again raises no notification.
                SetAndNotify(Of Adressen_BestSicherheitsabfrageCollection)(_BestSicherheitsList, value, Function() BestSicherheitsList)
            End If
        End Set
    End Property

    Private _LieferantenList As IEnumerable
    Public Property LieferantenList As IEnumerable
        Get
            Return _LieferantenList
        End Get
        Set(value As IEnumerable)
            If _LieferantenList IsNot value Then
                SetAndNotify(Of IEnumerable)(_LieferantenList, value, Function() LieferantenList)
            End If
        End Set
    End Property

    Private _LieferantenNummerList As IEnumerable
    Public Property LieferantenNummerList As IEnumerable
        Get
            Return _LieferantenNummerList
        End Get
        Set(value As IEnumerable)
            If _LieferantenNummerList IsNot value Then
                SetAndNotify(Of IEnumerable)(_LieferantenNummerList, value, Function() LieferantenNummerList)
            End If
        End Set
    End Property

    Public Property TexteCancelSelectedChanged As Boolean

    Private _ListSelectedItem As Adressen_BestSicherheitsabfrageUIModel
    ''' <summary>
    ''' When the new value is not null and differs from the current item, the current item is
    ''' checked. It needs an AdressID other than 0 and a BezVorgabeBestExport other than "". In VB a
    ''' Nothing string equals "", so Nothing also fails the check. For example, AdressID 5 with Bez
    ''' "" shows the 'Lieferantennummer' message and sets the cancel flag.
    ''' </summary>
    Public Property ListSelectedItem As Adressen_BestSicherheitsabfrageUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As Adressen_BestSicherheitsabfrageUIModel)
            If value IsNot Nothing Then
                If Not Object.Equals(_ListSelectedItem, value) Then
                    If ListSelectedItem IsNot Nothing Then
                        If Not (ListSelectedItem Is value) Then
                            If (ListSelectedItem.AdressID <> 0) And (ListSelectedItem.BezVorgabeBestExport <> "") Then
                                SetAndNotify(Of Adressen_BestSicherheitsabfrageUIModel)(_ListSelectedItem, value, Function() ListSelectedItem)
                            Else
                                EvrovanMsgBox.Show("Das Feld " & IIf(ListSelectedItem.AdressID = 0, "'Aktivierte Lieferanten'", "'Lieferantennummer'") & " muss ausgefüllt sein.", EvrovanMsgBoxStyle.ButtonOKOnly, "Achtung")
                                TexteCancelSelectedChanged = True
                            End If
                        End If
                    End If
                End If
            End If
            ' The field takes the new value here whenever it differs, including Nothing. It does
            ' so even after a failed check, and in that case the view restores the grid's
            ' selection through the cancel flag.
            If _ListSelectedItem IsNot value Then
                SetAndNotify(Of Adressen_BestSicherheitsabfrageUIModel)(_ListSelectedItem, value, Function() ListSelectedItem)
            End If
        End Set
    End Property

    ''' <summary>
    ''' CommitEdit runs first so the cell being edited is passed into the table before Update writes
    ''' the inserts, changes and deletes. The method always returns True.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If objAdressen_BestSicherheitsabfrageAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objAdressen_BestSicherheitsabfrageAdapter.Update(dtAdressen_BestSicherheitsabfrageTable)
        End If
        Return True
    End Function

End Class

Public Class Adressen_BestSicherheitsabfrageCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of Adressen_BestSicherheitsabfrageUIModel)

    ''' <summary>
    ''' Returns one more than the largest ID, each ID converted through Num1, and skips null items.
    ''' For IDs 3 and 7 the result is 8; an empty collection gives 1.
    ''' </summary>
    Public Function GetNewSortID() As Integer
        Dim _newID As Integer = 0
        For Each adr As Adressen_BestSicherheitsabfrageUIModel In Items
            If Not adr Is Nothing Then
                Dim nummer As Integer = Datentypen.UtilString.Num1(adr.ID)
                If nummer > _newID Then _newID = nummer
            End If
        Next
        _newID += 1
        GetNewSortID = _newID
    End Function

End Class

Public Class Adressen_BestSicherheitsabfrageUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' ID is the primary key that the ItemChanged handler reads back through keys("ID").
    ''' </summary>
    <EvrovanUIModel(DataField:="ID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ID As Integer

    <EvrovanUIModel(DataField:="BezVorgabeBestExport")>
    Public Property BezVorgabeBestExport As String

    <EvrovanUIModel(DataField:="AdressID")>
    Public Property AdressID As Integer

End Class
