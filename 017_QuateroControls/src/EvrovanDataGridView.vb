' Extends the Windows Forms DataGridView so that column layout and sort state persist in the
' registry under EvrovanDGVRegistryKey. Layout is stored as "name;displayIndex;visible;width|" per
' column and the sort as "name|order" under the key plus "_order". LoadOptions restores both on
' control creation and on every data-source change. SaveOptions and SaveOrder write them back
' after width changes, menu toggles, sorting and disposal; the Init and DataSourceChanging flags
' keep those writes from firing while a load is still applying values. The control also builds a
' right-click column menu, assembles combined SQL filter fragments per column, and keeps
' multi-column combo columns' item lists in step with typed or bound values. A nested designer
' adds verbs that preset common grid options.
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports Quatero.Basis.Datentypen
''' <summary>
''' The Designer attribute attaches MyTypeDesigner, so in the forms designer this grid shows the
''' three extra verbs defined at the end of the class.
''' </summary>
<Designer(GetType(EvrovanDataGridView.MyTypeDesigner))> _
Public Class EvrovanDataGridView
    Inherits System.Windows.Forms.DataGridView

#Region " Eigenschaften "
    ''' <summary>
    ''' Chooses which parts of the layout LoadOptions applies. While it stays SaveNone, neither
    ''' SaveOptions nor LoadOptions touches the layout string, but the sort order is still saved and
    ''' loaded.
    ''' </summary>
    Private m_EvrovanDGVSaveOption As EvrovanDataGridViewSaveOption = EvrovanDataGridViewSaveOption.SaveNone
    ''' <summary>
    ''' Registry value name for the layout; the sort order goes under the same name with "_order"
    ''' appended. An empty key turns off every registry read and write in this class.
    ''' </summary>
    Private m_EvrovanDGVRegistryKey As String = ""
    ''' <summary>
    ''' Columns named here never appear in the header menu, are saved with Visible False and are
    ''' forced invisible after every load, so they stay hidden whatever is stored.
    ''' </summary>
    Private m_EvrovanDGVColsNotInvisible As System.String()
    ''' <summary>
    ''' Designer-serialized default layout, used by LoadOptions when the registry holds nothing. It
    ''' is also merged into stored layouts that lack some of its columns.
    ''' </summary>
    Private m_EvrovanDGVDefaultColumns As New EvrovanDataGridViewDefaultColumnCollection
    ''' <summary>
    ''' When set, each column added at runtime gets an EvrovanDataGridFilterFeld wrapping its
    ''' original header cell.
    ''' </summary>
    Private m_EvrovanDGVAllowFilter As Boolean
    ''' <summary>
    ''' When set, header filter cells are cached in m_FilterHeaderCells by column index and reused
    ''' when a column is added again at that index.
    ''' </summary>
    Private m_EvrovanDGVAllowOwnDataFilter As Boolean
    ''' <summary>
    ''' Names of the only editable columns (see the EvrovanDGVEditColumns setter); OnCellPainting
    ''' also gives their headers a gradient.
    ''' </summary>
    Private m_EvrovanDGVEditColumns As String()
    Private m_EvrovanDGVStyle As Boolean
    ''' <summary>
    ''' Enables the right-click header menu that toggles column visibility.
    ''' </summary>
    Private m_EvrovanDGVShowColumnsMenue As Boolean = True
    ''' <summary>
    ''' When set, Enter first jumps to the first visible, editable cell of the current row before
    ''' the base grid handles the key.
    ''' </summary>
    Private m_EvrovanDGVMoveNextFirstCellOnEnter As Boolean = False
    ''' <summary>
    ''' When set, Enter is kept from the grid's own key handling; see ProcessDataGridViewKey.
    ''' </summary>
    Private m_EvrovanDGVNoCellMoveInEditModeOnEnter As Boolean = False
    ''' <summary>
    ''' Name of the column last sorted; filled from the registry by LoadOptions and from the grid by
    ''' SaveOrder and the Sorted handler, then re-applied by SetSortierung.
    ''' </summary>
    Private m_strAktSortField As String
    Private m_strDataSourceSELECT As String
    ''' <summary>
    ''' Direction paired with m_strAktSortField; stored as its integer value after the "|" in the
    ''' "_order" registry entry.
    ''' </summary>
    Private m_typAktSortOrder As System.Windows.Forms.SortOrder
    ''' <summary>
    ''' One-based VB Collection read late-bound in the Resize handler; its first item's visibility
    ''' and height shift the grid down.
    ''' </summary>
    Private m_objFilterCol As Collection
    ''' <summary>
    ''' Re-entry guard for the Resize handler, whose own Top and Height changes raise Resize again.
    ''' </summary>
    Private m_blnBeiResize As Boolean
    Private m_EvrovanHorizontScrollBar As System.Windows.Forms.HScrollBar
    ''' <summary>
    ''' When False, ColumnAdded makes every new column NotSortable.
    ''' </summary>
    Private m_EvrovanAllowUsersToSortColumns As Boolean = True
    ''' <summary>
    ''' When False, editing controls get an empty ContextMenu in place of their default one.
    ''' </summary>
    Private m_EvrovanEnableSystemContextMenu As Boolean = True
    ''' <summary>
    ''' Saved by SaveSelectedRowAndScrollposition and restored by LoadSelectedRowAndScrollposition;
    ''' both start at 0.
    ''' </summary>
    Private m_BackupSelectedRowIdx As Integer
    Private m_BackupFirstVisibleRowIdx As Integer

    ''' <summary>
    ''' True until OnCreateControl has finished, so width changes made while the grid is being built
    ''' are not saved over the stored layout.
    ''' </summary>
    Private Init As Boolean = True
    ''' <summary>
    ''' Set only while DataSourceChanged reloads options, so the widths LoadOptions applies do not
    ''' each trigger a save of a half-restored layout.
    ''' </summary>
    Protected DataSourceChanging As Boolean = False

    ''' <summary>
    ''' Raised with the grid's HorizontalScrollBar as sender whenever that scroll bar's value
    ''' changes.
    ''' </summary>
    Public Event EvrovanHScrollBarValueChanged As System.EventHandler

#End Region

#Region " Events "

    ''' <summary>
    ''' Raised after the header menu has toggled a column's visibility and the layout has been
    ''' saved.
    ''' </summary>
    Public Event EvrovanColumnVisibleChanged As System.EventHandler

    ''' <summary>
    ''' Raised when the header column menu closes; wired to the pop-up's ClosedEvent.
    ''' </summary>
    Public Event EvrovanColumnsMenuClosed As System.EventHandler

#End Region

#Region "Feldfarbe"
    ''' <summary>
    ''' End colour of the vertical white-to-colour gradient painted on editable column headers.
    ''' </summary>
    Private EditColumn_Color As Color = Color.SkyBlue
#End Region

#Region "MultiColumnCombobox"
    ''' <summary>
    ''' Registry of combo columns set up through SetColumnMCComboBox or SetColumnLinkedCellCombo.
    ''' Each call appends an entry, and lookups take the first entry whose ColumnName matches.
    ''' </summary>
    Protected MCComboBoxesCols As New List(Of EvrovanDGVMCComboBoxCol)
    ''' <summary>
    ''' A value type: a copy taken from MCComboBoxesCols is not the stored entry, so changing an
    ''' entry means removing it and adding the changed copy, as
    ''' MCComboBox_DisableItemUpdateOnRowAdded does.
    ''' </summary>
    Protected Friend Structure EvrovanDGVMCComboBoxCol
        Private m_ColumnName As String
        ''' <summary>
        ''' Item type shared by all objects in the column's list; DisplayMember names a property on
        ''' it that is read, written and converted to by reflection.
        ''' </summary>
        Private m_Type As System.Type
        Private m_DisplayMember As String
        ''' <summary>
        ''' Property shown in the drop-down; it is also the ValueMember, so a cell's value is the
        ''' display value itself.
        ''' </summary>
        Private m_Editable As Boolean
        Private m_ItemDictionary As SortedList(Of String, Boolean)
        ''' <summary>
        ''' Read and written only through the MCComboBox_DisableItemUpdateOnRowAdded property.
        ''' </summary>
        Private m_blnDontCheckItemsOnRowAdded As Boolean

        Public Property DontCheckItemsOnRowAdded() As Boolean
            Get
                Return m_blnDontCheckItemsOnRowAdded
            End Get
            Set(value As Boolean)
                m_blnDontCheckItemsOnRowAdded = value
            End Set
        End Property

        Public Property ItemDictionary() As SortedList(Of String, Boolean)
            Get
                Return m_ItemDictionary
            End Get
            Set(value As SortedList(Of String, Boolean))
                m_ItemDictionary = value
            End Set
        End Property

        Public Property ColumnName() As String
            Get
                Return m_ColumnName
            End Get
            Set(value As String)
                m_ColumnName = value
            End Set
        End Property

        Public Property Type() As System.Type
            Get
                Return m_Type
            End Get
            Set(value As System.Type)
                m_Type = value
            End Set
        End Property

        Public Property DisplayMember() As String
            Get
                Return m_DisplayMember
            End Get
            Set(value As String)
                m_DisplayMember = value
            End Set
        End Property

        Public Property Editable() As Boolean
            Get
                Return m_Editable
            End Get
            Set(value As Boolean)
                m_Editable = value
            End Set
        End Property
    End Structure
#End Region

#Region "Filter Pro Spalte mit Zellenkopf"
    ''' <summary>
    ''' Header filter cells kept by column index for the EvrovanDGVEnableFilterOwnData mode, so a
    ''' re-created column gets its previous filter cell back.
    ''' </summary>
    Private m_FilterHeaderCells As New evrovanDataGridFilterFeldCollection
    Public Event EvrovanColumnFilteringStarted(ByVal FilterColumn As String, ByVal Filter As String)
    ''' <summary>
    ''' Active column filters, one per column name; GenerateSqlFilter replaces a column's entry and
    ''' joins all entries into one condition.
    ''' </summary>
    Private m_CurrentColumnFilter As New EvrovanDataGridSqlFilterCollection
    Public Event EvrovanColumnFilterRemoved()
#End Region

    Private _EvrovanDGVByteArrayFelderVisible As Boolean = True
    Private _EvrovanDGVFlackerfreiZeichnen As Boolean = False

#Region " ...Cstr "
    ''' <summary>
    ''' Hooks the base grid's built-in horizontal scroll bar so its changes are re-raised as
    ''' EvrovanHScrollBarValueChanged, and exposes that same bar through EvrovanHorizontalScrollBar.
    ''' </summary>
    Sub New()
        AddHandler HorizontalScrollBar.ValueChanged, AddressOf EvrovanHorizontalScrollBar_ValueChanged
        EvrovanHorizontalScrollBar = Me.HorizontalScrollBar
    End Sub

    ''' <summary>
    ''' The base call comes first so the control exists before columns are rearranged. Options and
    ''' design are applied only outside the designer, and Init is cleared afterwards, so only width
    ''' changes made after creation are persisted.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()

        MyBase.OnCreateControl()

        ' Optionen laden -
        If Not DesignMode Then
            LoadOptions()

            ' Design laden -
            LoadDesign()

        End If


        Init = False
    End Sub

#End Region

