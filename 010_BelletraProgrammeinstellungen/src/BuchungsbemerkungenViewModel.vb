' Loads the Artikel_Buchungsbemerkungen table through a typed table adapter and mirrors each row
' into a bindable item collection. The collection's add, change and delete events keep that
' DataTable in step, so the DataTable is the shared state between the handlers and the adapter's
' Update. The add command appends a uniquely named reason, and the remove command deletes the
' selected one after confirmation. Removal writes to the database at once when a grid is passed;
' other edits reach it when the view unloads and calls Unload_VorgabewerteSaveValues.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.WPF

Public Class BuchungsbemerkungenViewModel
    Inherits ViewModelNotifyPropertyChanged


    Private objBuchungsbemerkungenAdapter As tbl_Artikel_BuchungsbemerkungenTableAdapters.Artikel_BuchungsbemerkungenTableAdapter
    Private dtBuchungsbemerkungenTable As tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenDataTable

    Public Sub New()
        If objBuchungsbemerkungenAdapter Is Nothing Then
            objBuchungsbemerkungenAdapter = New tbl_Artikel_BuchungsbemerkungenTableAdapters.Artikel_BuchungsbemerkungenTableAdapter
        End If
        ' GetData returns a filled DataTable that stays the single in-memory copy the handlers
        ' edit and Update writes back.
        dtBuchungsbemerkungenTable = objBuchungsbemerkungenAdapter.GetData

        'Buchungsgründe in UIModel wandeln Anfang
        Dim motivListe = New BuchungsbemerkungenUIModelCollection
        ' The handlers are attached only after this loop, so filling the list from existing rows
        ' runs none of the add or change handling against the table.
        For Each row As tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenRow In dtBuchungsbemerkungenTable.Rows
            Dim newModel As New BuchungsbemerkungenUIModel()
            newModel.EvrovanUIModelList = motivListe
            newModel.Buchungsgrund = row.Buchungsgrund
            motivListe.Add(newModel)
        Next

        'Buchungsgründe in UI-Model wandeln ENDE
        AddHandler motivListe.ItemAdded, AddressOf BuchungsgrundListe_ItemAdded
        AddHandler motivListe.ItemDeleted, AddressOf BuchungsgrundListe_ItemDeleted
        AddHandler motivListe.ItemChanged, AddressOf BuchungsgrundListe_ItemChanged
        BuchungsgrundListe = motivListe
    End Sub

    'Buchungsgründe einfügen Anfang
    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(AddressOf HandleCmdAdd)
            End If
            Return _CmdAdd
        End Get
    End Property

    ''' <summary>
    ''' Picks the first free title. If "Neuer Buchungsgrund" is taken, count becomes 2 and the title
    ''' "Neuer Buchungsgrund 2"; if that is taken too, the loop goes on to 3. The new item is then
    ''' added and selected.
    ''' </summary>
    Private Sub HandleCmdAdd()
        Dim title As String = "Neuer Buchungsgrund"
        Dim count = 1
        Do While BuchungsgrundListe.Any(Function(x) x.Buchungsgrund = title)
            count += 1
            title = "Neuer Buchungsgrund " & count.ToString()
        Loop
        Dim newBuchungsgrund = New BuchungsbemerkungenUIModel With {.Buchungsgrund = title}
        BuchungsgrundListe.Add(newBuchungsgrund)
        ListSelectedItem = newBuchungsgrund
    End Sub

    ''' <summary>
    ''' Adds a DataTable row for a new list item unless a row with that key already exists, so a
    ''' duplicate reason leaves the table unchanged; the row reaches the database only on the next
    ''' adapter Update.
    ''' </summary>
    Private Sub BuchungsgrundListe_ItemAdded(newItem As BuchungsbemerkungenUIModel)
        Try
            If dtBuchungsbemerkungenTable.FindByBuchungsgrund(newItem.Buchungsgrund) Is Nothing Then
                Dim row = CType(dtBuchungsbemerkungenTable.NewRow, tbl_Artikel_Buchungsbemerkungen.Artikel_BuchungsbemerkungenRow)
                row.Buchungsgrund = newItem.Buchungsgrund
                dtBuchungsbemerkungenTable.AddArtikel_BuchungsbemerkungenRow(row)
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Buchungsgründe einfügen ENDE

    Private _CmdRemove As UiDelegateCommand

    'Löschen Anfang
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(AddressOf HandleCmdRemove)
            End If
            Return _CmdRemove
        End Get
    End Property

    ''' <summary>
    ''' Without a selection, only a hint is shown. After a Yes answer the item leaves the list, and
    ''' the ItemDeleted handler marks its row deleted. The grid commit and the adapter Update run
    ''' only when a grid arrives as the command parameter.
    ''' </summary>
    Private Sub HandleCmdRemove(ByVal currentDataGrid As EvrovanDataGrid)
        If ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen eine Buchungsbemerkung auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Exit Sub
        End If
        If Forms.EvrovanMsgBox.Show("Soll die Buchunsgbemerkung wirklich gelöscht werden?",
                Forms.EvrovanMsgBoxStyle.ButtonYesNo + Forms.EvrovanMsgBoxStyle.PictureInformation + Forms.EvrovanMsgBoxStyle.DefaultButtonNo,
                "Löschen", "Nicht löschen",
                "ProgEinstellungen", "BBuchungsbemerkungLöschen", "Buchungsbemerkung löschen Frage") = Forms.EvrovanMsgBoxResult.EvrovanYes Then
            BuchungsgrundListe.Remove(ListSelectedItem)
            If currentDataGrid IsNot Nothing Then
                currentDataGrid.CommitAndRefresh()
                objBuchungsbemerkungenAdapter.Update(dtBuchungsbemerkungenTable)
            End If
        End If
    End Sub
    'Löschen Ende

    Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean
        ' Committing the pending grid edit first pushes the last edited cell through the item
        ' setter into the DataTable before Update. The function returns True on every path, so the
        ' view's unload proceeds.
        If objBuchungsbemerkungenAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objBuchungsbemerkungenAdapter.Update(dtBuchungsbemerkungenTable)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks up the row by the key value handed over in keys, not by the item's current property,
    ''' then writes the changed column by its data-field name. A rename updates the table only when
    ''' keys carries the value still stored in the row.
    ''' </summary>
    Private Sub BuchungsgrundListe_ItemChanged(ByVal itemChanged As BuchungsbemerkungenUIModel, ByVal keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, ByVal dataField As String, ByVal value As Object)
        Try
            Dim sourceDataRow = dtBuchungsbemerkungenTable.FindByBuchungsgrund(CStr(keys("Buchungsgrund").PropertyValue))
            sourceDataRow.BeginEdit()
            sourceDataRow(dataField) = value
            sourceDataRow.EndEdit()
        Catch ex As Exception
        End Try

    End Sub

    Private _BuchungsgrundListe As BuchungsbemerkungenUIModelCollection
    Public Property BuchungsgrundListe() As BuchungsbemerkungenUIModelCollection
        Get
            Return _BuchungsgrundListe
        End Get
        Set(ByVal value As BuchungsbemerkungenUIModelCollection)
            If _BuchungsgrundListe IsNot value Then
                SetAndNotify(_BuchungsgrundListe, value, Function() Me.BuchungsgrundListe)
            End If
        End Set
    End Property

    Private _ListSelectedItem As BuchungsbemerkungenUIModel
    Public Property ListSelectedItem() As BuchungsbemerkungenUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(ByVal value As BuchungsbemerkungenUIModel)
            If _ListSelectedItem IsNot value Then
                SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Delete marks the row as deleted rather than removing it, so the next adapter Update issues
    ''' the database delete; an item whose key has no row is ignored.
    ''' </summary>
    Private Sub BuchungsgrundListe_ItemDeleted(ByVal deletedItem As BuchungsbemerkungenUIModel)
        Dim row = dtBuchungsbemerkungenTable.FindByBuchungsgrund(deletedItem.Buchungsgrund)
        If row IsNot Nothing Then
            row.Delete()
        End If
    End Sub



End Class
