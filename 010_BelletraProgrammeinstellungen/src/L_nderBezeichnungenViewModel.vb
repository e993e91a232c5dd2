' Loads every country name row into a typed table at construction and mirrors each row as a UI
' model in a bound collection. The collection's add, delete and change events keep the table in
' step with the models. The add and remove commands only touch the collection. The view later
' calls Unload_VorgabewerteSaveValues, which commits the grid, validates it and writes the table's
' changes through the adapter. In design mode the constructor returns early, so adapter, table and
' list stay unset.
Imports Quatero.Basis.WPF
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.DataSets

Public Class LänderBezeichnungenViewModel
  Inherits ViewModelNotifyPropertyChanged

#Region "Member"
  ''' <summary>
  ''' Filled once in the constructor, this table gathers every add, edit and delete until the
  ''' adapter's Update writes them back.
  ''' </summary>
  Private _LänderTable As tblLänderbezeichnungen.LänderbezeichnungenDataTable
  Private _LänderAdapter As tblLänderbezeichnungenTableAdapters.LänderbezeichnungenTableAdapter

  Private _LänderSelectedItems As IList
  Private _CmdAdd As UiDelegateCommand
  Private _CmdRemove As UiDelegateCommand


  Private _LänderList As LänderBezeichnungUIModelCollection

#End Region