#Region " ...Destroy "

    ''' <summary>
    ''' Saves the layout before the base disposes the grid, while its columns still exist. Any
    ''' exception from saving is dropped so disposal always reaches the base call.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Optionen speichern
        If Not DesignMode Then
            Try
                SaveOptions()
            Catch ex As Exception

            End Try
        End If

        MyBase.Dispose(disposing)
    End Sub

#End Region


#Region " KeyDown "

    ''' <summary>
    ''' With the option on, pressing Enter first moves CurrentCell to the row's first visible,
    ''' editable cell. The base call then handles Enter from that cell, so the move continues from
    ''' the first editable column instead of the column the user was in.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If m_EvrovanDGVMoveNextFirstCellOnEnter AndAlso
            keyData = System.Windows.Forms.Keys.Enter AndAlso
            Not CurrentRow Is Nothing AndAlso
            CurrentRow.Index >= 0 Then

            Dim tFirstCellInRow As DataGridViewCell

            ' Returns Nothing when every cell of the row is hidden or read-only; the current cell
            ' then stays unchanged.
            tFirstCellInRow = GetFirstNotReadOnlyCell(CurrentRow)


            If tFirstCellInRow IsNot Nothing Then CurrentCell = tFirstCellInRow
        End If

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Private Sub EvrovanDataGridView_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles MyBase.ColumnAdded
        If m_EvrovanDGVAllowFilter AndAlso Not DesignMode Then
            Try
                Dim fFilter As EvrovanDataGridFilterFeld

                fFilter = New EvrovanDataGridFilterFeld(e.Column.HeaderCell)
                If fFilter Is Nothing Then Exit Sub

                ' Replacing the header cell keeps the original cell wrapped inside the filter
                ' cell. An exception here is dropped and leaves the original header in place.
                e.Column.HeaderCell = fFilter
            Catch ex As Exception

            End Try
        End If

        If EvrovanDGVEnableFilterOwnData Then
            ' The cache is keyed by column index, so after a data-source change the column at the
            ' same position gets back the same filter cell and its state.
            If m_FilterHeaderCells.Contains(e.Column.Index) Then
                e.Column.HeaderCell = m_FilterHeaderCells(e.Column.Index)
            Else
                Dim fHeaderCell As New evrovanDataGridFilterFeld(e.Column.HeaderCell)
                e.Column.HeaderCell = fHeaderCell
                m_FilterHeaderCells.Add(fHeaderCell)
            End If
        End If

        ' Applied per new column, so columns present before the property changed keep their sort
        ' mode; SetColumnsSortMode changes all columns at once.
        If Not m_EvrovanAllowUsersToSortColumns Then e.Column.SortMode = DataGridViewColumnSortMode.NotSortable

        ' With EvrovanDGVByteArrayFelderVisible off, columns whose ValueType is exactly Byte() are
        ' hidden. Columns with no ValueType are left alone.
        If Not EvrovanDGVByteArrayFelderVisible Then
            If Not e.Column Is Nothing AndAlso Not e.Column.ValueType Is Nothing AndAlso e.Column.ValueType Is GetType(Byte()) Then
                e.Column.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right click on a column header builds a fresh pop-up each time: an optional reset entry,
    ''' then one checkable item per column not listed in m_EvrovanDGVColsNotInvisible.
    ''' </summary>
    Private Sub EvrovanDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles MyBase.ColumnHeaderMouseClick

        '========================================================
        '   Rechte Maustaste
        '========================================================
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If m_EvrovanDGVShowColumnsMenue Then
                Try

                    ' Pop-Up erzeugen -
                    ' Pop-Up wird beim anklicken automatisch entfernt
                    ' und kann danach nicht mehr als Objektvariable verwendet werden
                    Dim popUp As New PopUpCore(Me)

                    ' ColumnsMenu Closed Event hinzufügen -
                    popUp.ClosedEvent = New EventHandler(Sub() RaiseColumnMenuClosedEvent())

                    ' Pop-Up erstellen -
                    If m_EvrovanDGVSaveOption <> EvrovanDataGridViewSaveOption.SaveNone Then

                        ' The reset entry appears only when a layout is persisted, because only
                        ' then is there a stored layout to reset.
                        popUp.AddItem("Zurücksetzen", "TabellenGrid", AddressOf popUp_TabellenLayoutZurück_GrdBuchungen_Click)
                        popUp.AddItemSeperator()

                    End If

                    ' Items follow the Columns collection order, that is column index, not the
                    ' on-screen display order.
                    For Each colPar As DataGridViewColumn In Columns
                        If Not UtilArray.IsElementInArray(m_EvrovanDGVColsNotInvisible, colPar.Name) Then
                            ' HeaderText
                            Dim strColHeaderText As String

                            strColHeaderText = colPar.HeaderText
                            ' Falls back to the column name when UtilString.IsStringLeer reports
                            ' the header text, so every item has a label.
                            If UtilString.IsStringLeer(strColHeaderText) Then strColHeaderText = colPar.Name

                            If colPar.Visible Then
                                ' The icon key shows the current visibility.
                                ' popUp_SetColVisible_Click looks the column up by the clicked
                                ' item's Tag.
                                popUp.AddItem(strColHeaderText, "Haeckchen", AddressOf popUp_SetColVisible_Click, True, colPar.Name)
                            Else
                                popUp.AddItem(strColHeaderText, "HaeckchenOff", AddressOf popUp_SetColVisible_Click, True, colPar.Name)
                            End If
                        End If
                    Next

                    ' Zeige Pop-Up -
                    popUp.Show()

                Catch ex As Exception

                    MsgBox("#EvrovanDataGridView.ColumnHeaderClick#" & vbCrLf & ex.Message)

                End Try
            End If

        End If

    End Sub

    Private Sub EvrovanDataGridView_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles MyBase.ColumnDisplayIndexChanged

    End Sub

    ''' <summary>
    ''' Each user width change writes the full layout straight away. It is skipped in the designer,
    ''' before creation has finished and while a data-source change is reloading options.
    ''' </summary>
    Private Sub EvrovanDataGridView_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles MyBase.ColumnWidthChanged
        If Not DesignMode AndAlso
            Not Init AndAlso
            Not DataSourceChanging Then
            SaveOptions()
        End If
    End Sub

    ''' <summary>
    ''' New data usually regenerates the columns, so the stored layout is applied again and the
    ''' remembered sort re-run. The flag around both calls stops width-change events raised by
    ''' LoadOptions from saving in between.
    ''' </summary>
    Private Sub EvrovanDataGridView_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataSourceChanged
        DataSourceChanging = True
        LoadOptions()
        SetSortierung()
        DataSourceChanging = False
    End Sub

    ''' <summary>
    ''' For MC combo columns marked editable, the drop-down is switched to DropDown style so the
    ''' user can type a value that is not in the list. CellValidating then adds that value as an
    ''' item.
    ''' </summary>
    Private Sub EvrovanDataGridView_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles MyBase.EditingControlShowing
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            Dim cboCell As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
            ' gibt es etwas geändertes?

            If Not cboCell Is Nothing AndAlso
                IsMCComboColumnEditable(CurrentCell.OwningColumn.Name) Then
                ' Neuen Wert akzeptieren
                cboCell.DropDownStyle = ComboBoxStyle.DropDown
            End If
        End If
        ' Replacing the editing control's context menu with an empty one removes its standard text
        ' menu while the option is off.
        If Not m_EvrovanEnableSystemContextMenu Then e.Control.ContextMenu = New ContextMenu()
    End Sub

    ''' <summary>
    ''' For MC combo columns, accepts typed text that matches no item. The text is compared with
    ''' each item's DisplayMember value, then converted to that property's type. If no match was
    ''' found, the value is added to the editor's list and a new item object carrying it is added to
    ''' the column. The converted value is then written into the cell. Example: typing "42" for an
    ''' Integer DisplayMember stores the Integer 42.
    ''' </summary>
    Private Sub EvrovanDataGridView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles MyBase.CellValidating
        If TypeOf CType(sender, DataGridView).EditingControl Is DataGridViewComboBoxEditingControl AndAlso
            IsMCComboColumn(CurrentCell.OwningColumn.Name) Then

            Dim editControl As DataGridViewComboBoxEditingControl = CType(CType(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)
            If Not editControl Is Nothing Then
                Dim dgv = editControl.EditingControlDataGridView
                Dim value = CType(editControl.Text, Object)
                Dim found As Boolean = False

                Dim mcComboBoxCol = GetItemToMCComboColumn(CurrentCell.OwningColumn.Name)

                For Each item As Object In editControl.Items
                    ' Comparison is on the text of the item's DisplayMember value, before the
                    ' value is converted to the property type.
                    If CStr(Quatero.Basis.Datentypen.ObjectGenerator.GetPropertyValue(item, mcComboBoxCol.DisplayMember, mcComboBoxCol.Type)) = value Then
                        found = True
                        Exit For
                    End If
                Next

                Try
                    ' Conversion target is the declared type of the DisplayMember property on the
                    ' registered item type.
                    value = Convert.ChangeType(value, mcComboBoxCol.Type.GetProperty(mcComboBoxCol.DisplayMember).PropertyType)
                Catch FEx As FormatException
                    ' An empty entry that cannot be converted, for example "" to Integer, becomes
                    ' 0. Other unconvertible text keeps the original string.
                    If UtilString.IsStringLeer(value) Then value = 0
                End Try


                If Not found Then
                    ' The raw value goes into the live editor list so the open drop-down can show
                    ' it. The column gets a real item object so later cells can display the value
                    ' through DisplayMember.
                    editControl.Items.Add(value)
                    Dim CBoxCol As DataGridViewComboBoxColumn = CType(dgv.Columns.Item(dgv.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)

                    If Not CBoxCol Is Nothing Then
                        ' Builds an instance of the registered item type and sets only its
                        ' DisplayMember property; its other properties keep their defaults.
                        Dim col = Activator.CreateInstance(mcComboBoxCol.Type)
                        Quatero.Basis.Datentypen.ObjectGenerator.SetPropertyValue(col, mcComboBoxCol.DisplayMember, value, mcComboBoxCol.Type)
                        CBoxCol.Items.Add(col)
                    End If
                End If

                dgv.CurrentCell.Value = value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs once per batch of added rows, from e.RowIndex to e.RowIndex + e.RowCount - 1; for
    ''' example 3 rows at index 5 covers 5 to 7. For each MC combo cell with a DataPropertyName, it
    ''' takes the bound value from the DataTable row at the same index and adds it to the column's
    ''' items if missing. It only runs when combo columns are registered and the source resolves to
    ''' a DataTable.
    ''' </summary>
    Private Sub EvrovanDataGridView_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles MyBase.RowsAdded
        If MCComboBoxesCols.Count > 0 AndAlso
            Not GetDataTable() Is Nothing Then
            Dim row As DataGridViewRow, rowIndex As Integer
            Dim dt As DataTable = Nothing

            For rowIndex = e.RowIndex To e.RowIndex + e.RowCount - 1
                row = Rows(rowIndex)

                If Not row Is Nothing AndAlso
                    row.Cells.Count > 0 Then

                    For Each cell As DataGridViewCell In row.Cells
                        If IsMCComboColumn(cell.OwningColumn.Name) AndAlso Not UtilString.IsStringLeer(cell.OwningColumn.DataPropertyName) Then
                            Dim c = TryCast(cell, DataGridViewComboBoxCell)
                            If Not c Is Nothing Then
                                Dim mcComboBoxCol = GetItemToMCComboColumn(cell.OwningColumn.Name)
                                Dim value As Object = Nothing

                                ' The DataTable is resolved once per batch, and only when a combo
                                ' cell is actually found.
                                If dt Is Nothing Then dt = GetDataTable()
                                If dt Is Nothing Then Exit Sub
                                ' A grid row with no matching table row, such as index 10 in a
                                ' 10-row table (the new-row line), or a deleted row, uses the
                                ' column's DefaultValue instead of stored data.
                                If row.Index > dt.Rows.Count - 1 OrElse dt.Rows(row.Index).RowState = DataRowState.Deleted Then
                                    ' Neu-Eintrag oder gelöscht -> Default-Wert ziehen
                                    If dt.Columns.Count > 0 Then
                                        value = dt.Columns(cell.OwningColumn.DataPropertyName).DefaultValue
                                        ' A usable default jumps to the shared conversion code
                                        ' below, skipping the read of row data.
                                        If Not UtilString.IsStringLeer(value) Then GoTo Konvert
                                    End If
                                    ' Without a usable default the whole handler stops, so the
                                    ' remaining cells and rows of this batch are left unchecked.
                                    Exit Sub
                                Else
                                    value = UtilTypen.NZ(dt.Rows(row.Index).Item(cell.OwningColumn.DataPropertyName))
                                End If

Konvert:
                                Dim found As Boolean = False

                                For Each item As Object In c.Items
                                    If CStr(Quatero.Basis.Datentypen.ObjectGenerator.GetPropertyValue(item, mcComboBoxCol.DisplayMember, mcComboBoxCol.Type)) = value Then
                                        found = True
                                        Exit For
                                    End If
                                Next

                                Try
                                    ' Same conversion rules as in CellValidating: the target is
                                    ' the DisplayMember property type, and an empty value that
                                    ' fails conversion becomes 0.
                                    value = Convert.ChangeType(value,
                                                               mcComboBoxCol.Type.GetProperty(mcComboBoxCol.DisplayMember).PropertyType)
                                Catch FEx As FormatException
                                    If UtilString.IsStringLeer(value) Then value = 0
                                End Try

                                ' Values already present leave the item lists untouched, so
                                ' repeated values in many rows add only one item.
                                If Not found Then
                                    c.Items.Add(value)

                                    Dim CBoxCol = TryCast(cell.OwningColumn, DataGridViewComboBoxColumn)
                                    If Not CBoxCol Is Nothing Then
                                        Dim col = Activator.CreateInstance(mcComboBoxCol.Type)
                                        Quatero.Basis.Datentypen.ObjectGenerator.SetPropertyValue(col, mcComboBoxCol.DisplayMember, value, mcComboBoxCol.Type)

                                        CBoxCol.Items.Add(col)
                                    End If

                                End If

                            End If
                        End If
                    Next cell
                End If
            Next rowIndex
        End If
    End Sub

    Private Sub EvrovanHorizontalScrollBar_ValueChanged(sender As Object, e As EventArgs)
        RaiseEvent EvrovanHScrollBarValueChanged(HorizontalScrollBar, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Resolves the bound table whether DataSource is a DataTable or a BindingSource over one. Any
    ''' other kind of source, or an exception along the way, yields Nothing, which callers treat as
    ''' having no table.
    ''' </summary>
    Private Function GetDataTable() As DataTable
        Dim dt As DataTable = TryCast(DataSource, DataTable)

        Try
            If dt Is Nothing Then
                Dim bs = TryCast(DataSource, BindingSource)
                If Not bs Is Nothing Then dt = bs.DataSource
            End If

        Catch ex As Exception
            Return Nothing
        End Try

        Return dt
    End Function

#End Region

#Region " ...ColumnMenuClosed "

    Private Sub RaiseColumnMenuClosedEvent()

        RaiseEvent EvrovanColumnsMenuClosed(Me, EventArgs.Empty)
    End Sub

#End Region

#Region " ...ColumnFilteringStarted "

    ''' <summary>
    ''' Public entry point that raises EvrovanColumnFilteringStarted with the column and the filter
    ''' text.
    ''' </summary>
    Sub RaiseColumnFilteringStartedEvent(ByVal FilterColumn As String, ByVal Filter As String)
        RaiseEvent EvrovanColumnFilteringStarted(FilterColumn, Filter)
    End Sub

    ''' <summary>
    ''' The stored filter for the column is dropped before the event is raised, so a later
    ''' GenerateSqlFilter no longer includes it.
    ''' </summary>
    Sub RaiseColumnFilterRemovedEvent(ByVal FilterColumn As String)
        If Not m_CurrentColumnFilter Is Nothing AndAlso
            m_CurrentColumnFilter.Contains(FilterColumn) Then
            m_CurrentColumnFilter.Remove(FilterColumn)
        End If

        RaiseEvent EvrovanColumnFilterRemoved()
    End Sub

#End Region

#Region " ...GenerateSqlFilter "

    ''' <summary>
    ''' Turns one column's filter text into an SQL condition, stores it as that column's current
    ''' filter and returns every stored condition joined. German leading words are first mapped to
    ''' operator symbols; for example "beginnt mit Ab" becomes "=* Ab", which selects the LIKE
    ''' 'value%' branch. Except in the fallback branch the column is wrapped in ISNULL(..., '') so
    ''' that NULLs compare as empty strings.
    ''' </summary>
    Public Function GenerateSqlFilter(ByVal FilterColumn As String, ByVal Filter As String) As String
        Dim FilterSQL As String = ""

        ' A closing bracket in the column name is prefixed with a backslash before the name is
        ' placed inside [ ].
        FilterColumn = FilterColumn.Replace("]", "\]")

        Dim ColumnNameISNULL As String = " ISNULL([" & FilterColumn & "], '') "

        ' Each mapping only applies when the phrase stands at position 0. "enthält nicht" is
        ' checked before "enthält " so that the longer phrase wins.
        If Filter.IndexOf("endet mit") = 0 Then Filter = Filter.Replace("endet mit", "*=")
        If Filter.IndexOf("beginnt mit") = 0 Then Filter = Filter.Replace("beginnt mit", "=*")
        If Filter.IndexOf("fängt an mit") = 0 Then Filter = Filter.Replace("fängt an mit", "=*")
        If Filter.IndexOf("enthält nicht") = 0 Then Filter = Filter.Replace("enthält nicht", "!*")
        If Filter.IndexOf("enthält ") = 0 Then Filter = Filter.Replace("enthält ", "* ")
        If Filter.IndexOf("entspricht") = 0 Then Filter = Filter.Replace("entspricht", "=")

        Filter = Trim(Filter)

        ' Single quotes are doubled so the value stays inside its quoted SQL literal.
        Filter = Filter.Replace("'", "''")

        ' The operator comes from UtilString.CutBeforeCharNotLike with the characters !*=><. An
        ' empty result falls back to "*", that is contains.
        Dim Operant As String = UtilString.CutBeforeCharNotLike(Filter, "!*=><", "l")


        If Operant = "" Then Operant = "*"

        Filter = Trim(Filter)
        ' Spaces inside the value are removed as well, so the pattern never contains a space.
        Filter = Filter.Replace(" ", "")

        Dim ColumnFilterSQL As String

        Select Case Replace(Operant, " ", "")
            ' Beinhaltet
            Case "*"
                ColumnFilterSQL = ColumnNameISNULL & " LIKE '%" & Filter & "%'"
                ' beinhaltet nicht
            Case "!*"
                ColumnFilterSQL = ColumnNameISNULL & " NOT LIKE '%" & Filter & "%'"
                '  enthält Folge/Endung
            Case "*="
                ColumnFilterSQL = ColumnNameISNULL & " LIKE '%" & Filter & "'"
                ' beginnt mit
            Case "=*"
                ColumnFilterSQL = ColumnNameISNULL & " LIKE '" & Filter & "%'"
            Case "=", ">", "<"
                ColumnFilterSQL = ColumnNameISNULL & Replace(Operant, " ", "") & "'" & Filter & "'"
            Case ">=", "=>"
                ColumnFilterSQL = ColumnNameISNULL & " >='" & Filter & "'"
            Case "<=", "=<"
                ColumnFilterSQL = ColumnNameISNULL & " <='" & Filter & "'"
            Case "<>", "><"
                ColumnFilterSQL = ColumnNameISNULL & " <>'" & Filter & "'"
            ' An operator matching none of the cases compares the bare column for equality,
            ' without the ISNULL wrapper.
            Case Else
                ColumnFilterSQL = "[" & FilterColumn & "]" & "='" & Filter & "'"

        End Select

        ' Keeps one entry per column: a new filter for a column replaces its previous one rather
        ' than adding a second condition.
        If m_CurrentColumnFilter.Contains(FilterColumn) Then m_CurrentColumnFilter.Remove(FilterColumn)
        Dim DoItFilter As New EvrovanDataGridSqlFilter
        DoItFilter.FilterColumn = FilterColumn
        DoItFilter.Filter = Filter
        DoItFilter.FilterSQL = ColumnFilterSQL
        m_CurrentColumnFilter.Add(DoItFilter)

        ' The result starts with " AND " before the first condition. With filters on two columns
        ' it reads " AND cond1 AND cond2", so the caller must supply the left side of the first
        ' AND.
        For Each CurrentFilter As EvrovanDataGridSqlFilter In m_CurrentColumnFilter
            FilterSQL = FilterSQL & " AND " & CurrentFilter.FilterSQL
        Next

        Return FilterSQL
    End Function

#End Region

#Region " ...Save "

    ''' <summary>
    ''' Optionen des DataGridViews sichern
    ''' </summary>
    ''' <remarks>Es wird der WindowsRegistry hinzugefügt</remarks>
    ''' <history>
    ''' </history>
    Public Sub SaveOptions()

        ' Writes the current layout when a save option and a key are set. The Exit Sub paths (no
        ' columns, designer-hosted, missing key) also skip SaveOrder; errors caught by the outer
        ' handler do not.
        Try
            If Not m_EvrovanDGVSaveOption = EvrovanDataGridViewSaveOption.SaveNone And
                Not UtilString.IsStringLeer(m_EvrovanDGVRegistryKey) Then

                Dim strOpt As String = ""

                If Columns.Count <= 0 Then
                    Exit Sub
                End If

                If UtilControls.IsControlDesignerHosted(Me) Then Exit Sub

                ' Saves from the live columns, not the design-time default list.
                strOpt = GetSaveStr(False)

                Try
                    RegistryStr.SaveSetting(RegistrySection.EvrovanDGV, m_EvrovanDGVRegistryKey, strOpt)

                Catch ArgEx As ArgumentException
                    MsgBox("Die EvrovanDGVRegistryKey Eigenschaft wurde im Control " & Me.Name & " nicht festgelegt!", MsgBoxStyle.Critical)
                    Exit Sub

                End Try
            End If

        Catch ex As Exception
            MsgBox("#EvrovanDataGridView.SaveOptions#" & vbCrLf & ex.Message)
        End Try

        ' Sortierung speichern -
        SaveOrder()
    End Sub

    ''' <summary>
    ''' Saves the sort as "name|order", for example "Betrag|1" for Ascending, under the key plus
    ''' "_order". It depends only on the key and a sorted column, not on the save option; errors are
    ''' dropped.
    ''' </summary>
    Private Sub SaveOrder()

        Try
            If Not SortedColumn Is Nothing AndAlso
                Not UtilString.IsStringLeer(m_EvrovanDGVRegistryKey) Then

                m_strAktSortField = SortedColumn.Name
                m_typAktSortOrder = SortOrder
                RegistryStr.SaveSetting(RegistrySection.EvrovanDGV, m_EvrovanDGVRegistryKey &
                                        "_order",
                                        m_strAktSortField &
                                        "|" &
                                        CInt(m_typAktSortOrder))
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns only the sort column's name, as last saved or loaded, without a direction.
    ''' </summary>
    Public Function GetOrderBy() As String
        GetOrderBy = m_strAktSortField
    End Function

    ''' <summary>
    ''' Re-applies the remembered sort. Ascending sorts ascending and every other stored order sorts
    ''' descending. A missing column or a failing Sort call is ignored and leaves the grid unsorted.
    ''' </summary>
    Protected Sub SetSortierung()

        If m_strAktSortField <> "" Then
            Try
                If m_typAktSortOrder = SortOrder.Ascending Then
                    Sort(Me.Columns(m_strAktSortField),
                         ListSortDirection.Ascending
                         )
                Else
                    Sort(Me.Columns(m_strAktSortField),
                         ListSortDirection.Descending
                         )
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' With DefaultCols the string comes from the designer default list after renumbering its
    ''' display indexes, otherwise from the live columns. Example:
    ''' "Name;0;True;120|Betrag;1;False;80|". The trailing "|" gives Split an empty last element,
    ''' which later loops skip because it has fewer than three parts.
    ''' </summary>
    Private Function GetSaveStr(ByVal DefaultCols As Boolean) As String
        ' erzeugt die Speicherantring -
        ' beinfaltet nur Spalten die im Designmode gesetzt wurden
        ' diese dürfen beim Start nicht doppelt vorhanden sein
        Dim strRetSaveStr As String = ""

        If DefaultCols Then
            SortDisplayIndex()

            For Each col As EvrovanDataGridViewDefaultColumn In m_EvrovanDGVDefaultColumns
                strRetSaveStr = strRetSaveStr & col.Name & ";" & col.DisplayIndex & ";" & col.Visible & ";" & col.Width & "|"
            Next
        Else

            For Each colPar As DataGridViewColumn In Columns
                If UtilArray.IsElementInArray(m_EvrovanDGVColsNotInvisible, colPar.Name) Then
                    ' Columns in m_EvrovanDGVColsNotInvisible are always written with Visible
                    ' False, whatever their current state.
                    strRetSaveStr = strRetSaveStr & colPar.Name & ";" & colPar.DisplayIndex & ";" & False & ";" & colPar.Width & "|"
                Else
                    strRetSaveStr = strRetSaveStr & colPar.Name & ";" & colPar.DisplayIndex & ";" & colPar.Visible & ";" & colPar.Width & "|"
                End If
            Next

        End If

        Return strRetSaveStr

    End Function

    ''' <summary>
    ''' Appends default-column entries whose names are missing from the stored string. This only
    ''' happens when the default list has more elements than the stored one minus the
    ''' excluded-column count. Example: 4 defaults split into 5 elements and a stored "A;..|B;..|"
    ''' into 3; 5 &gt; 3 - 0, so the two missing defaults are appended. With no defaults,
    ''' GetSaveStr(True) splits to one empty element and nothing is appended.
    ''' </summary>
    Private Function CheckSaveStrOfNewColumns(ByVal nRegSaveStr As String) As String
        ' löscht alle SaveColumns aus nRegSaveString welche als neu gekennzeichnet werden
        Dim arrNewSaveCol() As String = GetSaveStr(True).Split("|")
        Dim arrRegSaveCol() As String = nRegSaveStr.Split("|")

        Dim NotInvisibleColCount As Integer = 0

        If m_EvrovanDGVColsNotInvisible IsNot Nothing Then NotInvisibleColCount = m_EvrovanDGVColsNotInvisible.Count

        If arrNewSaveCol.Count > 0 AndAlso
            arrRegSaveCol.Count > 0 AndAlso
            arrNewSaveCol.Count > arrRegSaveCol.Count - NotInvisibleColCount Then
            Dim colAttributes() As String
            Dim ColFieldName As String

            Dim arrRegSaveColNames As ArrayList = GetColumnNamesToSaveColumns(arrRegSaveCol)

            For Each colSaveStr As String In arrNewSaveCol
                colAttributes = colSaveStr.Split(";")

                ' Entries with fewer than three parts, such as the trailing empty element, are
                ' ignored.
                If colAttributes.Count >= 3 Then      ' es sind sämtliche Eigenschaften vorhanden
                    ColFieldName = colAttributes(0)

                    If arrRegSaveColNames.IndexOf(ColFieldName) < 0 Then
                        nRegSaveStr = nRegSaveStr & colSaveStr & "|"
                    End If
                End If
            Next
        End If

        Return nRegSaveStr
    End Function

    ''' <summary>
    ''' Collects the first field (the column name) of every entry that has at least three
    ''' ";"-separated parts.
    ''' </summary>
    Private Function GetColumnNamesToSaveColumns(ByVal nSaveColumns() As String) As ArrayList
        Dim SaveColArray As New ArrayList
        Dim colAttributes() As String
        Dim ColFieldName As String

        For Each colSaveStr As String In nSaveColumns
            colAttributes = colSaveStr.Split(";")
            If colAttributes.Count >= 3 Then      ' es sind sämtliche Eigenschaften vorhanden
                ColFieldName = colAttributes(0)
                SaveColArray.Add(ColFieldName)
            End If
        Next

        Return SaveColArray
    End Function

#End Region

#Region " ...Load "

    ''' <summary>
    ''' Optionen des DataGridViews laden (WindowsRegistry)
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Sub LoadOptions()
        ' Applies the stored layout to the current columns, then loads the sort. An empty registry
        ' value with defaults present uses the default layout; otherwise new default columns are
        ' merged in. Each stored column is matched by name, and the save option decides which of
        ' display index, visibility and width are applied.
        If Not m_EvrovanDGVSaveOption = EvrovanDataGridViewSaveOption.SaveNone And
            Not UtilString.IsStringLeer(m_EvrovanDGVRegistryKey) Then
            Dim cols() As String  ' Tabellenspalten
            Dim colAttributes() As String  ' Spaltenattributialisierung

            Dim strOpt As String
            Try
                strOpt = RegistryStr.GetSetting(RegistrySection.EvrovanDGV, m_EvrovanDGVRegistryKey)

                If UtilString.IsStringLeer(strOpt) And m_EvrovanDGVDefaultColumns.Count > 0 Then
                    strOpt = GetSaveStr(True)
                Else
                    Dim nResSaveStr As String = CheckSaveStrOfNewColumns(strOpt)
                    strOpt = nResSaveStr
                End If
            Catch ArgEx As ArgumentException
                MsgBox("Die EvrovanDGVRegistryKey Eigenschaft wurde im Control " & Me.Name & " nicht festgelegt!", MsgBoxStyle.Critical)
                Exit Sub

            End Try

            ' An empty string splits into one element and is skipped; a single column
            ' "A;0;True;100|" splits into two.
            cols = strOpt.Split("|")  ' Tabellenspalten erzeugen

            If cols.Length > 1 Then     ' minimal sind 2 Elemente vorhanden, also 1 Spalten im SplieAttribut-Array
                ' direkt nach Display-Index sotieren
                Dim arrAttributList As New ArrayList

                For i As Integer = 0 To cols.Length - 1
                    colAttributes = cols(i).Split(";")

                    ' Parsing stops at the first entry with fewer than three parts, normally the
                    ' trailing empty one, and also when the grid has no columns yet.
                    If Columns.Count > 0 And
                        colAttributes.Count >= 3 Then
                        arrAttributList.Add(New EvrovanDGVColumnSaveOption(UtilString.NZ(colAttributes(0)),
                                                                        UtilInt.NZ(colAttributes(1)),
                                                                        UtilBool.NZ(colAttributes(2)),
                                                                        UtilInt.NZ(colAttributes(3))))
                    Else

                        ' verhindert alter Format - so wird's auch im DesultMode gemacht
                        Exit For
                    End If
                Next

                Dim comparer As New EvrovanDGVColumnSaveOption.EvrovanDGVDisplayIndexComparer
                ' Assigning DisplayIndex shifts other columns. Applying entries in ascending
                ' display-index order places each column at its slot without disturbing the ones
                ' already placed.
                arrAttributList.Sort(comparer)

                ' Sind noch Spaltennamen leer?
                ' (Datenbankabfrage läuft noch!?!)
                If Not CheckColumnOhneName() Then Debug.Print("#EvrovanDataGridView.LoadOptions# " & Me.Name & " DataGridViewColumnName leer!") : Exit Sub

                For Each colPar As EvrovanDataGridView.EvrovanDGVColumnSaveOption In arrAttributList
                    If Not colPar Is Nothing Then
                        Try
                            ' Spalten anpassen -
                            ' ColumnName
                            Dim strColName As String = colPar.ColumnName

                            ' Exit wenn Spaltenname leer
                            If UtilString.IsStringLeer(strColName) Then Debug.Print("#EvrovanDataGridView.LoadOptions# " & Me.Name & " ColumnName leer!") : Exit Sub

                            ' A purely numeric column name is treated as a stored string in an
                            ' earlier layout. The user is told and nothing more is loaded; the
                            ' next save writes the current format.
                            If IsNumeric(strColName) Then
                                MsgBox("#EvrovanDataGridView.LoadOptions# " & Me.Name &
                                        vbCrLf & " Aufbau geändert! - Beim nächsten speichern funkt wieder!",
                                        MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If

                            ' Referenz Column
                            Dim colRef As DataGridViewColumn = Columns(strColName)

                            ' Exist Columnreferenz
                            If Not colRef Is Nothing Then
                                Select Case m_EvrovanDGVSaveOption
                                    Case EvrovanDataGridViewSaveOption.SaveAll
                                        colRef.DisplayIndex = colPar.DisplayIndex
                                        colRef.Visible = colPar.Visible
                                        ' Width is raised to MinimumWidth when needed, because the
                                        ' Width setter rejects smaller values. A stored 2 with a
                                        ' MinimumWidth of 5 gives 5.
                                        colRef.Width = Math.Max(colPar.ColumnWidth, colRef.MinimumWidth)

                                    Case EvrovanDataGridViewSaveOption.SaveColWidth
                                        colRef.Width = Math.Max(colPar.ColumnWidth, colRef.MinimumWidth)

                                    Case EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
                                        colRef.DisplayIndex = colPar.DisplayIndex
                                        colRef.Width = Math.Max(colPar.ColumnWidth, colRef.MinimumWidth)

                                    Case EvrovanDataGridViewSaveOption.SaveColWidthAndVisible
                                        colRef.Visible = colPar.Visible
                                        colRef.Width = Math.Max(colPar.ColumnWidth, colRef.MinimumWidth)

                                End Select

                                ' Applied after the save-option switch, so listed columns end up
                                ' hidden even under SaveAll with a stored Visible True.
                                If UtilArray.IsElementInArray(m_EvrovanDGVColsNotInvisible, colRef.Name) Then colRef.Visible = False
                            End If

                        Catch IndexOutOfRangeEx As IndexOutOfRangeException
                            ' A malformed entry clears the stored layout, so the next load uses
                            ' the defaults or the columns as they are.
                            SetDefaultStyle()
                            Exit Sub

                        Catch ex As System.NullReferenceException
                            If Not Me.DesignMode AndAlso FormsCoreApp.IsDebug Then
                                MsgBox("#EvrovanDataGridView.LoadOptions# Der selbe RegistrySchlüssel '" & m_EvrovanDGVRegistryKey & "'  wird für zwei DataGridViews verwendet!")
                            Else
                                Debug.Print("#EvrovanDataGridView.LoadOptions# Der selbe RegistrySchlüssel '" & m_EvrovanDGVRegistryKey & "'  wird für zwei DataGridViews verwendet!")
                            End If
                            ' As above, the stored layout is cleared, and the load ends without
                            ' reading the sort.
                            SetDefaultStyle()
                            Exit Sub

                        End Try
                    End If ' If Not colPar Is Nothing
                Next colPar
            End If
        End If

        ' Runs regardless of the save option, matching SaveOrder. A key without an "_order" value
        ' leaves the current sort fields unchanged; an empty key clears them.
        Try
            If Not UtilString.IsStringLeer(m_EvrovanDGVRegistryKey) Then
                Dim arrOrder() As String
                arrOrder = RegistryStr.GetSetting(RegistrySection.EvrovanDGV, m_EvrovanDGVRegistryKey & "_order", "").Split("|")
                If arrOrder.Length >= 2 Then
                    m_strAktSortField = arrOrder(0)
                    m_typAktSortOrder = CInt(arrOrder(1))
                End If
            Else
                m_strAktSortField = ""
                m_typAktSortOrder = SortOrder.None
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Feststellen, ob alle Spalten denn auch Namen haben
    ''' (Datenbankabfrage hat ggf. noch nicht gefuellt)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Function CheckColumnOhneName() As Boolean

        ' Starts as True and turns False on the first column whose name UtilString.IsStringLeer
        ' reports; a grid with no columns returns True.
        CheckColumnOhneName = True

        For Each col As System.Windows.Forms.DataGridViewColumn In Me.Columns
            If Not col Is Nothing AndAlso UtilString.IsStringLeer(col.Name) Then Return False
        Next

    End Function

#End Region

#Region " ...LoadDesign "

    ''' <summary>
    ''' Applied once from OnCreateControl: the alternating row colour and double buffering are only
    ''' switched on here, never switched off.
    ''' </summary>
    Private Sub LoadDesign()
        If m_EvrovanDGVStyle Then
            Me.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        End If

        If EvrovanDGVFlackerfreiZeichnen = True Then
            Me.DoubleBuffered = True
        End If
    End Sub

#End Region

#Region " ...SetDefaultStyle "

    Private Sub SetDefaultStyle()

        ' Overwrites the stored layout with an empty string, which LoadOptions treats as no stored
        ' layout.
        RegistryStr.SaveSetting(RegistrySection.EvrovanDGV, m_EvrovanDGVRegistryKey, "")

    End Sub

#End Region

#Region " ...SortDisplayIndex "

    ''' <summary>
    ''' Spalten neu sortieren
    ''' da Default keine Lücken erlaubt.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Private Sub SortDisplayIndex()

        ' Renumbers the default columns 0 to n-1 in collection order, so the default layout string
        ' has gap-free display indexes whatever values the designer stored.
        For i As Integer = 0 To m_EvrovanDGVDefaultColumns.Count - 1
            m_EvrovanDGVDefaultColumns(i).DisplayIndex = i
        Next

    End Sub

#End Region

#Region " ...SelectRow "

    ''' <summary>
    ''' Clears the current selection, then selects the given row. An invalid index is ignored and
    ''' leaves no row selected.
    ''' </summary>
    Public Sub SelectRow(ByVal RowIndex As Integer)
        ' Zeile abwählen
        For Each selRow As DataGridViewRow In SelectedRows
            selRow.Selected = False
        Next

        ' Gewünschte Zeile auswaehlen
        Try
            Rows(RowIndex).Selected = True
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " ...SetColumnsReadOnly "

    ''' <summary>
    ''' Alle Spalten auf ReadOnly setzen
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Sub SetColumnsReadOnly()

        ' Every column, hidden ones included, becomes read-only; the EvrovanDGVEditColumns setter
        ' relies on this before re-enabling its own columns.
        For Each colToSet As DataGridViewColumn In Me.Columns
            colToSet.ReadOnly = True
        Next

    End Sub

#End Region

#Region " ...SetColumnsVisible "

    ''' <summary>
    ''' Alle Spalten auf Visbile setzen
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Sub SetColumnsVisible(ByVal visible As Boolean)

        For Each col As DataGridViewColumn In Me.Columns
            col.Visible = visible
        Next

    End Sub

#End Region

#Region " ...SetColumnFormat "

    ''' <summary>
    ''' Applies one of the predefined formats to a named column. An unknown column name makes
    ''' Columns(ColumnName) return Nothing, and the resulting exception is only printed to the debug
    ''' output. Formats are culture-dependent: Betrag shows 1234.5 as "1.234,50" in German culture,
    ''' and Prozent shows 0.125 as "12,50%" because % multiplies by 100.
    ''' </summary>
    Public Sub SetColumnFormat(ByVal ColumnName As String, ByVal ColumnFormat As EvrovanDataGridViewColumnFormat)

        Try
            Select Case ColumnFormat
                Case EvrovanDataGridViewColumnFormat.Betrag
                    Columns(ColumnName).DefaultCellStyle.Format = "#,##0.00"
                    Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Case EvrovanDataGridViewColumnFormat.Prozent
                    Columns(ColumnName).DefaultCellStyle.Format = "#,##0.00%"
                    Columns(ColumnName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Case EvrovanDataGridViewColumnFormat.Datum
                    Columns(ColumnName).DefaultCellStyle.Format = "dd.MM.yyyy"
                Case EvrovanDataGridViewColumnFormat.DatumZeit
                    Columns(ColumnName).DefaultCellStyle.Format = "dd.MM.yyyy HH:mm"
                Case EvrovanDataGridViewColumnFormat.AuswahlFeld
                    Columns(ColumnName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End Select
        Catch ex As Exception
            Debug.Print("#EvrovanDataGridView.SetColumnFormat# " & ex.Message)
        End Try
    End Sub

#End Region

#Region " ...SetColumnsSortMode "

    ''' <summary>
    ''' Alle Spalten setzen
    ''' </summary>
    ''' <remarks>Automatic: Spalten tendenziell neuer</remarks>
    ''' <history>
    ''' </history>
    Public Sub SetColumnsSortMode(ByVal SortMode As DataGridViewColumnSortMode)

        For Each col As DataGridViewColumn In Me.Columns
            col.SortMode = SortMode
        Next

    End Sub

#End Region

#Region " ...SetEditControl_Text "

    ''' <summary>
    ''' Einen Wert sicher an eine Zelle übergeben
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Overloads Sub SetEditControlText(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal value As String)

        ' Resolves the cell by column and row index and passes it to the cell overload.
        SetEditControlText(Item(ColumnIndex, RowIndex), value)

    End Sub

    ''' <summary>
    ''' Sets a value as if typed, when possible. The cell is made current and edit mode is started.
    ''' If an editing control appears, its text is set so the grid parses and validates it like user
    ''' input; otherwise the value is written to the cell directly. EndEdit in Finally commits in
    ''' every case.
    ''' </summary>
    Public Overloads Sub SetEditControlText(ByVal Cell As DataGridViewCell, ByVal value As String)

        Try
            Me.CurrentCell = Cell
            Me.BeginEdit(False)

            If Me.EditingControl Is Nothing Then
                Cell.Value = value
            Else
                Me.EditingControl.Text = value
            End If

        Catch ex As Exception
            ' If the editing route throws, the value is still written directly to the cell.
            Cell.Value = value

        Finally
            Me.EndEdit()

        End Try

    End Sub

#End Region

#Region " ...ScrollBars "

    ''' <summary>
    ''' Returns the first HScrollBar among the grid's child controls, or Nothing when none is found.
    ''' </summary>
    Public Function GetHScrollbar() As System.Windows.Forms.HScrollBar

        For Each c As System.Windows.Forms.Control In Me.Controls
            If TypeOf c Is HScrollBar Then
                Return CType(c, HScrollBar)
            End If
        Next

        Return Nothing

    End Function

    Public Function GetVScrollbar() As System.Windows.Forms.VScrollBar

        For Each c As System.Windows.Forms.Control In Me.Controls
            If TypeOf c Is VScrollBar Then
                Return CType(c, VScrollBar)
            End If
        Next

        Return Nothing

    End Function

#End Region

#Region " GetFirstNotReadOnlyCell "

    ''' <summary>
    ''' Scans cells in column-index order and returns the first one that is visible and not
    ''' read-only.
    ''' </summary>
    Private Function GetFirstNotReadOnlyCell(ByVal Row As DataGridViewRow) As DataGridViewCell

        For Each cell As DataGridViewCell In Row.Cells
            If cell.Visible AndAlso
                Not cell.ReadOnly Then
                Return cell
            End If
        Next

        Return Nothing
    End Function

#End Region

#Region " ...GetNumberOfVisibleColumns "

    ''' <summary>
    ''' Counts columns with Visible True; the function's return value starts at 0.
    ''' </summary>
    Private Function GetNumberOfVisibleColumns() As Integer

        For Each col As DataGridViewColumn In Columns
            If col.Visible Then
                GetNumberOfVisibleColumns += 1
            End If
        Next

    End Function

#End Region

#Region " ...Get and Load First Visible Row Index and Scrollposition "
    ''' <summary>
    ''' Stores the first row shown and the first entry of SelectedRows. It does nothing when there
    ''' are no rows or no selection, so earlier values remain.
    ''' </summary>
    Public Sub SaveSelectedRowAndScrollposition()

        If Rows.Count > 0 AndAlso SelectedRows.Count > 0 Then

            m_BackupFirstVisibleRowIdx = FirstDisplayedScrollingRowIndex

            m_BackupSelectedRowIdx = SelectedRows(0).Index
        End If

    End Sub

    Public Sub LoadSelectedRowAndScrollposition()

        ' Restores only when both stored indexes are still below the row count. Without an earlier
        ' save both are 0, so any non-empty grid gets row 0 on top and selected.
        If Rows.Count > m_BackupSelectedRowIdx AndAlso Rows.Count > m_BackupFirstVisibleRowIdx Then

            FirstDisplayedScrollingRowIndex = m_BackupFirstVisibleRowIdx
            SelectRow(m_BackupSelectedRowIdx)
        End If

    End Sub

#End Region

#Region " ...Get ColumnNames "

    Public Function GetVisibleColumnNames(ByVal nResult As EvrovanDataGridViewGetColumnNamesResult) As List(Of String)

        GetVisibleColumnNames = GetColumnNames(nResult, True)
    End Function

    Public Function GetInVisibleColumnNames(ByVal nResult As EvrovanDataGridViewGetColumnNamesResult) As List(Of String)

        GetInVisibleColumnNames = GetColumnNames(nResult, False)
    End Function

    ''' <summary>
    ''' Walks Columns in index order, not display order, so the lists from separate calls for Name
    ''' and HeaderText line up position by position. A result type other than the three handled ones
    ''' gives an empty list.
    ''' </summary>
    Private Function GetColumnNames(ByVal nResult As EvrovanDataGridViewGetColumnNamesResult, ByVal Visible As Boolean) As List(Of String)
        Dim ColList As New List(Of String)

        For Each col As DataGridViewColumn In Columns
            If col.Visible = Visible Then
                If nResult = EvrovanDataGridViewGetColumnNamesResult.Name Then
                    ColList.Add(col.Name)
                ElseIf nResult = EvrovanDataGridViewGetColumnNamesResult.HeaderText Then
                    ColList.Add(col.HeaderText)
                ElseIf nResult = EvrovanDataGridViewGetColumnNamesResult.DataPropertyName Then
                    ColList.Add(col.DataPropertyName)
                End If
            End If
        Next

        Return ColList
    End Function

#End Region

#Region " ...Copy Visible Content To Clipboard "

    Public Enum CopyClipboardFormat
        TabsSeparated
        HtmlStyle
    End Enum

    ''' <summary>
    ''' Builds a text copy of every row over the visible columns and puts it on the clipboard.
    ''' Headers come from HeaderText and cell values from FormattedValue, looked up by column name.
    ''' </summary>
    Public Sub CopyVisibleContentToClipboard(ByVal FormatStyle As EvrovanDataGridView.CopyClipboardFormat)

        Dim strClipboardStr As String = ""

        ' Counts every listed column, empty names included, and decides when a tab separator goes
        ' before the next value.
        Dim column As Integer = 1

        If FormatStyle = CopyClipboardFormat.TabsSeparated Then

            Dim strColumnNames As List(Of String) = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.HeaderText)
            For Each ColName As String In strColumnNames
                If Not UtilString.IsStringLeer(ColName) Then
                    If column = 1 Then
                        strClipboardStr = strClipboardStr & ColName
                    Else
                        strClipboardStr = strClipboardStr & vbTab & ColName
                    End If
                End If
                column += 1
            Next

            strColumnNames = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)

            ' Each row, the new-row placeholder included when the grid shows one, starts on a new
            ' line under the header line.
            For Each row As DataGridViewRow In Rows
                strClipboardStr = strClipboardStr & vbNewLine
                column = 1

                For Each ColName As String In strColumnNames
                    If Not UtilString.IsStringLeer(ColName) Then
                        Dim CellValue As String = UtilString.NZ(row.Cells(ColName).FormattedValue)

                        If column = 1 Then
                            strClipboardStr = strClipboardStr & CellValue
                        Else
                            strClipboardStr = strClipboardStr & vbTab & CellValue
                        End If
                    End If
                    column += 1
                Next

            Next
        Else
            ' Text in HTML-Format is constructed -

            strClipboardStr = "<Table>"
            strClipboardStr = strClipboardStr & "<TR>"

            Dim strColumnNames As List(Of String) = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.HeaderText)
            For Each ColName As String In strColumnNames
                If Not UtilString.IsStringLeer(ColName) Then
                    strClipboardStr = strClipboardStr & "<TD>" & ColName & "</TD>"
                End If
            Next

            strClipboardStr = strClipboardStr & "</TR>"

            Dim strColNamesForRowContent As List(Of String) = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)

            For Each row As DataGridViewRow In Rows
                strClipboardStr = strClipboardStr & vbNewLine
                strClipboardStr = strClipboardStr & "<TR>"

                For Each ColName As String In strColNamesForRowContent
                    If Not UtilString.IsStringLeer(ColName) Then
                        strClipboardStr = strClipboardStr & "<TD>" & UtilString.NZ(row.Cells(ColName).FormattedValue) & "</TD>"
                    End If
                Next

                strClipboardStr = strClipboardStr & "</TR>"
            Next

            strClipboardStr = strClipboardStr & "</Table>"


        End If

        Clipboard.SetText(strClipboardStr)

    End Sub

    ''' <summary>
    ''' Returns a copy of the visible columns as text. Each DataColumn is named by a header text and
    ''' filled from FormattedValue. Two visible columns with the same header text make Columns.Add
    ''' throw, and columns with an empty header text are left out.
    ''' </summary>
    Public Function GetVisibleDataTable() As DataTable
        Dim rDT As New DataTable

        Dim ColNames As List(Of String) = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.HeaderText)
        For Each ColName As String In ColNames
            If Not UtilString.IsStringLeer(ColName) Then
                rDT.Columns.Add(New DataColumn(ColName, GetType(System.String)))
            End If
        Next

        Dim strColNamesForRowContent As List(Of String) = GetVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)

        For Each row As DataGridViewRow In Rows
            Dim newDataRow As DataRow = rDT.NewRow
            For Each ColName As String In strColNamesForRowContent
                If Not UtilString.IsStringLeer(ColName) Then
                    Dim HeaderText As String = Columns(ColName).HeaderText
                    If Not UtilString.IsStringLeer(HeaderText) Then
                        newDataRow(HeaderText) = UtilString.NZ(row.Cells(ColName).FormattedValue)
                    End If
                End If
            Next

            rDT.Rows.Add(newDataRow)
        Next

        Return rDT

    End Function

#End Region

#Region " ...OnCellPainting "

    ''' <summary>
    ''' Paints only header cells (row -1, excluding the top-left corner) of columns listed in
    ''' m_EvrovanDGVEditColumns. Setting Handled stops the default header painting, so sort glyphs
    ''' and filter buttons of these headers are not drawn.
    ''' </summary>
    Protected Overrides Sub OnCellPainting(ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        MyBase.OnCellPainting(e)

        'Einfärben der Spaltenköpfe
        If e.RowIndex = -1 AndAlso
            e.ColumnIndex <> -1 Then
            If Not m_EvrovanDGVEditColumns Is Nothing AndAlso
                m_EvrovanDGVEditColumns.Count > 0 AndAlso
                Array.IndexOf(m_EvrovanDGVEditColumns, Columns(e.ColumnIndex).Name) <> -1 Then

                ' Rectangle is one pixel smaller than the cell so the gray border drawn along it
                ' stays inside the cell bounds.
                Dim r1 As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
                Dim brush = New Drawing2D.LinearGradientBrush(r1, Color.White, EditColumn_Color, Drawing2D.LinearGradientMode.Vertical)
                Dim strf As New StringFormat
                strf.Alignment = StringAlignment.Center
                strf.LineAlignment = StringAlignment.Center
                e.Graphics.FillRectangle(brush, r1)
                e.Graphics.DrawRectangle(Pens.Gray, r1)
                e.Graphics.DrawString(Columns(e.ColumnIndex).HeaderCell.Value,
                                      Font,
                                      Brushes.Black,
                                      e.CellBounds,
                                      strf)
                e.Handled = True
            End If
        End If
    End Sub

#End Region

#Region " ...OnPaint "
    ''' <summary>
    ''' An exception from base painting is written to the debug output, and Invalidate asks for
    ''' another paint rather than letting the exception escape.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Try
            MyBase.OnPaint(e)
        Catch ex As Exception
            ' vermutlich wurde die Collection verändert während der Debug Session //löschen eines Datensatzes
            Debug.Print("#EvrovanDataGridView.OnPaint()# " & ex.Message)
            Me.Invalidate()
        End Try
    End Sub
#End Region

#Region " ...EndEdit - MoveOneRow "

    ''' <summary>
    ''' Holds the hosted editor only while a cell is being edited and the Enter option is on;
    ''' OnCellEndEdit clears it again.
    ''' </summary>
    Private WithEvents _EditingControl As Control

    Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
        MyBase.OnEditingControlShowing(e)

        If m_EvrovanDGVNoCellMoveInEditModeOnEnter Then
            'Handle the editcontrol showing event to catch the control that is hosted .
            'In this case the event is subscribed by the grid itself .

            _EditingControl = e.Control 'Save control in a variable
        End If
    End Sub

    Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
        If m_EvrovanDGVNoCellMoveInEditModeOnEnter Then
            _EditingControl = Nothing
        End If

        MyBase.OnCellEndEdit(e)
    End Sub

    ''' <summary>
    ''' With the option on, Enter never reaches the base grid's key handling, so the grid itself
    ''' does not move to the next row. While an editor is open, Shift+Enter is queued through
    ''' SendKeys and the key press is left unsuppressed for the editor.
    ''' </summary>
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        If m_EvrovanDGVNoCellMoveInEditModeOnEnter AndAlso e.KeyCode = Keys.Enter Then
            'Control is the hosted control -
            'Since move in grid is confed off just move selection in
            'grid if no editor control is active .

            If _EditingControl IsNot Nothing Then
                System.Windows.Forms.SendKeys.Send("+{ENTER}") 'Send SHIFT+ENTER ;Both DataGridView and EditBox move up
                '  handles the KeyDown event of the editbox instead of grid , hence set this to false so that EditBox gets the KeyDown to process.
                e.SuppressKeyPress = False
            End If
            Return False
        Else
            Return MyBase.ProcessDataGridViewKey(e)
        End If
    End Function

#End Region

#Region "MCComboBox"

#Region " ...SetColumnMCComboBox "
    ''' <summary>
    ''' MultiColumnComboBox vorbereiten -
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history>
    Public Sub SetColumnMCComboBox(ByVal ColumnName As String,
                                   ByVal Editable As Boolean,
                                   ByVal dtRowValues As DataTable,
                                   ByVal DisplayValueMember As String
                                   )

        ' Passes -1 and Nothing, which the full overload treats as "leave drop-down widths
        ' unchanged".
        SetColumnMCComboBox(ColumnName,
                            Editable,
                            dtRowValues,
                            DisplayValueMember,
                            -1, Nothing
                            )
    End Sub

    ''' <summary>
    ''' Sets up a DataGridViewMultiColumnComboColumn. It registers the column in MCComboBoxesCols,
    ''' fills its items with one generated object per table row (skipping rows whose values match an
    ''' existing item) and uses DisplayValueMember as both display and value member. Other column
    ''' types are left alone.
    ''' </summary>
    Public Sub SetColumnMCComboBox(ByVal ColumnName As String,
                                   ByVal Editable As Boolean,
                                   ByVal dtRowValues As DataTable,
                                   ByVal DisplayValueMember As String,
                                   ByVal DropDownWidth As Integer,
                                   ByVal DropDownColumnsWidth() As Integer
                                   )
        Dim MCComboCol As DataGridViewMultiColumnComboColumn = TryCast(Columns(ColumnName), DataGridViewMultiColumnComboColumn)

        If MCComboCol IsNot Nothing Then
            Dim DataType As Type = ObjectGenerator.GenerateType(dtRowValues)

            ' If the column already has items, the type registered first for this column is
            ' reused, so new and existing items stay of one type for reflection and comparison.
            If MCComboCol.Items.Count > 0 Then
                Dim cb As EvrovanDGVMCComboBoxCol = GetMCComboBox(ColumnName)
                DataType = cb.Type
            Else
                DataType = ObjectGenerator.GenerateType(dtRowValues)
            End If

            Dim c As New EvrovanDGVMCComboBoxCol

            c.ColumnName = ColumnName
            c.Type = DataType
            c.DisplayMember = DisplayValueMember
            c.Editable = Editable
            c.ItemDictionary = New SortedList(Of String, Boolean)

            MCComboBoxesCols.Add(c)

            ' Add new object instance to column -
            For Each Row As DataRow In dtRowValues.Rows
                Dim col As Object = ObjectGenerator.GenerateObjectInctance(DataType, Row)
                If Not IsElementInMCComboCol(MCComboCol, col) Then
                    MCComboCol.Items.Add(col)
                End If
            Next

            ' DisplayMember 
            MCComboCol.DisplayMember = DisplayValueMember

            ' ValueMember - zum Sortieren
            MCComboCol.ValueMember = DisplayValueMember

            ' DisplayStyle Combobox/Combolink
            MCComboCol.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox

            ' DropDownWidth setzen
            If DropDownWidth <> -1 Then MCComboCol.DropDownWidth = DropDownWidth

            ' DropDownWidthStyles setzen
            If DropDownColumnsWidth IsNot Nothing Then MCComboCol.DropDownColumnsWidth = DropDownColumnsWidth

        End If

    End Sub

    ''' <summary>
    ''' Same set-up as SetColumnMCComboBox for an evrovanGridViewLinkedCellComboColumn, without
    ''' per-column drop-down widths.
    ''' </summary>
    Public Sub SetColumnLinkedCellCombo(ByVal ColumnName As String,
                       ByVal Editable As Boolean,
                       ByVal dtRowValues As DataTable,
                       ByVal DisplayValueMember As String,
                       ByVal DropDownWidth As Integer)
        Dim LinkedComboCol As evrovanGridViewLinkedCellComboColumn = TryCast(Columns(ColumnName), evrovanGridViewLinkedCellComboColumn)

        If LinkedComboCol IsNot Nothing Then
            Dim DataType As Type = ObjectGenerator.GenerateType(dtRowValues)

            If LinkedComboCol.Items.Count > 0 Then
                Dim cb As EvrovanDGVMCComboBoxCol = GetMCComboBox(ColumnName)
                DataType = cb.Type
            Else
                DataType = ObjectGenerator.GenerateType(dtRowValues)
            End If

            Dim c As New EvrovanDGVMCComboBoxCol

            c.ColumnName = ColumnName
            c.Type = DataType
            c.DisplayMember = DisplayValueMember
            c.Editable = Editable
            c.ItemDictionary = New SortedList(Of String, Boolean)

            MCComboBoxesCols.Add(c)

            ' Add new object instance to column -
            For Each Row As DataRow In dtRowValues.Rows
                Dim col As Object = ObjectGenerator.GenerateObjectInctance(DataType, Row)
                If Not IsElementInMCComboCol(LinkedComboCol, col) Then
                    LinkedComboCol.Items.Add(col)
                End If
            Next

            ' DisplayMember 
            LinkedComboCol.DisplayMember = DisplayValueMember

            ' ValueMember - zum Sortieren
            LinkedComboCol.ValueMember = DisplayValueMember

            ' DisplayStyle Combobox/Combolink
            LinkedComboCol.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox

            ' DropDownWidth setzen
            If DropDownWidth <> -1 Then LinkedComboCol.DropDownWidth = DropDownWidth

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Returns the first registered entry for the column. Because the entry is a structure, Return
    ''' Nothing gives a default instance whose ColumnName, Type and DisplayMember are all Nothing.
    ''' </summary>
    Protected Friend Function GetMCComboBox(ByVal ColumnName As String) As EvrovanDGVMCComboBoxCol

        For Each cb In MCComboBoxesCols
            If cb.ColumnName = ColumnName Then
                Return cb
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Compares by values through ObjectGenerator.HaveObjectsSameValues, so a generated object
    ''' equal in content to an existing item counts as present.
    ''' </summary>
    Protected Function IsElementInMCComboCol(ByVal mcComboCol As DataGridViewMultiColumnComboColumn, ByVal item As Object) As Boolean
        For Each existingItem In mcComboCol.Items
            If ObjectGenerator.HaveObjectsSameValues(existingItem, item) Then Return True
        Next

        Return False
    End Function

    Protected Function IsMCComboColumn(ByVal ColumnName As String) As Boolean
        For Each cb In MCComboBoxesCols
            If cb.ColumnName = ColumnName Then Return True
        Next

        Return False
    End Function

#Region " ...IsMCComboColumnEditable "
    ''' <summary>
    ''' Only the first entry for the column decides; an entry that is not editable ends the search
    ''' with False.
    ''' </summary>
    Private Function IsMCComboColumnEditable(ByVal ColumnName As String) As Boolean

        For Each cb In MCComboBoxesCols
            If cb.ColumnName = ColumnName Then

                If cb.Editable = True Then
                    Return True
                Else
                    Exit For
                End If

            End If
        Next

        Return False
    End Function
#End Region

#Region " ...MCComboBox_DisableItemUpdateOnRowAdded "
    ''' <summary>
    ''' An empty ColumnName in Get asks whether any registered column has the flag set. An unknown
    ''' name falls through and returns False.
    ''' </summary>
    Property MCComboBox_DisableItemUpdateOnRowAdded(ByVal ColumnName As String) As Boolean
        Get
            If ColumnName = "" Then
                For Each cb In MCComboBoxesCols
                    If cb.DontCheckItemsOnRowAdded = True Then
                        Return True
                    End If
                Next
                Return False
            Else
                For Each cb In MCComboBoxesCols
                    If cb.ColumnName = ColumnName Then

                        Return cb.DontCheckItemsOnRowAdded

                    End If
                Next
            End If

        End Get
        Set(value As Boolean)
            If MCComboBoxesCols.Count > 0 Then
                For i As Integer = 0 To MCComboBoxesCols.Count - 1
                    ' Entries are structures, so the changed copy replaces the original by removal
                    ' and re-adding. This moves the entry to the end of the list and changes which
                    ' entry is first for its column.
                    If MCComboBoxesCols(i).ColumnName = ColumnName Then
                        Dim c As EvrovanDGVMCComboBoxCol
                        c = MCComboBoxesCols(i)
                        MCComboBoxesCols.Remove(c)
                        c.DontCheckItemsOnRowAdded = value
                        MCComboBoxesCols.Add(c)
                        Exit Property
                    End If
                Next
            End If
        End Set
    End Property
#End Region

#Region " ...GetItemToMCComboColumn "

    ''' <summary>
    ''' Aktuelles Item der ComboBox holen
    ''' </summary>
    ''' <param name="ColumnName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetItemToMCComboColumn(ByVal ColumnName As String) As EvrovanDGVMCComboBoxCol

        For Each cb In MCComboBoxesCols
            If cb.ColumnName = ColumnName Then
                Return cb
            End If
        Next

        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' ArgumentOutOfRangeException from the base mouse handling is written to the debug output
    ''' instead of escaping; other exceptions pass through.
    ''' </summary>
    Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
        Try
            MyBase.OnCellMouseDown(e)

        Catch AorEx As ArgumentOutOfRangeException
            Debug.Print("ArgumentOutOfRangeException OnCellMouseDown: Fehler von MCComboColumn beim Rumklicken => Bug im DataGridView")

        End Try
    End Sub

    ''' <summary>
    ''' When the base call throws ArgumentOutOfRangeException, the function falls through and
    ''' returns False, meaning the key was not handled here.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        Try
            Return MyBase.ProcessKeyPreview(m)

        Catch AorEx As ArgumentOutOfRangeException
            Debug.Print("ArgumentOutOfRangeException ProcessKeyPreview: Fehler von MCComboColumn beim Rumklicken => Bug im DataGridView")

        End Try
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        Try
            MyBase.OnKeyDown(e)

        Catch AorEx As ArgumentOutOfRangeException
            Debug.Print("ArgumentOutOfRangeException OnKeyDown: Fehler von MCComboColumn beim Rumklicken => Bug im DataGridView")

        End Try
    End Sub

    Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
        Try
            MyBase.OnValidating(e)

        Catch AorEx As ArgumentOutOfRangeException
            Debug.Print("ArgumentOutOfRangeException OnValidating: Fehler von MCComboColumn beim Rumklicken => Bug im DataGridView")

        End Try
    End Sub

#End Region

#Region " ...Public Property (EvrovanDGVButton()) "


    Public Property EvrovanDGVSaveOption() As EvrovanDataGridViewSaveOption
        Get
            EvrovanDGVSaveOption = m_EvrovanDGVSaveOption
        End Get
        Set(ByVal Value As EvrovanDataGridViewSaveOption)
            m_EvrovanDGVSaveOption = Value
        End Set
    End Property

    Public Property EvrovanDGVRegistryKey() As String
        Get
            Return m_EvrovanDGVRegistryKey
        End Get
        Set(ByVal Value As String)
            m_EvrovanDGVRegistryKey = Value
        End Set
    End Property

    Public Property EvrovanDGVColsNotInvisible() As String()
        Get
            Return m_EvrovanDGVColsNotInvisible
        End Get
        Set(ByVal Value As String())
            m_EvrovanDGVColsNotInvisible = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")> _
    Public Property EvrovanDGVShowColumnsMenue() As Boolean
        Get
            EvrovanDGVShowColumnsMenue = m_EvrovanDGVShowColumnsMenue
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVShowColumnsMenue = Value
        End Set
    End Property

    ''' <summary>
    ''' Content serialization makes the designer write out the items of the collection rather than
    ''' the collection reference, which is how default columns come to exist at runtime.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public Property EvrovanDGVDefaultColumns() As EvrovanDataGridViewDefaultColumnCollection
        Get
            Return m_EvrovanDGVDefaultColumns
        End Get
        Set(ByVal HEvrovan As EvrovanDataGridViewDefaultColumnCollection)
            m_EvrovanDGVDefaultColumns = HEvrovan
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")>
    Public Property EvrovanDGVEnableFilter() As Boolean
        Get
            EvrovanDGVEnableFilter = m_EvrovanDGVAllowFilter
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVAllowFilter = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid; exposes the same collection GenerateSqlFilter fills, so
    ''' replacing it replaces all active filters.
    ''' </summary>
    <Browsable(False)>
    Public Property EvrovanCurrentColumnFilter As EvrovanDataGridSqlFilterCollection
        Get
            Return m_CurrentColumnFilter
        End Get
        Set(value As EvrovanDataGridSqlFilterCollection)
            m_CurrentColumnFilter = value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")>
    Public Property EvrovanDGVEnableFilterOwnData() As Boolean
        Get
            EvrovanDGVEnableFilterOwnData = m_EvrovanDGVAllowOwnDataFilter
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVAllowOwnDataFilter = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")>
    Public Property EvrovanDGVStyle() As Boolean
        Get
            EvrovanDGVStyle = m_EvrovanDGVStyle
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVStyle = Value
        End Set
    End Property

    <Browsable(False)> _
    Public Property EvrovanDGVEditColumns() As String()
        Get
            Return m_EvrovanDGVEditColumns
        End Get
        Set(ByVal Value As String())
            m_EvrovanDGVEditColumns = Value
            ' Sets every column read-only, then makes each listed column editable again. The first
            ' unknown name throws, and the names after it are not processed. Columns added later
            ' do not get this treatment.
            If Not m_EvrovanDGVEditColumns Is Nothing AndAlso m_EvrovanDGVEditColumns.Count > 0 Then
                SetColumnsReadOnly()
                Try
                    For Each item As String In m_EvrovanDGVEditColumns
                        Columns(item).ReadOnly = False
                    Next
                Catch ex As Exception
                    Debug.Print("#EvrovanDataGridView.EvrovanDGVEditColumns# " & ex.Message)
                End Try
            End If
        End Set
    End Property

    Public Property EvrovanHorizontalScrollBar As System.Windows.Forms.HScrollBar
        Get
            Return m_EvrovanHorizontScrollBar
        End Get
        Set(value As System.Windows.Forms.HScrollBar)
            m_EvrovanHorizontScrollBar = value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")> _
    Public Property EvrovanDGVMoveNextFirstCellOnEnter() As Boolean
        Get
            Return m_EvrovanDGVMoveNextFirstCellOnEnter
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVMoveNextFirstCellOnEnter = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")>
    Public Property EvrovanDGVNoCellMoveInEditModeOnEnter() As Boolean
        Get
            Return m_EvrovanDGVNoCellMoveInEditModeOnEnter
        End Get
        Set(ByVal Value As Boolean)
            m_EvrovanDGVNoCellMoveInEditModeOnEnter = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")>
    Public Property EvrovanAllowUsersToSortColumns() As Boolean
        Get
            Return m_EvrovanAllowUsersToSortColumns
        End Get
        Set(ByVal value As Boolean)
            m_EvrovanAllowUsersToSortColumns = value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")>
    Public Property EvrovanEnableSystemContextMenu As Boolean
        Get
            Return m_EvrovanEnableSystemContextMenu
        End Get
        Set(value As Boolean)
            m_EvrovanEnableSystemContextMenu = value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")>
    Public Property EvrovanDGVByteArrayFelderVisible As Boolean
        Get
            Return _EvrovanDGVByteArrayFelderVisible
        End Get
        Set(value As Boolean)
            _EvrovanDGVByteArrayFelderVisible = value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "False")>
    Public Property EvrovanDGVFlackerfreiZeichnen As Boolean
        Get
            Return _EvrovanDGVFlackerfreiZeichnen
        End Get
        Set(value As Boolean)
            _EvrovanDGVFlackerfreiZeichnen = value
        End Set
    End Property

#End Region

#Region " ...popUp_SetColVisible_Click "

    ''' <summary>
    ''' Toggles the visibility of the column named by the clicked item's Tag. Showing is always
    ''' allowed, and hiding only while more than one column is visible; with one visible column,
    ''' clicking it does nothing. A change saves the layout, then raises
    ''' EvrovanColumnVisibleChanged.
    ''' </summary>
    Protected Sub popUp_SetColVisible_Click(ByVal sender As Object, ByVal e As EventArgs)

        With CType(sender, ToolStripItem)

            If CBool(IIf(CType(Columns.Item(.Tag).Visible, Boolean), False, True)) OrElse GetNumberOfVisibleColumns() > 1 Then

                Columns.Item(.Tag).Visible = IIf(CType(Columns.Item(.Tag).Visible, Boolean), False, True)

                ' Save Options -
                SaveOptions()

                ' Raise Event -
                RaiseEvent EvrovanColumnVisibleChanged(Me, EventArgs.Empty)

            End If
        End With

    End Sub

#End Region

#Region " ...popUp_TabellenLayoutZurück_GrdBuchungen_Click "

    ''' <summary>
    ''' Resetting is left to EvrovanDataGridViewResetButton.ResetDataGridViewColumnsLayout with this
    ''' grid.
    ''' </summary>
    Protected Sub popUp_TabellenLayoutZurück_GrdBuchungen_Click(ByVal sender As Object, ByVal e As EventArgs)
        EvrovanDataGridViewResetButton.ResetDataGridViewColumnsLayout(Me)
    End Sub

#End Region

#Region " ...Sorted "

    ''' <summary>
    ''' Records the column the user sorted by and saves it through SaveOrder; any error, such as a
    ''' missing SortedColumn, is ignored.
    ''' </summary>
    Private Sub EvrovanDataGridView_Sorted(sender As Object, e As System.EventArgs) Handles Me.Sorted

        Try
            m_strAktSortField = SortedColumn.Name
            m_typAktSortOrder = CType(SortedColumn.SortMode, Integer)

            SaveOrder()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " ...Resize "

    Private Sub EvrovanDataGridView_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Runs only when a filter collection exists and the handler is not already inside its own
        ' resize.
        If Not CBool(IsNothing(m_objFilterCol) Or m_blnBeiResize) Then

            If CBool(m_objFilterCol.Item(1).visible) Then
                ' The guard stays set while Top and Height change, because those assignments raise
                ' Resize again.
                m_blnBeiResize = True
                Me.Top = Me.Top + m_objFilterCol.Item(1).height
                Me.Height = Me.Height - m_objFilterCol.Item(1).height
                m_blnBeiResize = False
            End If
        End If
    End Sub

#End Region

#Region " ...KeyDown "

    ''' <summary>
    ''' Alt+Down or Alt+Up opens the drop-down of the current column's header, but only when that
    ''' header cell is an EvrovanDataGridFilterFeld; the key is then marked handled.
    ''' </summary>
    Private Sub EvrovanDataGridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt Then
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                Dim f As EvrovanDataGridFilterFeld = TryCast(CurrentCell.OwningColumn.HeaderCell, EvrovanDataGridFilterFeld)
                If Not f Is Nothing Then
                    f.ShowDropDownList()
                    e.Handled = True
                End If
            End If
        End If
    End Sub

#End Region

#Region "Klasse SykadgvColumnSaveOption"
    ''' <summary>
    ''' One parsed layout entry ("name;displayIndex;visible;width") from the stored string, used
    ''' only inside LoadOptions.
    ''' </summary>
    Private Class EvrovanDGVColumnSaveOption
        Private _ColumnName As String
        Private _DisplayIndex As Integer
        Private _Visible As Boolean
        Private _ColumnWidth As Integer

        Public Property ColumnName As String
            Get
                Return _ColumnName
            End Get
            Set(value As String)
                _ColumnName = value
            End Set
        End Property

        Public Property DisplayIndex As Integer
            Get
                Return _DisplayIndex
            End Get
            Set(value As Integer)
                _DisplayIndex = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
            End Set
        End Property

        Public Property ColumnWidth As Integer
            Get
                Return _ColumnWidth
            End Get
            Set(value As Integer)
                _ColumnWidth = value
            End Set
        End Property

        Public Sub New(nColumnName As String, nDisplayIndex As Integer, nVisible As Boolean, nColumnWidht As Integer)
            Me.ColumnName = nColumnName
            Me.DisplayIndex = nDisplayIndex
            Me.Visible = nVisible
            Me.ColumnWidth = nColumnWidht

        End Sub

        ''' <summary>
        ''' Orders layout entries by ascending DisplayIndex for LoadOptions; for example entries
        ''' with indexes 2, 0, 1 come out as 0, 1, 2.
        ''' </summary>
        Public Class EvrovanDGVDisplayIndexComparer
            Implements IComparer

            Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                Dim xItem As EvrovanDataGridView.EvrovanDGVColumnSaveOption, yItem As EvrovanDataGridView.EvrovanDGVColumnSaveOption

                xItem = TryCast(x, EvrovanDataGridView.EvrovanDGVColumnSaveOption)
                yItem = TryCast(y, EvrovanDataGridView.EvrovanDGVColumnSaveOption)

                If Not xItem Is Nothing And Not yItem Is Nothing Then
                    Return (CType(xItem.DisplayIndex, IComparable)).CompareTo(yItem.DisplayIndex)
                End If
            End Function

        End Class
    End Class
#End Region

    ''' <summary>
    ''' Designer for the grid: adds three verbs to the design surface that set groups of properties
    ''' in one step.
    ''' </summary>
    Friend Class MyTypeDesigner
        Inherits System.Windows.Forms.Design.ControlDesigner

        Private verbCol As DesignerVerbCollection

        ''' <summary>
        ''' Sets properties through TypeDescriptor rather than directly, so the designer registers
        ''' each change and writes it into the form's code.
        ''' </summary>
        Private Sub OnStandardoption(ByVal sender As Object, ByVal e As System.EventArgs)
            TypeDescriptor.GetProperties(Control)("AllowUserToAddRows").SetValue(Control, False)
            TypeDescriptor.GetProperties(Control)("AllowUserToDeleteRows").SetValue(Control, False)
            TypeDescriptor.GetProperties(Control)("AllowUserToResizeRows").SetValue(Control, False)
            TypeDescriptor.GetProperties(Control)("ColumnHeadersHeightSizeMode").SetValue(Control, DataGridViewColumnHeadersHeightSizeMode.DisableResizing)
            TypeDescriptor.GetProperties(Control)("EditMode").SetValue(Control, DataGridViewEditMode.EditProgrammatically)
            TypeDescriptor.GetProperties(Control)("SelectionMode").SetValue(Control, DataGridViewSelectionMode.FullRowSelect)
            TypeDescriptor.GetProperties(Control)("RowHeadersVisible").SetValue(Control, False)
            TypeDescriptor.GetProperties(Control)("EvrovanDGVStyle").SetValue(Control, True)
            TypeDescriptor.GetProperties(Control)("ShowCellToolTips").SetValue(Control, False)
        End Sub

        ''' <summary>
        ''' Switches columns to auto-size by content and turns layout persistence off.
        ''' </summary>
        Private Sub OnAutoSizeColumns(ByVal sender As Object, ByVal e As System.EventArgs)
            TypeDescriptor.GetProperties(Control)("AutoSizeColumnsMode").SetValue(Control, DataGridViewAutoSizeColumnsMode.AllCells)
            TypeDescriptor.GetProperties(Control)("EvrovanDGVSaveOption").SetValue(Control, EvrovanDataGridViewSaveOption.SaveNone)
        End Sub

        ''' <summary>
        ''' Fixes column widths, lets users resize columns and turns on full persistence. The
        ''' registry key becomes form name, "_" and control name, for example "FrmKunden_dgvListe",
        ''' which keeps keys of grids on different forms apart.
        ''' </summary>
        Private Sub OnUserColumns(ByVal sender As Object, ByVal e As System.EventArgs)
            TypeDescriptor.GetProperties(Control)("AutoSizeColumnsMode").SetValue(Control, DataGridViewAutoSizeColumnsMode.None)
            TypeDescriptor.GetProperties(Control)("AllowUserToResizeColumns").SetValue(Control, True)
            TypeDescriptor.GetProperties(Control)("EvrovanDGVRegistryKey").SetValue(Control, CType(Me.Component, EvrovanDataGridView).FindForm.Name & "_" & CType(Me.Component, EvrovanDataGridView).Name)
            TypeDescriptor.GetProperties(Control)("EvrovanDGVSaveOption").SetValue(Control, EvrovanDataGridViewSaveOption.SaveAll)
        End Sub

        Public Overrides ReadOnly Property Verbs() As DesignerVerbCollection
            Get
                ' The verb collection is built once on first access and reused afterwards.
                If verbCol Is Nothing Then
                    verbCol = New DesignerVerbCollection
                    verbCol.Add(New DesignerVerb("Evrovan Standardoptionen setzen", New EventHandler(AddressOf Me.OnStandardoption)))
                    verbCol.Add(New DesignerVerb("Evrovan AutoSizeColumns setzen ", New EventHandler(AddressOf Me.OnAutoSizeColumns)))
                    verbCol.Add(New DesignerVerb("Evrovan UserColumns setzen ", New EventHandler(AddressOf Me.OnUserColumns)))

                End If
                Return verbCol
            End Get
        End Property

        Protected Overrides Sub PreFilterProperties(ByVal properties As System.Collections.IDictionary)
            MyBase.PreFilterProperties(properties)
        End Sub

        Public Overrides Sub OnSetComponentDefaults()

        End Sub


    End Class

End Class
