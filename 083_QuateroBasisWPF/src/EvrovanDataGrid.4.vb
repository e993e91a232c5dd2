' Extends the WPF DataGrid with four features: keyboard cell navigation in auto-edit mode, a
' per-column filter submenu, delete confirmation through the data context, and saving and loading
' of grid options. Option Compare Text makes the VB "=" and "<>" string comparisons below
' case-insensitive, so header text is matched regardless of case; String.Equals and
' String.Contains stay case-sensitive. Options are loaded in EndInit, saved after each sort and
' saved again on Unloaded. Key handling keeps state between presses: intLastKey and the
' objKeyDownUhr stopwatch drive faster row stepping. IsFilter keeps the filter caption texts in
' step with the filtered state.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Media.Imaging
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Register
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Vorgaben.Extensions

#Region "EvrovanDataGrid"
Partial Public Class EvrovanDataGrid
  Inherits DataGrid

#Region "Felder"

#End Region

#Region "Eigenschaften"

#Region "EvrovanFilterColumns"
  ''' <summary>
  ''' Holds the set of filtered columns. ShowFilterSubMenu asks it whether a Datatable-sourced
  ''' column currently has a filter, which decides whether "Filter löschen" is enabled.
  ''' </summary>
  Private _FilteredColumns As FilterStringsCollection

  Private Property FilteredColumns() As FilterStringsCollection
    Get
      Return _FilteredColumns
    End Get
    Set(value As FilterStringsCollection)
      _FilteredColumns = value
    End Set
  End Property
#End Region

#Region "Fokus"
#Region "EvrovanFocusCell"
  ''' <summary>
  ''' Focuses a cell in the row at SelectedIndex, not necessarily the row of objCellInfo.Item. The
  ''' target is the cell whose column header text matches the requested column. The cell is selected
  ''' unless the grid selects full rows. It then enters edit mode, or commits when the selected item
  ''' is the new-item placeholder.
  ''' </summary>
  Public Sub EvrovanFocusCell(ByVal objCellInfo As DataGridCellInfo)
    ' A default DataGridCellInfo carries no column, so there is nothing to locate.
    If objCellInfo.Column Is Nothing Then Return

    Dim objAktuelleRow As DataGridRow = CType(ItemContainerGenerator.ContainerFromItem(objCellInfo.Item), DataGridRow)
    Dim objLastRow As DataGridRow = Nothing
    Dim blnRowErzeugt As Boolean = False

    Dim objCellsPresenter As DataGridCellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(objAktuelleRow)
    Try
      ' If the selected row has no realized container, or the lookup throws, objLastRow stays
      ' Nothing and the method ends without effect.
      objLastRow = CType(ItemContainerGenerator.ContainerFromIndex(SelectedIndex), DataGridRow)
    Catch ex As Exception
    End Try

    If objLastRow IsNot Nothing Then
      objCellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(objLastRow)
      If objCellsPresenter IsNot Nothing Then
        Dim objZellePos As DataGridCell = Nothing
        Dim intIndex As Integer = 0
        ' The header is compared case-insensitively, and the first match wins when headers repeat.
        ' intIndex counts positions in Columns, which is the order the cells presenter generates
        ' cells in, not DisplayIndex.
        Dim strHeader As String = GetHeaderText(objCellInfo.Column)
        For Each columnColumnBase In Columns
          If GetHeaderText(columnColumnBase) = strHeader Then
            objZellePos = CType(objCellsPresenter.ItemContainerGenerator.ContainerFromIndex(intIndex), DataGridCell)
            Exit For
          End If
          intIndex += 1
        Next
        If objZellePos IsNot Nothing Then
          If Me.SelectionUnit <> DataGridSelectionUnit.FullRow Then
            objZellePos.IsSelected = True
          End If
          objZellePos.Focus()
          If Not objZellePos.IsReadOnly Then
            ' "{NewItemPlaceholder}" is the ToString text of the collection view's new-row
            ' placeholder. On that row the pending edit is committed instead of starting a new
            ' one.
            If Me.SelectedItem.ToString = "{NewItemPlaceholder}" Then
              CommitEdit()
            Else
              If Not objZellePos.IsEditing Then
                BeginEdit()
              End If
            End If
          End If
        End If
      End If
    End If
  End Sub
#End Region
#End Region

#End Region

#Region "Methoden"

