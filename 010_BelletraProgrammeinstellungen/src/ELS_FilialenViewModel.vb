' Loads the Artikel_ELS_Filialen table once through its table adapter and copies every row into a
' UI model in an observable collection for the grid. It keeps the DataTable in step by handling
' the collection's add, delete and change events. Nothing is written to the database until the
' view unloads and calls Unload_VorgabewerteSaveValues, which sends the accumulated row changes
' through the same adapter. Items and rows are matched by the key AdrGruppe, AdrNummer and
' ELS_FileName, so the key values of a new item and its new row must agree.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ELS_FilialenViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Adapter and table live as long as the view model, because the save at unload must update the
    ''' very table that the event handlers edited.
    ''' </summary>
    Private objArtikel_ELS_FilialenAdapter As Basis.tblArtikel_ELS_FilialenTableAdapters.Artikel_ELS_FilialenTableAdapter
    Private dtArtikel_ELS_FilialenTable As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenDataTable
    Public Sub New()

        If objArtikel_ELS_FilialenAdapter Is Nothing Then
            objArtikel_ELS_FilialenAdapter = New Basis.tblArtikel_ELS_FilialenTableAdapters.Artikel_ELS_FilialenTableAdapter
        End If
        dtArtikel_ELS_FilialenTable = objArtikel_ELS_FilialenAdapter.GetData

        Dim filialenCol As New Artikel_ELS_FilialenCollection
        For Each row As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenRow In dtArtikel_ELS_FilialenTable.Rows
            Dim StatusItem As New Artikel_ELS_FililalUIModel With {
                .EvrovanUIModelList = filialenCol,
                .AdrGruppe = row.AdrGruppe,
                .AdrNummer = row.AdrNummer,
                .ELS_FileName = row.ELS_FileName,
                .Bestell_FileName = row.Bestell_FileName,
                .NeueAdrGruppe1Übermitteln = row.NeueAdrGruppe1Übermitteln,
                .NeueAdrGruppe3Übermitteln = row.NeueAdrGruppe3Übermitteln,
                .NeueAdrGruppe4Übermitteln = row.NeueAdrGruppe4Übermitteln
            }
            filialenCol.Add(StatusItem)
        Next
        ' Handlers are attached only after the fill, so the rows just read are not echoed back
        ' into the table as new rows.
        AddHandler filialenCol.ItemAdded, AddressOf FilialenCollection_ItemAdded
        AddHandler filialenCol.ItemDeleted, AddressOf FilialenCollection_ItemDeleted
        AddHandler filialenCol.ItemChanged, AddressOf FilialenCollection_ItemChanged
        FilialenCollection = filialenCol

        Dim objKundenAuswahl As New clsLieferantenAuswahl
        ' Loads the addresses of group 1, the same group that new entries receive in CmdAdd and
        ' ItemAdded.
        KundenList = objKundenAuswahl.GetAdressenByGruppe(1)


    End Sub

    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd() As ICommand
        Get
            ' In the designer no command is built, so the add logic never runs there.
            If ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            End If

            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(
                            Sub()
                                ' The defaults 1, 0 and "" must match the row created in
                                ' FilialenCollection_ItemAdded. Later lookups find that row only
                                ' while both keys agree.
                                Dim StatusItem As New Artikel_ELS_FililalUIModel With {.AdrGruppe = 1, .AdrNummer = 0, .ELS_FileName = ""}
                                FilialenCollection.Add(StatusItem)
                                ' Selecting the new item also makes it the target of CmdRemove.
                                FilialenSelectedItem = StatusItem

                            End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove() As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(
                            Sub(currentDataGrid As EvrovanDataGrid)
                                If FilialenSelectedItem Is Nothing Then
                                    MsgBox("Sie müssen eine Filiale auswählen!", vbInformation + vbOKOnly, "Belletra Programmeinstellungen - Hinweis")
                                End If
                                If Not FilialenSelectedItem Is Nothing Then
                                    If EvrovanMsgBox.Show("Soll die Filiale (" & Trim(UtilString.NZ(FilialenSelectedItem.AdrNummer)) & ") gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureInformation, "Löschen", "Nicht Löschen", "ProgEinstellungen", "TextLöschen", "Text löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
                                        ' Removing the item raises ItemDeleted, which deletes the
                                        ' matching table row. Only confirmed deletions therefore
                                        ' reach the database at unload.
                                        FilialenCollection.Remove(FilialenSelectedItem)
                                        If Not currentDataGrid Is Nothing Then
                                            currentDataGrid.CommitAndRefresh()
                                        End If
                                    End If

                                End If

                            End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property

    Private _FilialenCollection As Artikel_ELS_FilialenCollection
    Public Property FilialenCollection As Artikel_ELS_FilialenCollection
        Get
            Return _FilialenCollection
        End Get
        Set(value As Artikel_ELS_FilialenCollection)
            If _FilialenCollection Is value Then Return
            SetAndNotify(_FilialenCollection, value, Function() FilialenCollection)

        End Set
    End Property

    Private _KundenList As System.Collections.IEnumerable
    Public Property KundenList As System.Collections.IEnumerable
        Get
            Return _KundenList
        End Get
        Set(value As System.Collections.IEnumerable)
            If _KundenList Is value Then
                Return
            End If
            SetAndNotify(_KundenList, value, Function() KundenList)
        End Set
    End Property

    Private _FilialenSelectedItem As Artikel_ELS_FililalUIModel
    Public Property FilialenSelectedItem As Artikel_ELS_FililalUIModel
        Get
            Return _FilialenSelectedItem
        End Get
        Set(value As Artikel_ELS_FililalUIModel)
            If _FilialenSelectedItem Is value Then
                Return
            End If
            SetAndNotify(_FilialenSelectedItem, value, Function() FilialenSelectedItem)
        End Set
    End Property

    ''' <summary>
    ''' WICHTIG!!: wird aufgerufen wenn der Benutzer die Vorgabewerte verlassen will
    ''' </summary>
    ''' <param name="currentDataGrid"></param>
    ''' <returns></returns>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid)
        ' Update sends every added, modified and deleted row of the table as an insert, update or
        ' delete command.
        If Not objArtikel_ELS_FilialenAdapter Is Nothing Then
            objArtikel_ELS_FilialenAdapter.Update(dtArtikel_ELS_FilialenTable)
        End If
        Return True
    End Function

    Private Sub FilialenCollection_ItemAdded(newItem As Artikel_ELS_FililalUIModel)

        Try
            ' The row is built from the same fixed defaults as the item in CmdAdd. Both places
            ' must change together, or the key lookups no longer find this row.
            Dim newRow As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenRow = dtArtikel_ELS_FilialenTable.NewRow
            newRow.AdrGruppe = 1
            newRow.AdrNummer = 0
            newRow.ELS_FileName = ""
            newRow.NeueAdrGruppe1Übermitteln = False
            newRow.NeueAdrGruppe3Übermitteln = False
            newRow.NeueAdrGruppe4Übermitteln = False
            dtArtikel_ELS_FilialenTable.AddArtikel_ELS_FilialenRow(newRow)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FilialenCollection_ItemDeleted(deletedItem As Artikel_ELS_FililalUIModel)

        Dim currentRow As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenRow
        ' Looks up the row by the item's current key values. Delete removes a row still in Added
        ' state outright and marks an existing row Deleted, so the adapter deletes it on save. If
        ' no row matches, nothing happens.
        currentRow = dtArtikel_ELS_FilialenTable.FindByAdrGruppeAdrNummerELS_FileName(
                                            deletedItem.AdrGruppe, deletedItem.AdrNummer, deletedItem.ELS_FileName)
        If Not currentRow Is Nothing Then
            currentRow.Delete()
        End If
    End Sub
    Private Sub FilialenCollection_ItemChanged(itemChanged As Artikel_ELS_FililalUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
        Try
            Dim currentRow As Basis.tblArtikel_ELS_Filialen.Artikel_ELS_FilialenRow
            ' AdrGruppe and AdrNummer come from the key collection passed with the event, and the
            ' file name comes from the item itself.
            currentRow = dtArtikel_ELS_FilialenTable.FindByAdrGruppeAdrNummerELS_FileName(
                                            keys("AdrGruppe").PropertyValue, keys("AdrNummer").PropertyValue, itemChanged.ELS_FileName)
            If Not currentRow Is Nothing Then
                ' BeginEdit and EndEdit wrap the column write and the derived file names, so the
                ' row changes as one edit.
                currentRow.BeginEdit()
                currentRow.Item(dataField) = value
                ' Changing the number derives both file names. For example, AdrNummer 4711 with an
                ' empty name gives "C:\LiBraS\DFÜ\4711.ELS" and "C:\LiBraS\DFÜ\4711.TXT". The
                ' check is a substring test, so "D:\Daten\4711.ELS" is kept for 4711, and so is
                ' "…\14711.ELS" for 471.
                If dataField = "AdrNummer" Then
                    'ELS Dateiname
                    Dim strDateiname As String = currentRow.Item("ELS_FileName")
                    If currentRow.Item("ELS_FileName").Contains(value) = False Then
                        currentRow.Item("ELS_FileName") = "C:\LiBraS\DFÜ\" & value & ".ELS"
                        ' The item gets the same path as the row, so the grid shows the derived
                        ' name.
                        itemChanged.ELS_FileName = "C:\LiBraS\DFÜ\" & value & ".ELS"
                    End If
                    'Bestell - Dateiname
                    If currentRow.Item("Bestell_FileName").Contains(value) = False Then
                        currentRow.Item("Bestell_FileName") = "C:\LiBraS\DFÜ\" & value & ".TXT"
                        itemChanged.Bestell_FileName = "C:\LiBraS\DFÜ\" & value & ".TXT"
                    End If
                End If
                currentRow.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
