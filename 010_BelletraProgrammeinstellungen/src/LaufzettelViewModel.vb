' Lets the user edit an ordered list of goods-receipt wizard steps that are stored in a typed
' DataTable. The constructor loads the rows through the table adapter and wraps each one in a
' WareneingangWizzardUIModel. It then subscribes to the collection's add, delete and change events
' so that each edit is copied into the matching DataTable row. Unload_VorgabewerteSaveValues
' writes the table back through the same adapter. An AktionsTyp of 0 marks a step that is not
' filled in yet, and adding, changing the selection and saving all check the selected item for
' that value.
Imports Quatero.Basis.WPF
Imports Quatero.Basis
Imports Quatero.Basis.WPF.EvrovanUIModelBase
Imports System.Windows.Input
Imports System.Windows.Controls


Public Class WareneingangWizzardViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Loaded once in the constructor. The event handlers below change the table, and
    ''' Unload_VorgabewerteSaveValues saves it.
    ''' </summary>
    Private objWizzardAdapter As tblArtikelWareneingangWizzardTableAdapters.Artikel_WareneingangWizzardTableAdapter
    Private dtWizzardTable As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardDataTable

    Private _CmdAdd As UiDelegateCommand
    ''' <summary>
    ''' The command is created on first access and then reused. Only one new item can be pending at
    ''' a time: while the selected item still has AktionsTyp 0, it shows a warning, sets
    ''' TexteCancelSelectedChanged and adds nothing.
    ''' </summary>
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(
         Sub()

             If ListSelectedItem IsNot Nothing Then
                 If ListSelectedItem.AktionsTyp = 0 Then
                     Quatero.Basis.Forms.EvrovanMsgBox.Show("Feld muss ausgefüllt sein", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Achtung")
                     TexteCancelSelectedChanged = True
                     Exit Sub
                 End If
             End If


             ' The new item takes the next free Reihenfolge, for example 4 when the highest
             ' existing value is 3.
             Dim newItem = New WareneingangWizzardUIModel With {
             .EvrovanUIModelList = WareneingangWizzardList,
             .AktionsTyp = 0,
             .Reihenfolge = WareneingangWizzardList.GetNewSortID
             }
             ' VorgabewerteViewModel_ItemAdded is subscribed to this collection's ItemAdded event,
             ' and it creates the DataTable row for the new item.
             WareneingangWizzardList.Add(newItem)
             ListSelectedItem = newItem

         End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                ' The bound grid is passed as the command parameter. After the user confirms, the
                ' grid is committed and refreshed so it shows the removal.
                _CmdRemove = New UiDelegateCommand(
     Sub(currentDataGrid As EvrovanDataGrid)
         If (Me.ListSelectedItem Is Nothing) Then
             MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
             Return
         End If

         Select Case Quatero.basis.Forms.EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?",
                                               Quatero.basis.Forms.EvrovanMsgBoxStyle.PictureInformation Or
                                               Quatero.basis.Forms.EvrovanMsgBoxStyle.DefaultButtonYes,
                                               "Löschen",
                                               "Nicht löschen",
                                               "ProgEinstellungen",
                                               "ELS_Umbestellung",
                                               "Datensatz löschen Frage")
             ' Only the Yes answer removes the item. Any other answer leaves the list and the
             ' table unchanged.
             Case Quatero.basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                 WareneingangWizzardList.Remove(Me.ListSelectedItem)

                 If currentDataGrid IsNot Nothing Then
                     currentDataGrid.CommitAndRefresh()
                 End If


         End Select

     End Sub
     )
            End If
            Return _CmdRemove
        End Get
    End Property

    Private _WareneingangWizzardList As WareneingangWizzardUIModelCollection
    Public Property WareneingangWizzardList As WareneingangWizzardUIModelCollection
        Get
            Return _WareneingangWizzardList
        End Get
        Set(value As WareneingangWizzardUIModelCollection)
            If Not Object.ReferenceEquals(_WareneingangWizzardList, value) Then
                Me.SetAndNotify(_WareneingangWizzardList, value, Function() Me.WareneingangWizzardList)
            End If
        End Set
    End Property

    Public Property TexteCancelSelectedChanged As Boolean

    Private _ListSelectedItem As WareneingangWizzardUIModel
    Public Property ListSelectedItem As WareneingangWizzardUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As WareneingangWizzardUIModel)

            ' Leaving an item that still has AktionsTyp 0 shows a warning and sets the flag. The
            ' assignment below still goes ahead.
            If value IsNot Nothing Then
                If ListSelectedItem Is Nothing = False AndAlso Not ListSelectedItem Is value Then
                    If ListSelectedItem.AktionsTyp = 0 Then
                        Quatero.Basis.Forms.EvrovanMsgBox.Show("Feld muss ausgefüllt sein", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
                        TexteCancelSelectedChanged = True
                    End If
                End If
            End If

            If Not Object.ReferenceEquals(_ListSelectedItem, value) Then
                Me.SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
            End If
        End Set
    End Property

    Sub New()
        If Me.objWizzardAdapter Is Nothing Then
            Me.objWizzardAdapter = New tblArtikelWareneingangWizzardTableAdapters.Artikel_WareneingangWizzardTableAdapter()
        End If
        ' The DataTable is filled once here and changes only through the handlers below until it
        ' is saved.
        Me.dtWizzardTable = Me.objWizzardAdapter.GetData

        Dim listWizzard = New WareneingangWizzardUIModelCollection()
        For Each WizzardRow As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardRow In dtWizzardTable.Rows

            Dim newItem = New WareneingangWizzardUIModel() With {
                    .EvrovanUIModelList = listWizzard,
                    .Reihenfolge = WizzardRow.SortID,
                    .Beschreibung = WizzardRow.Beschreibung,
                    .AktionsTyp = WizzardRow.AktionsTyp
                    }
            ' Each model points back to its collection through EvrovanUIModelList, and the wizard
            ' list relies on this back-reference.
            listWizzard.Add(newItem)
        Next

        ' Subscribing only after the loop keeps the loading Adds away from the handlers. Otherwise
        ' the ItemAdded handler would add a second DataTable row for each loaded item.
        AddHandler listWizzard.ItemAdded, AddressOf Me.VorgabewerteViewModel_ItemAdded
        AddHandler listWizzard.ItemDeleted, AddressOf Me.VorgabewerteViewModel_ItemDeleted
        AddHandler listWizzard.ItemChanged, AddressOf Me.VorgabewerteViewModel_ItemChanged

        Me.WareneingangWizzardList = listWizzard

    End Sub

    Private Sub VorgabewerteViewModel_ItemAdded(newItem As WareneingangWizzardUIModel)
        Try
            ' The new row copies only the item's sort number and starts with AktionsTyp 0, the
            ' same value as the new item. An exception here leaves the table without the row.
            Dim newRow As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardRow = CType(dtWizzardTable.NewRow, tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardRow)
            newRow.SortID = newItem.Reihenfolge
            newRow.AktionsTyp = 0
            dtWizzardTable.AddArtikel_WareneingangWizzardRow(newRow)
            ListSelectedItem = newItem
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VorgabewerteViewModel_ItemDeleted(deletedItem As WareneingangWizzardUIModel)
        ' Rows are found by the composite key of SortID and AktionsTyp. DataRow.Delete removes a
        ' row that has not been saved yet and marks a loaded row as Deleted, so the next Update
        ' deletes that row from the database.
        Dim dr As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardRow = dtWizzardTable.FindBySortIDAktionsTyp(deletedItem.Reihenfolge, CShort(deletedItem.AktionsTyp))
        If dr IsNot Nothing Then
            dr.Delete()
        End If
    End Sub

    Private Sub VorgabewerteViewModel_ItemChanged(itemChanged As WareneingangWizzardUIModel, keys As PrimaryKeyPropertyCollection, dataField As String, value As Object)
        Try

            ' Looks up the row from the key value Reihenfolge and the item's current AktionsTyp,
            ' then writes the value into the column named by dataField. That column name comes
            ' from the DataField of the model's EvrovanUIModel attribute.
            Dim dr As tblArtikelWareneingangWizzard.Artikel_WareneingangWizzardRow = dtWizzardTable.FindBySortIDAktionsTyp(CInt(keys.Item("Reihenfolge").PropertyValue), CShort(itemChanged.AktionsTyp))
            dr.BeginEdit()
            dr(dataField) = value
            dr.EndEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns False, and saves nothing, only when the selected item still has AktionsTyp 0. In
    ''' every other case it returns True, including when the adapter is Nothing.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If Me.objWizzardAdapter IsNot Nothing Then
            ' Committing the grid first copies any open cell edit into the model, and from there
            ' into the table, before it is checked and saved.
            currentDataGrid.CommitEdit()

            If ListSelectedItem IsNot Nothing Then
                If ListSelectedItem.AktionsTyp = 0 Then
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Feld muss ausgefüllt sein", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Achtung")
                    Return False
                Else
                    objWizzardAdapter.Update(dtWizzardTable)
                End If
            Else

                objWizzardAdapter.Update(dtWizzardTable)

            End If
        End If

        Return True

    End Function