#Region "IsFilter"

  ''' <summary>
  ''' Keeps the filter flag, row header width and both caption texts consistent. For example,
  ''' "Filter:" plus "Name=A" gives "Filter: Name=A", and adding "Ort=B" then gives "Filter: Name=A,
  ''' Ort=B". A filter already contained in the long text is not appended again; the short text is
  ''' appended only together with it. Turning the filter off restores _LastRowHeaderWidth and resets
  ''' both texts to "Filter:".
  ''' </summary>
  Private Sub IsFilter(ByVal value As Boolean, ByVal strFilter As String, ByVal strFilterShort As String)
    If value Then
      ' A width of 20 or less is raised to 20; a wider header is left unchanged.
      If Not RowHeaderWidth > 20 Then
        RowHeaderWidth = 20
      End If
      EvrovanIsFiltered = True
      If Not EvrovanFilteredText.Contains(strFilter) Then
        If EvrovanFilteredText.Equals("Filter:") Or EvrovanFilteredText.Equals("") Then
          EvrovanFilteredText = EvrovanFilteredText & " " & strFilter
          EvrovanFilteredTextShort = EvrovanFilteredTextShort & " " & strFilterShort
        Else
          EvrovanFilteredText = EvrovanFilteredText & ", " & strFilter
          EvrovanFilteredTextShort = EvrovanFilteredTextShort & ", " & strFilterShort
        End If
      End If
    Else
      RowHeaderWidth = _LastRowHeaderWidth
      EvrovanIsFiltered = False
      EvrovanFilteredText = "Filter:"
      EvrovanFilteredTextShort = "Filter:"
    End If
  End Sub
#End Region

#Region "ShowFilterSubMenu"
  ''' <summary>
  ''' Builds the "Filter" context submenu for the current cell's column. It returns Nothing when
  ''' there is no current column, or when a UIModel-sourced filter's row item is not an
  ''' EvrovanUIModelBase. It returns the bare "Filter" item when no filter is configured for that
  ''' header. Otherwise it adds a type-specific entry, then the "Filter löschen" entry and the
  ''' filter icon.
  ''' </summary>
  Private Function ShowFilterSubMenu() As MenuItem

    Dim FilterSubItem As New MenuItem
    Dim objEvrovanFilterColumn As EvrovanColumnFilterBaseClass = Nothing
    FilterSubItem.Header = "Filter"
    FilterSubItem.Tag = cMenuItemTag


    Dim objActCellInfo As DataGridCellInfo
    objActCellInfo = Me.CurrentCell

    If objActCellInfo.Column Is Nothing Then
      Return Nothing
    End If

    ' The loop does not exit early, so with duplicate column names the last entry wins.
    ' String.Equals matches the header case-sensitively.
    For Each f In EvrovanFilterColumns
      If f.ColumnName.Equals(GetHeaderText(objActCellInfo.Column)) Then
        objEvrovanFilterColumn = f
      End If

    Next

    If IsNothing(objEvrovanFilterColumn) Then
      Return FilterSubItem
    End If
    Dim objUIModel As EvrovanUIModelBase = Nothing
    If objEvrovanFilterColumn.SourceType = EvrovanColumnFilterSourceTyp.EvrovanUIModel Then
      objUIModel = TryCast(objActCellInfo.Item, EvrovanUIModelBase)
      If objUIModel Is Nothing Then
        Return Nothing
      End If

    End If


    ' Compares Type values for exact equality. A ChildType that is a subclass of one of these
    ' classes matches no case and gets no type-specific entry. A builder returning Nothing adds
    ' nothing.
    Select Case objEvrovanFilterColumn.ChildType

      Case GetType(EvrovanColumnFilterStringClass)
        Dim m As MenuItem = StringFilterMenuItem(CType(objEvrovanFilterColumn, EvrovanColumnFilterStringClass))
        If Not m Is Nothing Then
          FilterSubItem.Items.Add(m)
        End If
      Case GetType(EvrovanColumnFilterZahlClass)
        Dim m As MenuItem = ZahlenFilterMenuItem(CType(objEvrovanFilterColumn, EvrovanColumnFilterZahlClass))
        If Not m Is Nothing Then
          FilterSubItem.Items.Add(m)
        End If
      Case GetType(EvrovanColumnFilterCheckClass)
        Dim m As MenuItem = CheckedFilerMenuItem(CType(objEvrovanFilterColumn, EvrovanColumnFilterCheckClass))
        If Not m Is Nothing Then
          FilterSubItem.Items.Add(m)
        End If
      Case GetType(EvrovanColumnFilterDateClass)
        Dim m As MenuItem = DateFilterMenuItemAuswahl(CType(objEvrovanFilterColumn, EvrovanColumnFilterDateClass))
        If Not m Is Nothing Then
          FilterSubItem.Items.Add(m)
        End If
      Case GetType(EvrovanColumnFilterBildClass)
        Dim m As MenuItem = BildFilterMenuItemAuswahl(CType(objEvrovanFilterColumn, EvrovanColumnFilterBildClass))
        If Not m Is Nothing Then
          FilterSubItem.Items.Add(m)
        End If
    End Select


    Dim AddFilterSubItem7 As New MenuItem

    AddFilterSubItem7.Header = "Filter löschen"

    ' The icon is loaded from the Quatero.Basis.WPF assembly resources through a pack URI and
    ' sized to 16×16 to match the menu.
    Dim objAusgrauImage As New EvrovanAusgrauImage
    Dim objbitmap As New BitmapImage
    objbitmap.BeginInit()
    objbitmap.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/FilterLoeschen16.png")
    objbitmap.EndInit()
    objAusgrauImage.Source = objbitmap
    objAusgrauImage.Width = 16
    objAusgrauImage.Height = 16

    ' The filter column travels with the menu item to the click handler registered below.
    AddFilterSubItem7.Tag = objEvrovanFilterColumn

    ' For Datatable sources the entry is enabled only if FilteredColumns holds this column name.
    ' For other sources it is enabled whenever the default collection view of ItemsSource has any
    ' Filter predicate set.
    If objEvrovanFilterColumn.SourceType = EvrovanColumnFilterSourceTyp.Datatable Then
      AddFilterSubItem7.IsEnabled = FilteredColumns.ContainsByFilterColumn(objEvrovanFilterColumn.ColumnName)

    Else
      Dim objCVdefault As System.ComponentModel.ICollectionView = CollectionViewSource.GetDefaultView(Me.ItemsSource)
      AddFilterSubItem7.IsEnabled = CBool(IIf(Not objCVdefault.Filter Is Nothing, True, False))

    End If
    ' The icon takes the item's enabled state so both change together.
    objAusgrauImage.IsEnabled = AddFilterSubItem7.IsEnabled

    AddFilterSubItem7.Icon = objAusgrauImage

    AddFilterSubItem7.AddHandler(MenuItem.ClickEvent, New RoutedEventHandler(AddressOf FilterLoeschenClicked))
    FilterSubItem.Items.Add(AddFilterSubItem7)

    objAusgrauImage = New EvrovanAusgrauImage
    objbitmap = New BitmapImage
    objbitmap.BeginInit()
    objbitmap.UriSource = New Uri("pack://application:,,,/Quatero.Basis.WPF;component/Images/Allg/Filter16.png")
    objbitmap.EndInit()
    objAusgrauImage.Source = objbitmap
    objAusgrauImage.Width = 16
    objAusgrauImage.Height = 16
    FilterSubItem.Icon = objAusgrauImage


    Return FilterSubItem


  End Function
