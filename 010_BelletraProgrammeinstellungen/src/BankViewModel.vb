' Loads every bank row through a table adapter into a DataTable and mirrors each row as a
' BankUIModel in an observable collection that the settings grid binds to. Add, delete and edit
' events raised by that collection are written back into the DataTable as pending row changes. The
' add and remove commands only touch the collection. The database is written only when
' Unload_VorgabewerteSaveValues calls the adapter's Update. Changing the selection validates the
' item being left and raises a flag if it fails.
Imports System.Windows.Input
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF

Public Class BankViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Created in the constructor and used again in Unload_VorgabewerteSaveValues, so reads and the
    ''' final Update go through the same adapter.
    ''' </summary>
    Private objBankTableAdapter As Faktura.Daten.BankTableAdapters.BankTableAdapter

    ''' <summary>
    ''' Holds every loaded bank row; the collection handlers change this table, and the changes stay
    ''' pending here until Update writes them.
    ''' </summary>
    Private dtBankTable As Faktura.Daten.Bank.BankDataTable


    ''' <summary>
    ''' Both command fields are created on first access by their property getters, so the same
    ''' instance is returned each time.
    ''' </summary>
    Private _CmdAdd As UiDelegateCommand

    Private _CmdRemove As UiDelegateCommand

    Sub New()

        If objBankTableAdapter Is Nothing Then
            objBankTableAdapter = New Faktura.Daten.BankTableAdapters.BankTableAdapter()
        End If

        ' GetData returns a new table filled with all bank rows; nothing is filtered.
        dtBankTable = objBankTableAdapter.GetData()

        Dim mBankenList As New BankUIModelCollection
        For Each mBank As Faktura.Daten.Bank.BankRow In dtBankTable
            ' Each UI model keeps a reference to its collection and its source row, and takes the
            ' row's Id so FindById can locate the row again.
            Dim NewBank As New BankUIModel With {.EvrovanUIModelList = mBankenList, .Row = mBank, .Id = mBank.Id, .Name = mBank.Name, .BLZ = mBank.BLZ, .Konto = mBank.Konto, .Inhaber = mBank.Inhaber}
            mBankenList.Add(NewBank)
        Next

        'Behandle Hinzufügen, Löschen und Änderungen einer Bank
        AddHandler mBankenList.ItemAdded, Sub(newItem As BankUIModel)
                                              ' Runs when an item is added, for example by
                                              ' CmdAdd_Execute: a row with empty text columns is
                                              ' appended as an insert for the next Update, and the
                                              ' new item is selected. Exceptions are caught and
                                              ' discarded, and the item stays in the list.
                                              Try
                                                  Dim newDataRow As Faktura.Daten.Bank.BankRow

                                                  newDataRow = dtBankTable.NewRow()
                                                  newDataRow.Name = ""
                                                  newDataRow.BLZ = ""
                                                  newDataRow.Konto = ""
                                                  newDataRow.Inhaber = ""
                                                  dtBankTable.AddBankRow(newDataRow)

                                                  Me.ListSelectedItem = newItem

                                              Catch ex As Exception

                                              End Try
                                          End Sub

        ' The row is found by the deleted item's Id; if no row matches, nothing happens.
        AddHandler mBankenList.ItemDeleted, Sub(deletedItem As BankUIModel)
                                                Dim item As Faktura.Daten.Bank.BankRow

                                                item = dtBankTable.FindById(deletedItem.Id)
                                                If item IsNot Nothing Then
                                                    ' DataRow.Delete removes a row still in the Added
                                                    ' state outright; otherwise it marks the row Deleted
                                                    ' so Update issues the delete.
                                                    item.Delete()
                                                    ' Ich finde es nicht korrekt in der dtTable.Accept() aufzurufen
                                                    ' hier wird nur der UI Model ausgeführt
                                                End If

                                            End Sub

        ' Receives the changed item, its primary key values, the data field name and the new
        ' value, and copies that single value into the matching row.
        AddHandler mBankenList.ItemChanged, Sub(itemChanged As BankUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                ' Muss die geänderte Row aus der dataTable finden
                                                Dim changedItem As Faktura.Daten.Bank.BankRow

                                                Try


                                                    ' If no row has this Id, FindById returns Nothing
                                                    ' and the next call throws; the Catch below discards
                                                    ' it, so the edit is not recorded in the table.
                                                    changedItem = dtBankTable.FindById(keys("Id").PropertyValue)

                                                    ' BeginEdit and EndEdit group the assignment, so the
                                                    ' row's change events and validation run once, at
                                                    ' EndEdit.
                                                    changedItem.BeginEdit()
                                                    ' The column is addressed by the DataField name from
                                                    ' the BelletraUIModel attribute, so those names must
                                                    ' match the DataTable column names exactly.
                                                    changedItem.Item(dataField) = value
                                                    changedItem.EndEdit()

                                                Catch ex As Exception

                                                End Try

                                            End Sub


        ' The handlers are attached before this assignment, so every later change is routed; the
        ' setter raises PropertyChanged for the binding.
        Me.BankenList = mBankenList
    End Sub
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(AddressOf CmdAdd_Execute)
            End If
            Return _CmdAdd
        End Get
    End Property

    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(AddressOf _cmdRemove_execute)
            End If
            Return _CmdRemove
        End Get
    End Property

    ''' <summary>
    ''' The bound grid is passed as the command parameter. Removing the item raises ItemDeleted,
    ''' which marks the table row.
    ''' </summary>
    Private Sub _cmdRemove_execute(currentDataGrid As EvrovanDataGrid)
        If Me.ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Exit Sub
        End If
        If EvrovanMsgBox.Show("Soll die Bank wirklich gelöscht werden?",
                                          EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureInformation,
                                          "Löschen", "Nicht löschen", "ProgEinstellungen", "Löschen", "Bank löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
            BankenList.Remove(Me.ListSelectedItem)

            ' CommitAndRefresh runs only when a grid was passed.
            If currentDataGrid IsNot Nothing Then currentDataGrid.CommitAndRefresh()

        End If


    End Sub


    Private Sub CmdAdd_Execute()
        ' The new Id is one above the highest existing Id; for Ids 1, 3 and 7 it is 8. Row is not
        ' set here.
        Dim newArtikel As New BankUIModel With {.Id = Me.BankenList.GetNewBankID, .Name = "", .BLZ = "", .Konto = "", .Inhaber = ""}
        ' Add raises ItemAdded, whose handler appends the table row and already selects this item.
        Me.BankenList.Add(newArtikel)
        Me.ListSelectedItem = newArtikel

    End Sub


    Private _BankenList As BankUIModelCollection

    Public Property BankenList As BankUIModelCollection
        Get
            Return _BankenList
        End Get
        Set(value As BankUIModelCollection)
            SetAndNotify(_BankenList, value, Function() Me.BankenList)
        End Set
    End Property

    ''' <summary>
    ''' The ListSelectedItem setter sets this to True; nothing in this class sets it back to False.
    ''' </summary>
    Public Property TexteCancelSelectedChanged As Boolean


    Private _ListSelectedItem As BankUIModel

    Public Property ListSelectedItem As BankUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As BankUIModel)
            ' Validation runs only when moving from one item to a different, non-null item. Even
            ' if the outgoing item fails, the selection still changes.
            If value IsNot Nothing Then
                If Me.ListSelectedItem IsNot Nothing AndAlso (Me.ListSelectedItem IsNot value) Then
                    If Me.ListSelectedItem.RunValidateModel() = False Then
                        Me.TexteCancelSelectedChanged = True
                    End If
                End If
            End If
            SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
        End Set
    End Property
    Public Overloads Function Unload_VorgabewerteSaveValues(currentDataGrid As System.Windows.Controls.DataGrid) As Boolean
        If Me.objBankTableAdapter IsNot Nothing Then
            ' Committing first pushes a pending cell edit into the UI model, and through
            ' ItemChanged into the table, before Update writes the added, changed and deleted
            ' rows.
            currentDataGrid.CommitEdit()

            objBankTableAdapter.Update(dtBankTable)

        End If

        ' Returns True whether or not the adapter exists.
        Return True

    End Function


End Class


Public Class BankUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of BankUIModel)

    ''' <summary>
    ''' UtilString.Num1 turns each Id into a number and Nothing entries are skipped, so an empty
    ''' list yields 1.
    ''' </summary>
    Public Function GetNewBankID() As Integer
        Dim iMax As Integer = 0
        Dim iTemp As Integer
        For Each mItem As BankUIModel In Me.Items
            If (mItem IsNot Nothing) Then
                iTemp = UtilString.Num1(mItem.Id)
                If iTemp > iMax Then
                    iMax = iTemp
                End If
            End If
        Next
        iMax += 1


        Return iMax
    End Function


End Class

Public Class BankUIModel
    Inherits EvrovanUIModelBase

    Private _Id As Integer

    ''' <summary>
    ''' Marked as the primary key, which is what lets the ItemChanged handler read keys("Id").
    ''' </summary>
    <EvrovanUIModel(DataField:="Id", PrimaryKey:=True, NullAllowed:=False, UniqueField:=True)>
    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            ' The value is stored only when it differs; no change notification is raised.
            If Not Object.Equals(_Id, value) Then
                _Id = value
            End If
        End Set
    End Property

    <EvrovanUIModel(DataField:="Name", MaxStringLength:=50)>
    Public Property Name As String

    <EvrovanUIModel(DataField:="BLZ", MaxStringLength:=10)>
    Public Property BLZ As String

    <EvrovanUIModel(DataField:="Konto", MaxStringLength:=10)>
    Public Property Konto As String


    <EvrovanUIModel(DataField:="Inhaber", MaxStringLength:=30)>
    Public Property Inhaber As String


    ''' <summary>
    ''' Set to the source row for banks loaded in the constructor.
    ''' </summary>
    Public Property Row As Faktura.Daten.Bank.BankRow

End Class