End Class

Public Class WareneingangWizzardUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of WareneingangWizzardUIModel)

    ''' <summary>
    ''' Returns one more than the largest value derived from Reihenfolge among the non-null items.
    ''' An empty list gives 1, and values of 1, 3 and 2 give 4.
    ''' </summary>
    Public Function GetNewSortID() As Integer

        Dim retVal As Integer = 0
        For Each item As WareneingangWizzardUIModel In Me.Items
            If item IsNot Nothing Then
                Dim currentVal As Integer = Datentypen.UtilString.Num1(item.Reihenfolge)
                If currentVal > retVal Then
                    retVal = currentVal
                End If
            End If
        Next
        retVal += 1
        Return retVal
    End Function
End Class
Public Class WareneingangWizzardUIModelCollectionTest
    Inherits EvrovanUIModelBaseObservableCollection(Of AktionTypObjekt)
End Class

Public Class WareneingangWizzardUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' Reihenfolge maps to the SortID column and is the primary key.
    ''' VorgabewerteViewModel_ItemChanged reads it from the keys under the name "Reihenfolge".
    ''' </summary>
    <EvrovanUIModel(DataField:="SortID", NullAllowed:=False, EmptyStringAllowed:=False, PrimaryKey:=True)>
    Public Property Reihenfolge As Integer

    <EvrovanUIModel(DataField:="Beschreibung", MaxStringLength:=100)>
    Public Property Beschreibung As String

    Private _AktionsTyp As Integer
    <EvrovanUIModel(DataField:="AktionsTyp")>
    Public Property AktionsTyp As Integer
        Get
            Return _AktionsTyp
        End Get
        Set(value As Integer)
            ' ValidValue becomes True the first time a nonzero AktionsTyp is assigned. This setter
            ' never sets it back to False.
            If Not ValidValue Then
                If value <> 0 Then
                    ValidValue = True
                End If
            End If

            If Not Object.Equals(Me._AktionsTyp, value) Then
                Me.SetAndNotify(Of Integer)(Me._AktionsTyp, value, Function() Me.AktionsTyp)
            End If
        End Set
    End Property

    Property ValidValue As Boolean
End Class