#Region "Konstruktor"
  Public Sub New()
    ' In the designer no database is read; because the adapter stays Nothing, the save method then
    ' returns True.
    If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return

    _LänderAdapter = New tblLänderbezeichnungenTableAdapters.LänderbezeichnungenTableAdapter
    _LänderTable = _LänderAdapter.GetData

    _LänderList = New LänderBezeichnungUIModelCollection

    ' Each loaded row becomes one UI model, and models and rows are matched later only through the
    ' LKZ value.
    For Each currentLänderRow As tblLänderbezeichnungen.LänderbezeichnungenRow In _LänderTable.Rows
      Dim currentLänderUIModel As New LänderBezeichnungUIModel

      currentLänderUIModel.EvrovanUIModelList = _LänderList
      currentLänderUIModel.Kennzeichen = currentLänderRow.LKZ
      currentLänderUIModel.Bezeichnung = currentLänderRow.Bezeichnung

      ' The handlers are attached only after this loop, so adding the loaded models does not add
      ' their rows to the table a second time.
      _LänderList.Add(currentLänderUIModel)
    Next


    AddHandler _LänderList.ItemAdded, Sub(newItem As LänderBezeichnungUIModel)
                                        ' Any exception while building or adding the row is caught
                                        ' and ignored, so the item stays in the list even when no
                                        ' row was added.
                                        Try
                                          ' The new row takes the item's current values; for an
                                          ' item from the add command both are empty strings.
                                          Dim newLänderRow As tblLänderbezeichnungen.LänderbezeichnungenRow = _LänderTable.NewRow

                                          newLänderRow.LKZ = newItem.Kennzeichen
                                          newLänderRow.Bezeichnung = newItem.Bezeichnung

                                          _LänderTable.AddLänderbezeichnungenRow(newLänderRow)
                                        Catch ex As Exception
                                        End Try
                                      End Sub

    AddHandler _LänderList.ItemDeleted, Sub(deletedItem As LänderBezeichnungUIModel)
                                          ' The row is found by the item's current Kennzeichen; if
                                          ' none matches, the table is left unchanged.
                                          Dim currentLänderRow As tblLänderbezeichnungen.LänderbezeichnungenRow = _LänderTable.FindByLKZ(deletedItem.Kennzeichen)

                                          If Not currentLänderRow Is Nothing Then
                                            ' DataRow.Delete removes a row still in Added state at
                                            ' once; otherwise it marks the row so that Update
                                            ' issues a delete.
                                            currentLänderRow.Delete()
                                          End If
                                        End Sub

    AddHandler _LänderList.ItemChanged, Sub(changedItem As LänderBezeichnungUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                          Try
                                            ' keys(0) supplies the primary key value used as LKZ;
                                            ' if no row matches, the Nothing row throws and the
                                            ' catch ends the handler silently.
                                            Dim changedRow As tblLänderbezeichnungen.LänderbezeichnungenRow = _LänderTable.FindByLKZ(CType(keys(0).PropertyValue, String))

                                            changedRow.BeginEdit()
                                            ' The column is chosen by name from dataField, and the
                                            ' new value is written into it as given.
                                            changedRow(dataField) = value
                                            changedRow.EndEdit()
                                          Catch ex As Exception
                                          End Try
                                        End Sub
  End Sub
#End Region 'Konstruktor
#Region "Properties"

  Public ReadOnly Property CmdAdd() As ICommand
    Get
      ' Returns Nothing in the designer; otherwise the command is built once and the same instance
      ' is returned on every later get.
      If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
      If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub(a)
                                                                   Dim newLänderUIModel As New LänderBezeichnungUIModel

                                                                   newLänderUIModel.EvrovanUIModelList = LänderList
                                                                   ' Empty values are what the new grid row shows until
                                                                   ' a key and name are typed in.
                                                                   newLänderUIModel.Kennzeichen = ""
                                                                   newLänderUIModel.Bezeichnung = ""

                                                                   LänderList.Add(newLänderUIModel)
                                                                 End Sub)

      Return _CmdAdd
    End Get
  End Property

  Public ReadOnly Property CmdRemove() As ICommand
    Get
      If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
      If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(a)
                                                                         ' The command parameter must be the grid or Nothing;
                                                                         ' Nothing only skips the refresh below.
                                                                         Dim currentDataGrid As EvrovanDataGrid = CType(a, EvrovanDataGrid)

                                                                         ' Only the first selected item is taken, so with
                                                                         ' several rows selected just one is removed.
                                                                         Dim selectedLänderUIModel As LänderBezeichnungUIModel = GetSelectedRow()

                                                                         If selectedLänderUIModel Is Nothing Then
                                                                           MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Quatero Programmeinstellungen - Hinweis")
                                                                         Else
                                                                           Dim msgBoxResult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Soll die Länderbezeichnung '" & UtilString.NZ(selectedLänderUIModel.Kennzeichen) & " - " & UtilString.NZ(selectedLänderUIModel.Bezeichnung) & "' gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "LänderBezLöschen", "Länderbezeichnung löschen Frage")

                                                                           If msgBoxResult = EvrovanMsgBoxResult.EvrovanYes Then
                                                                             ' Only the list is changed here; the matching table
                                                                             ' row is left to the ItemDeleted handler.
                                                                             LänderList.Remove(selectedLänderUIModel)

                                                                             If Not currentDataGrid Is Nothing Then
                                                                               currentDataGrid.CommitAndRefresh()
                                                                             End If
                                                                           End If
                                                                         End If

                                                                       End Sub)

      Return _CmdRemove
    End Get
  End Property

  Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean
    If Not _LänderAdapter Is Nothing Then
      ' Pending cell edits are committed first, so a value still being typed reaches the model and
      ' the table before validation and save.
      currentDataGrid.CommitEdit()

      ' On invalid input nothing is saved and False is returned, so the view keeps itself current
      ' or cancels the window closing.
      If Not EvrovanUIValidationHelper.IsInvalid_ShowValidationMsgBox(currentDataGrid) Then
        ' Update writes all added, changed and deleted rows of the table to the database in one
        ' call.
        _LänderAdapter.Update(_LänderTable)
      Else
        Return False
      End If
    End If

    Return True
  End Function

  Private Function GetSelectedRow() As LänderBezeichnungUIModel
    ' Returns Nothing when no selection list is bound or the list is empty.
    If LänderSelectedItems Is Nothing OrElse Not LänderSelectedItems.Count > 0 Then Return Nothing
    Return TryCast(LänderSelectedItems(0), LänderBezeichnungUIModel)
  End Function

  Public Property LänderSelectedItems As IList
      Get
          Return _LänderSelectedItems
      End Get
      Set(ByVal value As IList)
          If Not _LänderSelectedItems Is value Then SetAndNotify(_LänderSelectedItems, value, Function() Me.LänderSelectedItems)
      End Set
  End Property

  Public Property LänderList As LänderBezeichnungUIModelCollection
      Get
          Return _LänderList
      End Get
      Set(ByVal value As LänderBezeichnungUIModelCollection)
          If Not _LänderList Is value Then SetAndNotify(_LänderList, value, Function() Me.LänderList)
      End Set
  End Property
#End Region

End Class