#End Region

#Region "OnExecutedDelete"
  ''' <summary>
  ''' Runs the base delete first, so AfterDelete sees the collection with the rows already removed.
  ''' Data contexts that are not IEvrovanDataCollection get no notification.
  ''' </summary>
  Protected Overrides Sub OnExecutedDelete(e As System.Windows.Input.ExecutedRoutedEventArgs)

    MyBase.OnExecutedDelete(e)

    If TypeOf Me.DataContext Is IEvrovanDataCollection Then
      CType(Me.DataContext, IEvrovanDataCollection).AfterDelete()
    End If

  End Sub
#End Region

#Region "EndInit"
  ''' <summary>
  ''' Options are restored only after XAML initialization has finished and only when columns were
  ''' declared. strRegistrySetting is cleared before loading.
  ''' </summary>
  Public Overrides Sub EndInit()

    MyBase.EndInit()

    If Columns.Count > 0 Then
      strRegistrySetting = ""
      LoadOptions(False, True)
    End If

  End Sub
#End Region

#Region "OnSorting"
  ''' <summary>
  ''' Saves after the base sorting has run, so the new sort state is written.
  ''' </summary>
  Protected Overrides Sub OnSorting(eventArgs As DataGridSortingEventArgs)

    MyBase.OnSorting(eventArgs)
    SaveOptions(False)

  End Sub
#End Region

#Region "EvrovanAutoCommitAfterCellEdit"
  ''' <summary>
  ''' With EvrovanAutoCommitAfterCellEdit, every finished cell edit commits the whole row at once.
  ''' IsManipulationEnabled serves as a guard flag: the row commit raises cell edit ending again,
  ''' and the flag being True stops that nested call from committing a second time.
  ''' </summary>
  Protected Overrides Sub OnCellEditEnding(e As DataGridCellEditEndingEventArgs)

    MyBase.OnCellEditEnding(e)

    If EvrovanAutoCommitAfterCellEdit Then
      If Not Me.IsManipulationEnabled Then
        Me.IsManipulationEnabled = True
        CommitEdit(DataGridEditingUnit.Row, True)
        Me.IsManipulationEnabled = False
      End If
    End If

  End Sub
