' Loads the global volume discount table once and mirrors its rows as UI items in an observable
' collection. Handlers on that collection turn UI additions, deletions and field edits into
' pending changes on the same DataTable. Nothing reaches the database until
' Unload_VorgabewerteSaveValues sends all of these changes through the table adapter.
Imports System.Collections.ObjectModel
Imports System.Windows.Controls
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.tblArtikel_Staffelrabatte_Global
Imports Belletra.Basis.tblArtikel_Staffelrabatte_GlobalTableAdapters
Imports Quatero.Basis.WPF

Public Class StaffelrabatteViewModel
    Inherits ViewModelNotifyPropertyChanged
    ''' <summary>
    ''' The adapter and the table are kept for the life of the view model, so the changes collected
    ''' by the handlers are still there when the save runs.
    ''' </summary>
    Private objStaffelrabatteAdapter As Artikel_StaffelRabatte_GlobalTableAdapter
    Private dtStaffelrabatteTable As Artikel_StaffelRabatte_GlobalDataTable

    ''' <summary>
    '''	Alle Staffelrabatte
    ''' </summary>
    Private _StaffelrabatteListe As StaffelrabatteUIModelCollection
    Public Property StaffelrabatteListe As StaffelrabatteUIModelCollection
        Get
            Return _StaffelrabatteListe
        End Get
        Set
            SetAndNotify(_StaffelrabatteListe, Value, Function() Me.StaffelrabatteListe)
        End Set
    End Property
    Private _ListSelectedItem As StaffelrabatteUIModel
    Public Property ListSelectedItem As StaffelrabatteUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set
            SetAndNotify(_ListSelectedItem, Value, Function() Me.ListSelectedItem)
        End Set
    End Property

    ''' <summary>
    ''' Erstellen der Collection
    ''' </summary>
    Public Sub New()
        'UIModel für GUI
        If objStaffelrabatteAdapter Is Nothing Then objStaffelrabatteAdapter = New Artikel_StaffelRabatte_GlobalTableAdapter
        ' Fills a new table with all rows. After this, the table is changed only by the collection
        ' handlers below.
        dtStaffelrabatteTable = objStaffelrabatteAdapter.GetData()

        Dim Collection As StaffelrabatteUIModelCollection = New StaffelrabatteUIModelCollection

        ' Copies quantity, discount and rounding from each row into a UI item that refers back to
        ' the collection.
        For Each row As Artikel_StaffelRabatte_GlobalRow In dtStaffelrabatteTable.Rows
            Dim UIItem As New StaffelrabatteUIModel
            UIItem.EvrovanUIModelList = Collection
            UIItem.AbMenge = row.AbMenge
            UIItem.Rabatt = row.Rabatt
            UIItem.RundungAuf = row.RundungAuf
            Collection.Add(UIItem)
        Next


        ' A new UI item gets a matching table row. Its ID is one more than the highest item ID,
        ' and its numeric fields start at zero. The item is then selected. If any step throws, the
        ' exception is caught and nothing further happens.
        AddHandler Collection.ItemAdded, Sub(newItem As StaffelrabatteUIModel)
                                             Try
                                                 'StaffelrabatteTabelle Eintrag erstellen
                                                 Dim dr As Artikel_StaffelRabatte_GlobalRow = dtStaffelrabatteTable.NewRow()
                                                 dr.ID = StaffelrabatteListe.GetNewStaffelrabattID()
                                                 dr.AbMenge = CDbl(0)
                                                 dr.Rabatt = CDbl(0)
                                                 dr.RundungAuf = 0

                                                 'UIModel Values
                                                 newItem.AbMenge = ""
                                                 newItem.Rabatt = 0
                                                 newItem.RundungAuf = 0

                                                 'DrModell hinzufügen
                                                 dtStaffelrabatteTable.AddArtikel_StaffelRabatte_GlobalRow(dr)
                                                 Me.ListSelectedItem = newItem
                                             Catch ex As Exception

                                             End Try
                                         End Sub

        ' Finds the row by the deleted item's ID and marks it deleted. The adapter update later
        ' deletes rows that came from the database. A row added since loading is simply dropped
        ' from the table.
        AddHandler Collection.ItemDeleted, Sub(deletedItem As StaffelrabatteUIModel)
                                               Dim drStaffelrabatteTable = dtStaffelrabatteTable.FindByID(deletedItem.ID)
                                               If drStaffelrabatteTable IsNot Nothing Then
                                                   drStaffelrabatteTable.Delete()
                                               End If
                                           End Sub

        ' Writes one changed field into the row found by the item's ID key, using the field name
        ' as the column name. If no row is found or the value does not fit the column, the
        ' exception is caught and the table keeps its old value.
        AddHandler Collection.ItemChanged, Sub(itemChanged As StaffelrabatteUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                               Try
                                                   'StaffelrabatteTabelle Werte setzen
                                                   Dim dr = dtStaffelrabatteTable.FindByID(CInt(keys("ID").PropertyValue))
                                                   dr.BeginEdit()
                                                   dr(dataField) = value
                                                   dr.EndEdit()
                                               Catch ex As Exception

                                               End Try
                                           End Sub
        ' The handlers are attached before the collection is published, so any later add, delete
        ' or edit is sent on to the table.
        Me.StaffelrabatteListe = Collection
    End Sub

    ''' <summary>
    ''' Vorgabewerte Speichern
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If objStaffelrabatteAdapter IsNot Nothing Then
            ' Ends any cell edit still open so its value reaches the bound item before the update.
            currentDataGrid.CommitEdit()
            ' Sends every added, changed and deleted row to the database in one call. The method
            ' returns True whether or not any changes were pending.
            objStaffelrabatteAdapter.Update(dtStaffelrabatteTable)
        End If
        Return True
    End Function

End Class