#End Region

#Region "CommitAndRefresh"
  ''' <summary>
  ''' Commits the pending edit before refreshing the items view. If Refresh throws, for example
  ''' while an add or edit transaction is still open, the refresh is silently skipped.
  ''' </summary>
  Public Sub CommitAndRefresh()

    CommitEdit()

    Try
      Me.Items.Refresh()
    Catch ex As Exception

    End Try

  End Sub
#End Region

#Region "GetCell"
  ''' <summary>
  ''' Returns the cell at Columns index "column" in the given row, or Nothing for a missing row or
  ''' presenter. If the presenter does not exist yet, the row template is applied. If the cell is
  ''' not generated, for example because the column is virtualized, the grid scrolls it into view
  ''' and looks once more.
  ''' </summary>
  Public Shared Function GetCell(ByVal dataGrid As DataGrid, ByVal rowContainer As DataGridRow, ByVal column As Integer) As DataGridCell

    If rowContainer IsNot Nothing Then
      Dim objPresenter As DataGridCellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(rowContainer)
      If objPresenter Is Nothing Then
        rowContainer.ApplyTemplate()
        objPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(rowContainer)
      End If
      If objPresenter IsNot Nothing Then
        Dim objCell As DataGridCell = TryCast(objPresenter.ItemContainerGenerator.ContainerFromIndex(column), DataGridCell)
        If objCell Is Nothing Then
          dataGrid.ScrollIntoView(rowContainer, dataGrid.Columns(column))
          objCell = TryCast(objPresenter.ItemContainerGenerator.ContainerFromIndex(column), DataGridCell)
        End If
        Return objCell
      End If
    End If

    Return Nothing

  End Function
#End Region

#End Region


#Region "Events"

#Region "EvrovanDataGrid_Unloaded"
  ''' <summary>
  ''' Saves options with True when the grid leaves the visual tree; sorting saves with False.
  ''' </summary>
  Private Sub EvrovanDataGrid_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded

    SaveOptions(True)

  End Sub
#End Region

#Region "EvrovanDataGrid_PreviewKeyDown"
  ''' <summary>
  ''' Handles, in order: Alt+A for the append command, filtering of Delete, Up/Down row movement,
  ''' and Left/Right/Home/F2/Return/Tab cell movement. Row and cell movement run only when
  ''' EvrovanCellAutoEditMode is on. Cell movement targets only visible columns whose display option
  ''' SelectedIndex is above 1.
  ''' </summary>
  Private Sub EvrovanDataGrid_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyDown

    ' Alt combinations arrive as Key.System, with the real key in SystemKey. blnAltAGedrückt is
    ' set even when the command cannot execute.
    If e.Key = Key.System AndAlso e.SystemKey = Key.A AndAlso Not EvrovanDatensatzAppendCommand Is Nothing Then

      blnAltAGedrückt = True

      If EvrovanDatensatzAppendCommand.CanExecute(Nothing) Then
        EvrovanDatensatzAppendCommand.Execute(Nothing)
      End If

    ElseIf e.Key = Key.Delete AndAlso Not Keyboard.IsKeyDown(Key.LeftShift) AndAlso Not Keyboard.IsKeyDown(Key.RightShift) AndAlso Me.CanUserDeleteRows AndAlso TypeOf Me.DataContext Is IEvrovanDataCollection AndAlso _
      (TypeOf e.OriginalSource Is DataGridCell OrElse Me.CurrentCell.Column.IsReadOnly) Then

      ' Reached for Delete without Shift on a deletable grid whose data context is an
      ' IEvrovanDataCollection. The key must come from a cell itself or from a read-only column,
      ' so Delete typed inside an editor is left alone.
      Dim idc As IEvrovanDataCollection = DirectCast(Me.DataContext, IEvrovanDataCollection)
      Dim coll As New Collection
      Dim msgColl As New Collection

      ' Items allowed for deletion are collected for the ItemsLoeschenFrage confirmation.
      ' Disallowed items are later removed from the selection so the base delete skips them. For
      ' example, with 3 selected and 1 disallowed, the question covers 2 items, the disallowed one
      ' is deselected and the remaining 2 are deleted.
      For Each i In Me.SelectedItems
        If idc.ItemAllowDelete(i) Then
          msgColl.Add(i)
        Else
          coll.Add(i)
        End If
      Next

      If msgColl.Count > 0 Then
        If Not idc.ItemsLoeschenFrage(msgColl) Then
          e.Handled = True
          Exit Sub
        End If

      End If

      ' Consumes Delete when every selected item is disallowed. This also covers an empty
      ' selection, where both counts are 0.
      If coll.Count = Me.SelectedItems.Count Then
        e.Handled = True
        Exit Sub
      End If

      For Each i In coll
        Me.SelectedItems.Remove(i)
      Next

    End If

    ' Key handling continues here after the Delete branch as well.
    Dim objCellInfo As DataGridCellInfo = Me.CurrentCell

    Dim objBestellnummerEingabeBox As IBestellnummerEingabeBox = TryCast(e.OriginalSource, IBestellnummerEingabeBox)

    ' Leaves Up/Down unhandled for an order-number box with pending input, so the box's own list
    ' handling receives the arrows.
    If (e.Key = Key.Up OrElse e.Key = Key.Down) AndAlso objBestellnummerEingabeBox IsNot Nothing AndAlso objBestellnummerEingabeBox.Dirty Then

      'autocomplete
      Return

    End If

    If EvrovanCellAutoEditMode AndAlso objCellInfo.Column IsNot Nothing Then

      Dim objAktuelleRow As DataGridRow = CType(ItemContainerGenerator.ContainerFromItem(objCellInfo.Item), DataGridRow)

      If e.Key = Key.Up OrElse e.Key = Key.Down Then
        Dim objLastRow As DataGridRow = Nothing
        Dim blnRowErzeugt As Boolean = False
        Dim objCellsPresenter As DataGridCellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(objAktuelleRow)

        ' The stopwatch restarts only when the arrow direction changes. Pressing the same arrow
        ' again lets the elapsed time keep growing, which enlarges the step computed below.
        If Me.EvrovanUseDynamischeScrollgeschwindigkeit AndAlso intLastKey <> e.Key Then
          intLastKey = e.Key
          If objKeyDownUhr Is Nothing Then
            objKeyDownUhr = New Stopwatch
          End If
          objKeyDownUhr.Restart()

        End If


        If objCellsPresenter IsNot Nothing Then
          Dim objCell As DataGridCell = ContainerFromDisplayIndex(objCellsPresenter, objCellInfo.Column.DisplayIndex)

          ' blnRowErzeugt decides whether the grid moves the row. An open dropdown keeps the
          ' arrows for itself. Shift+Down on a closed, editable combobox opens its dropdown
          ' instead. A focused PART_EditableTextBox keeps the arrows too.
          Dim objCombobox As ComboBox = TryCast(VisualTools.FindLastFocusedChild(objCell), ComboBox)

          If objCombobox IsNot Nothing Then
            If objCombobox.IsDropDownOpen = False Then
              If e.Key = Key.Down AndAlso Not objCombobox.IsReadOnly AndAlso (Keyboard.IsKeyDown(Key.LeftShift) OrElse Keyboard.IsKeyDown(Key.RightShift)) Then
                blnRowErzeugt = False
                objCombobox.IsDropDownOpen = True
                e.Handled = True
                objLastCellKeyUp = Nothing

              Else
                blnRowErzeugt = True
              End If

            Else
              blnRowErzeugt = False
            End If
          Else
            Dim objEvrovanComboBox As EvrovanComboBox = TryCast(VisualTools.FindLastFocusedChild(objCell), EvrovanComboBox)
            If objEvrovanComboBox IsNot Nothing AndAlso objEvrovanComboBox.IsDropDownOpen = False Then
              If e.Key = Key.Down AndAlso Not objEvrovanComboBox.IsReadOnly AndAlso (Keyboard.IsKeyDown(Key.LeftShift) OrElse Keyboard.IsKeyDown(Key.RightShift)) Then
                blnRowErzeugt = False
                objLastCellKeyUp = Nothing
                objEvrovanComboBox.IsDropDownOpen = True
                e.Handled = True
              Else
                blnRowErzeugt = True
              End If
            ElseIf objEvrovanComboBox IsNot Nothing Then
              blnRowErzeugt = False
              e.Handled = True

            ElseIf TypeOf VisualTools.FindLastFocusedChild(objCell) Is TextBox AndAlso CType(VisualTools.FindLastFocusedChild(objCell), TextBox).Name = "PART_EditableTextBox" Then
              blnRowErzeugt = False
              objLastCellKeyUp = Nothing
            Else
              blnRowErzeugt = True
            End If
          End If
          If blnRowErzeugt Then

            If e.Key = Key.Up Then

              Try
                ' The row moves only when not already on the first row. An editable cell in edit
                ' mode is committed first, so its value is saved before the selection changes.
                If Me.SelectedIndex > 0 Then
                  If objCell.IsReadOnly = False AndAlso objCell.IsEditing Then
                    CommitEdit()
                  End If
                  ' After more than 1500 ms the step becomes Min(3, ms \ 1400). For example, 2100
                  ' ms gives 1, 2800 ms gives 2, and 4200 ms or more gives 3. Requiring
                  ' SelectedIndex > 4 keeps the jump above index 1. Holding Shift always steps by
                  ' one.
                  If objKeyDownUhr IsNot Nothing AndAlso SelectedIndex > 4 AndAlso objKeyDownUhr.ElapsedMilliseconds > 1500 AndAlso Not Keyboard.IsKeyDown(Key.LeftShift) AndAlso Not Keyboard.IsKeyDown(Key.RightShift) Then
                    Me.SelectedIndex = Me.SelectedIndex - Math.Min(3, CInt(objKeyDownUhr.ElapsedMilliseconds \ 1400))

                  Else
                    Me.SelectedIndex = Me.SelectedIndex - 1
                  End If
                End If


              Catch ex As Exception

              End Try
            ElseIf e.Key = Key.Down Then

              ' Moves only when a following item exists.
              If Me.Items.Count > Me.SelectedIndex + 1 Then
                Try
                  If objCell.IsReadOnly = False AndAlso objCell.IsEditing Then
                    CommitEdit()
                  End If
                  ' Fast stepping needs Items.Count > SelectedIndex + 2 + Min(2, ms \ 1400), which
                  ' keeps the jump of up to 3 inside the list.
                  If objKeyDownUhr IsNot Nothing AndAlso objKeyDownUhr.ElapsedMilliseconds > 1500 AndAlso Me.Items.Count > Me.SelectedIndex + 2 + Math.Min(2, CInt(objKeyDownUhr.ElapsedMilliseconds \ 1400)) AndAlso Not Keyboard.IsKeyDown(Key.LeftShift) AndAlso Not Keyboard.IsKeyDown(Key.RightShift) Then

                    Me.SelectedIndex = Me.SelectedIndex + Math.Min(3, CInt(objKeyDownUhr.ElapsedMilliseconds \ 1400))

                  Else
                    Me.SelectedIndex = Me.SelectedIndex + 1
                  End If


                Catch ex As Exception

                End Try
              End If
            End If

            ' The arrow is consumed even at the first or last row, so the grid's default
            ' navigation never runs in addition.
            e.Handled = True

          End If
        End If

      ElseIf (e.Key = Key.Left OrElse e.Key = Key.Right OrElse e.Key = Key.Home OrElse e.Key = Key.F2 OrElse
          (e.Key = Key.Return OrElse (e.Key = Key.Tab AndAlso Not Keyboard.IsKeyDown(Key.LeftShift) AndAlso Not Keyboard.IsKeyDown(Key.RightShift))) AndAlso Not IsReadOnly) AndAlso
          Me.SelectedItem IsNot Nothing AndAlso Me.SelectedItem.ToString <> "{NewItemPlaceholder}" Then

        ' Reached for Left, Right, Home or F2, or for Return and Tab without Shift when the grid
        ' is editable. The selected item must exist and must not be the new-item placeholder.
        Dim pn As DataGridCellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(objAktuelleRow)

        Dim objCell As DataGridCell = ContainerFromDisplayIndex(pn, objCellInfo.Column.DisplayIndex)

        Dim objNextCell As DataGridCell = Nothing


        Try

          Dim objRichText As Xceed.Wpf.Toolkit.RichTextBox = TryCast(VisualTools.FindLastFocusedChild(objCell), Xceed.Wpf.Toolkit.RichTextBox)
          Dim objTextBox As TextBox = TryCast(VisualTools.FindLastFocusedChild(objCell), TextBox)
          Dim BlnOk As Boolean = False

          ' BlnOk means "leave this cell". A multi-line editor in an editable cell keeps every key
          ' except F2. A read-only cell always lets the key move on, as do Return and Tab unless
          ' the focused text box's type name contains "EvrovanBestellNrTextBox".
          If Not objCell.IsReadOnly AndAlso ((Not objTextBox Is Nothing AndAlso objTextBox.AcceptsReturn) OrElse (Not objRichText Is Nothing AndAlso objRichText.AcceptsReturn)) AndAlso e.Key <> Key.F2 Then
            BlnOk = False

          ElseIf objCell.IsReadOnly OrElse ((e.Key = Key.Return OrElse e.Key = Key.Tab) AndAlso (objTextBox Is Nothing OrElse Not objTextBox.GetType.ToString.Contains("EvrovanBestellNrTextBox"))) Then
            BlnOk = True
          Else
            If Not objTextBox Is Nothing Then
              ' F2 toggles between selecting all text and clearing the selection without moving.
              ' The other keys move only at a text boundary: Home at position 0, Right at the end,
              ' Left at the start, or when the text is empty or fully selected.
              If e.Key = Key.F2 Then
                BlnOk = False
                If objTextBox.SelectionLength = objTextBox.Text.Length Then
                  objTextBox.SelectionLength = 0
                Else
                  objTextBox.SelectAll()
                End If
                e.Handled = True
              ElseIf e.Key = Key.Home Then
                If objTextBox.SelectionLength = 0 AndAlso objTextBox.SelectionStart = 0 Then
                  BlnOk = True
                End If
              ElseIf objTextBox.SelectionLength = objTextBox.Text.Length OrElse objTextBox.Text.Length = 0 Then
                BlnOk = True
              ElseIf e.Key = Key.Right AndAlso objTextBox.SelectionStart = objTextBox.Text.Length Then
                BlnOk = True
              ElseIf e.Key = Key.Left AndAlso objTextBox.SelectionStart = 0 Then
                BlnOk = True
              End If
            Else
              ' A closed combobox handles F2 the same way on its PART_EditableTextBox; any other
              ' key leaves the cell. An open dropdown keeps all keys. Other focused elements
              ' always leave.
              Dim objEvrovanCombobox As ComboBox = TryCast(VisualTools.FindLastFocusedChild(objCell), ComboBox)
              If objEvrovanCombobox IsNot Nothing Then
                If objEvrovanCombobox.IsDropDownOpen = False Then
                  If e.Key = Key.F2 AndAlso objEvrovanCombobox.IsReadOnly = False Then
                    objTextBox = CType(EvrovanComboBox.FindChild(objEvrovanCombobox, "PART_EditableTextBox", GetType(TextBox)), TextBox)
                    If objTextBox.SelectionLength = objTextBox.Text.Length Then
                      objTextBox.SelectionLength = 0
                    Else
                      objTextBox.SelectAll()
                    End If
                    e.Handled = True
                  Else
                    BlnOk = e.Key <> Key.F2
                  End If
                End If
              Else
                BlnOk = True
              End If
            End If
          End If

          If BlnOk Then

            ' Home picks the eligible column with the smallest DisplayIndex below the current one.
            ' For example, from display 3 with eligible columns at 0 and 2, it picks 0.
            ' intGefunden is the Columns index the presenter's generator expects.
            If e.Key = Key.Home Then

              Dim intI As Integer = 0
              Dim intMin As Integer = objCellInfo.Column.DisplayIndex
              Dim intGefunden As Integer = -1

              objNextCell = Nothing

              For Each c As DataGridColumn In Me.Columns
                If c.Visibility = Visibility.Visible AndAlso GetDataGridDisplayOptionen(GetHeaderText(c)).SelectedIndex > 1 AndAlso intMin > c.DisplayIndex Then
                  intMin = c.DisplayIndex
                  intGefunden = intI
                End If
                intI += 1
              Next

              If intGefunden >= 0 Then
                objNextCell = CType(pn.ItemContainerGenerator.ContainerFromIndex(intGefunden), DataGridCell)
              End If

            ElseIf e.Key = Key.Right OrElse e.Key = Key.Return OrElse e.Key = Key.Tab Then


              ' Right, Return and Tab pick the eligible column with the smallest DisplayIndex
              ' above the current one. For example, from display 2 with eligible columns at 0, 4
              ' and 6, it picks 4. 9999999 only serves as the initial "none yet" bound.
              Dim intI As Integer = 0
              Dim intMin As Integer = 9999999
              Dim intGefunden As Integer = -1
              Dim intMinDisplayIndex As Integer = objCellInfo.Column.DisplayIndex
              Debug.Print("AktDisplayindex " & GetHeaderText(objCellInfo.Column) & " " & objCellInfo.Column.DisplayIndex)
              objNextCell = Nothing
              intI = 0

              For Each c As DataGridColumn In Me.Columns
                If c.Visibility = Visibility.Visible Then
                  Debug.Print(GetHeaderText(c) & " " & c.DisplayIndex)
                End If
                If c.Visibility = Visibility.Visible AndAlso GetDataGridDisplayOptionen(GetHeaderText(c)).SelectedIndex > 1 AndAlso c.DisplayIndex >= intMinDisplayIndex + 1 Then
                  If intMin > c.DisplayIndex Then
                    intMin = c.DisplayIndex
                    intGefunden = intI

                  End If
                End If
                intI += 1
              Next


              ' Commits before moving, so the current cell's value is stored even when no target
              ' is found.
              CommitEdit()

              If intGefunden >= 0 Then

                objNextCell = CType(pn.ItemContainerGenerator.ContainerFromIndex(intGefunden), DataGridCell)


              ElseIf (e.Key = Key.Return OrElse e.Key = Key.Tab) AndAlso EvrovanCellAutoEditMode Then

                ' With no column to the right, Return or Tab wraps to the next row: both the row
                ' container and SelectedIndex advance, and the column whose header matches
                ' EvrovanSelectColumn is chosen. A failure while advancing is swallowed.
                If EvrovanSelectColumn <> "" Then

                  Try
                    objAktuelleRow = CType(ItemContainerGenerator.ContainerFromIndex(objAktuelleRow.GetIndex + 1), DataGridRow)
                    pn = VisualTools.FindChild(Of DataGridCellsPresenter)(objAktuelleRow)
                    Me.SelectedIndex = Me.SelectedIndex + 1
                  Catch ex As Exception

                  End Try

                  intI = 0
                  For Each c As DataGridColumn In Me.Columns
                    If c.Visibility = Visibility.Visible AndAlso GetHeaderText(c) = EvrovanSelectColumn Then
                      objNextCell = CType(pn.ItemContainerGenerator.ContainerFromIndex(intI), DataGridCell)
                      Exit For
                    End If
                    intI += 1
                  Next

                End If
                ' In this wrap case the key is consumed even when no target cell results. Right
                ' with no further column stays unhandled and falls through to the grid.
                e.Handled = True

              End If
            Else
              ' Left picks the eligible column with the largest DisplayIndex below the current
              ' one. For example, from display 4 with eligible columns at 0 and 2, it picks 2.
              Dim intI As Integer = 0
              Dim intMax As Integer = -1
              Dim intGefunden As Integer = -1

              objNextCell = Nothing

              For Each c As DataGridColumn In Me.Columns
                If c.Visibility = Visibility.Visible AndAlso GetDataGridDisplayOptionen(GetHeaderText(c)).SelectedIndex > 1 AndAlso c.DisplayIndex < objCellInfo.Column.DisplayIndex AndAlso intMax < c.DisplayIndex Then
                  intMax = c.DisplayIndex
                  intGefunden = intI
                End If
                intI += 1
              Next

              If intGefunden >= 0 Then
                objNextCell = CType(pn.ItemContainerGenerator.ContainerFromIndex(intGefunden), DataGridCell)
              End If

            End If

            ' Makes the target the current cell, selecting it unless full-row selection is on.
            If objNextCell IsNot Nothing Then

              If Me.SelectionUnit <> DataGridSelectionUnit.FullRow Then
                objNextCell.IsSelected = True
              End If

              objCellInfo = New DataGridCellInfo(objNextCell)

              Me.CurrentCell = objCellInfo

              objTextBox = TryCast(VisualTools.FindLastFocusedChild(objNextCell), TextBox)

              Dim objCombobox As ComboBox = TryCast(VisualTools.FindLastFocusedChild(objNextCell), ComboBox)

              ' If the target's focused text box or combobox is read-only, the handler runs again
              ' with the same key from the new cell, skipping over it. This repeats until an
              ' editable cell or no further target is reached. Otherwise editing begins when the
              ' cell allows it.
              If objTextBox IsNot Nothing AndAlso objTextBox.IsReadOnly Then
                EvrovanDataGrid_PreviewKeyDown(sender, e)
              ElseIf Not objCombobox Is Nothing AndAlso objCombobox.IsReadOnly Then
                EvrovanDataGrid_PreviewKeyDown(sender, e)
              ElseIf Not objNextCell.IsReadOnly Then
                BeginEdit()

              End If

              e.Handled = True
            End If

          End If
        Catch ex As Exception

        End Try

      End If

    End If


  End Sub


#End Region

#End Region

End Class
#End Region
