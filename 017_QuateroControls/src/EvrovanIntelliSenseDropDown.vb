' Builds and runs the dropdown part of the IntelliSense text box, with one tab page and one
' DataGridView for each IntelliSenseTab entry. The pages, the grids and EvrovanIntelliSenseTabs
' all share the same index. LoadTabs creates the pages and grids once, guarded by _Verarbeitet,
' and on every call asks the parent text box for data for any tab whose DataSource is Nothing.
' FilterCurrentTabGrid filters the selected grid on its first column and opens or closes the
' dropdown depending on whether any rows remain. Enter, a double click or the public
' PushSelectedText writes the selected row back to the parent and closes the dropdown, and the
' selected tab index is kept across openings and reported through an optional callback.
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports System.Data
Imports System.Windows.Forms.DataGridView

''' <summary>
''' Aussehen und Funktionalität der Dropdown-Liste
''' </summary>
Partial Public Class EvrovanIntelliSenseDropDown

#Region "Class Members"

    ''' <summary>
    ''' je eine TabPage darf nur eine rein laden, d.h. ein DataTable kann orer DataGridView können verschiedene TabPages zugewiesen werden.
    ''' </summary>
    Public Class IntelliSenseTab
        ''' <summary>
        ''' One entry per tab, in list order. The position in EvrovanIntelliSenseTabs is the same
        ''' index used for the tab page and for the grid in EvrovanIntelliSenseGrids.
        ''' </summary>
        Public Sub New()
            ' Default caption until the caller sets Text; LoadTabs copies Text to the page
            ' caption.
            Me.Text = "Tab Page x"
        End Sub
        Public Property Text() As String
        ''' <summary>
        ''' A table set here is bound when the grid is created; while it is Nothing, LoadTabs asks
        ''' the parent text box for a table on each call.
        ''' </summary>
        Public Property DataSource() As DataTable
        ''' <summary>
        ''' When False, FilterCurrentTabGrid leaves this tab's grid unfiltered and does not open or
        ''' close the dropdown.
        ''' </summary>
        Public Property FilterSourceOnTextChanged() As Boolean
    End Class

    ''' <summary>
    ''' Datendefinition für die gewünschten Tabs
    ''' </summary>
    Public Property EvrovanIntelliSenseTabs As List(Of IntelliSenseTab) = New List(Of IntelliSenseTab)
    ''' <summary>
    ''' erstellte Grids, die später je Tab gesetzt werden: wenn bereits vorhanden, wird keine neue Datengrid-Instanz erstellt, sondern die bereits vorhandene gefüllt
    ''' </summary>
    Public Property EvrovanIntelliSenseGrids As List(Of DataGridView) = New List(Of DataGridView)
    ''' <summary>
    ''' IntelliSense-DropDown ist hier integriert
    ''' </summary>
    Public Property EvrovanParentTextBox As EvrovanIntelliSenseTextBox
    ''' <summary>
    ''' das Property gibt den Index des zuletzt aktiven Tabs zurück, um beim nächsten Öffnen des Dropdowns den richtigen Default zu haben.
    ''' </summary>
    Public Property EvrovanSelectedTabIndex As Integer = 0
    ''' <summary>
    ''' Set at the end of the first LoadTabs call, so later calls reuse the existing pages and grids
    ''' instead of adding new ones.
    ''' </summary>
    Dim _Verarbeitet As Boolean = False
#End Region

#Region "Public Form Functions"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Needs EvrovanParentTextBox set whenever a tab has no DataSource. Example with three tabs on
    ''' the first call: an existing first page of ctlIntelliTabs is reused for tab 0, pages for tabs
    ''' 1 and 2 are added, and grids 0 to 2 are appended to EvrovanIntelliSenseGrids in that order.
    ''' </summary>
    Public Sub LoadTabs()
        ' Register-Tabs laden
        Dim n As Integer = 0
        ' b marks the first tab, which takes over a page already present in the control so that no
        ' extra empty page remains.
        Dim b As Boolean = True
        For Each _tab As IntelliSenseTab In EvrovanIntelliSenseTabs
            If Not _Verarbeitet Then
                Dim _page As TabPage
                If b Then
                    If ctlIntelliTabs.TabPages.Count > 0 Then
                        _page = ctlIntelliTabs.TabPages(0)
                    Else
                        _page = New TabPage
                        ctlIntelliTabs.TabPages.Add(_page)
                    End If
                    b = False
                Else
                    _page = New TabPage
                    ctlIntelliTabs.TabPages.Add(_page)
                End If
                _page.BackColor = Color.White
                _page.Margin = New Padding(0)
                _page.Padding = New Padding(0, 0, 0, 3)
                _page.Text = _tab.Text
                ' The Tag links the page back to its tab definition, and FilterCurrentTabGrid
                ' reads FilterSourceOnTextChanged from it.
                _page.Tag = _tab
                Dim tgrid As New DataGridView
                tgrid.AllowUserToAddRows = False
                tgrid.AllowUserToResizeRows = False
                tgrid.RowHeadersVisible = False
                tgrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                tgrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
                tgrid.MultiSelect = False
                tgrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Cells change only from code, so Enter and double clicks select a row instead of
                ' starting an edit.
                tgrid.EditMode = DataGridViewEditMode.EditProgrammatically
                tgrid.Dock = DockStyle.Fill
                tgrid.Margin = New Padding(0)
                tgrid.BorderStyle = System.Windows.Forms.BorderStyle.None
                tgrid.BackgroundColor = Color.White
                tgrid.AutoGenerateColumns = True
                If _tab.DataSource IsNot Nothing Then
                    ' MoveSelectedRow and FilterCurrentTabGrid both stop unless the grid's
                    ' DataSource is a BindingSource, so tables are always bound through one.
                    Dim bs2 As New BindingSource
                    bs2.DataSource = _tab.DataSource
                    tgrid.DataSource = bs2
                End If
                AddHandler tgrid.KeyDown, AddressOf TGrid_KeyDown
                AddHandler tgrid.DoubleClick, AddressOf TGrid_DoubleClick
                AddHandler tgrid.DataError, AddressOf TGrid_DataError
                _page.Controls.Add(tgrid)
                EvrovanIntelliSenseGrids.Add(tgrid)
            End If
            If _tab.DataSource Is Nothing Then
                'ggf. Datenquellen laden
                Dim _table As DataTable = Nothing
                ' If the parent supplies a table in _table, it is bound to grid n; otherwise the
                ' grid stays empty until the next call.
                EvrovanParentTextBox.DataSourceNeeded(n, _table)
                If _table IsNot Nothing Then
                    Dim _Grid As DataGridView = Me.EvrovanIntelliSenseGrids(n)
                    Dim _bs As New BindingSource
                    _bs.DataSource = _table
                    _Grid.DataSource = Nothing
                    _Grid.DataSource = _bs
                End If
            End If
            n = n + 1
        Next
        ' Restores the tab used last only if it exists; for example, index 2 needs at least 3
        ' pages, otherwise the current selection stays.
        If ctlIntelliTabs.TabCount >= Me.EvrovanSelectedTabIndex + 1 Then
            If ctlIntelliTabs.SelectedIndex <> Me.EvrovanSelectedTabIndex Then
                ctlIntelliTabs.SelectedIndex = Me.EvrovanSelectedTabIndex
            End If
        End If
        _Verarbeitet = True
    End Sub

    Public Enum SelectedRowMoveOption
        Up
        Down
    End Enum

    ''' <summary>
    ''' Focuses the selected tab's grid and moves its current row one step. The move happens only
    ''' when the grid did not yet have focus; while it has focus, the call does nothing.
    ''' </summary>
    Public Sub MoveSelectedRow(ByVal MoveOption As SelectedRowMoveOption)
        Debug.Print("MoveSelectedRow.TabSelectedIndex: " & ctlIntelliTabs.SelectedIndex)
        If Me.EvrovanIntelliSenseGrids.Count >= ctlIntelliTabs.SelectedIndex + 1 Then
            Dim _Grid As DataGridView = Me.EvrovanIntelliSenseGrids(ctlIntelliTabs.SelectedIndex)
            If Not _Grid.Focused Then
                _Grid.Focus()
                Debug.Print("MoveSelectedRow.Focus()")
                Dim _bs As BindingSource = TryCast(_Grid.DataSource, BindingSource)
                If _bs Is Nothing Then Exit Sub
                If MoveOption = SelectedRowMoveOption.Up Then
                    ' At either end of the list the BindingSource keeps its position, so moving
                    ' past the first or last row has no effect.
                    _bs.MovePrevious()
                ElseIf MoveOption = SelectedRowMoveOption.Down Then
                    _bs.MoveNext()
                End If
            End If
        End If
    End Sub

#End Region

#Region "DataGridView Control Events"

    ''' <summary>
    ''' Verarbeitung einiger Tastendrücke
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Marking the key handled stops the grid from moving to the next row on Enter before the
        ' selection is read.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            PushSelectedText(sender)
        End If
    End Sub

    ''' <summary>
    ''' wird noch per EventHandler eingehängt
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        PushSelectedText(sender)
    End Sub

    ''' <summary>
    ''' irgendein Fehler bei der Datenfeststellung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TGrid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        If e.Exception IsNot Nothing Then
            Debug.Print("EvrovanIntelliSenseDropDown.DataError: " & e.Exception.Message)
        End If
        ' The message goes only to the debug output, and the failed grid operation is cancelled.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Fokus geht verloren (z.B. auf Parent TextBox), also nicht Dropdown
    ''' </summary>
    ''' <remarks></remarks>
    Public Overloads Sub PushSelectedText()
        ' Nothing happens while no tab is selected or before LoadTabs has built the grids.
        If ctlIntelliTabs().SelectedIndex >= 0 AndAlso Me.EvrovanIntelliSenseGrids.Count >= ctlIntelliTabs.SelectedIndex + 1 Then
            Dim _Grid As DataGridView = Me.EvrovanIntelliSenseGrids(ctlIntelliTabs.SelectedIndex)
            Me.PushSelectedText(_Grid)
        End If
    End Sub
    ''' <summary>
    ''' Pushes the selected text back to the TextBox value
    ''' </summary>
    ''' <remarks></remarks>
    Private Overloads Sub PushSelectedText(ByVal sender As Object)
        ' Only a DataGridView sender is handled, so the event handlers and the public overload
        ' share this path.
        Dim _Grid As DataGridView = TryCast(sender, DataGridView)
        If _Grid Is Nothing Then Exit Sub
        Dim _Text As String
        ' Nothing is pushed when no row is selected, for example in an empty or fully filtered
        ' grid.
        If _Grid.SelectedRows.Count > 0 AndAlso _Grid.SelectedRows(0).Cells.Count > 0 Then
            ' The first column supplies the text for the parent box, the same column
            ' FilterCurrentTabGrid matches against.
            _Text = UtilString.NZ(_Grid.SelectedRows(0).Cells(0).Value)
            If EvrovanParentTextBox IsNot Nothing Then
                ' All cells of the row go to the parent in column order, so it can use values
                ' beyond the displayed text.
                Dim values As List(Of Object) = New List(Of Object)
                values.Clear()
                For Each _cell As DataGridViewCell In _Grid.SelectedRows(0).Cells
                    values.Add(_cell.Value)
                Next
                ' Text is set first so that the parent already holds the chosen value when
                ' TextFromDropDownChanged and CloseDropDown run.
                EvrovanParentTextBox.Text = _Text
                EvrovanParentTextBox.TextFromDropDownChanged(_Text, values)
                EvrovanParentTextBox.CloseDropDown()
            End If
        End If
    End Sub

#End Region

    Private Sub ctlIntelliTabs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlIntelliTabs.SelectedIndexChanged
        Debug.Print("ctlIntelliTabs_SelectedIndexChanged.TabSelectedIndex: " & ctlIntelliTabs.SelectedIndex)
        ' Remembered so that the next LoadTabs reopens on this tab.
        Me.EvrovanSelectedTabIndex = Me.ctlIntelliTabs.SelectedIndex
        ' Focusing the new tab's grid lets Enter act on it at once.
        If Me.EvrovanIntelliSenseGrids.Count >= ctlIntelliTabs.SelectedIndex + 1 Then
            Me.EvrovanIntelliSenseGrids(ctlIntelliTabs.SelectedIndex).Focus()
        End If
        If _SelectedTabIndexChangedCallback IsNot Nothing Then
            _SelectedTabIndexChangedCallback.Invoke(ctlIntelliTabs.SelectedIndex)
        End If
    End Sub
    ''' <summary>
    ''' Backing field for EvrovanSelectedTabIndexChangedCallback; it is invoked with the new index
    ''' on each tab change when it is set.
    ''' </summary>
    Private _SelectedTabIndexChangedCallback As DelSelectedTabIndexChanged
    Public Property EvrovanSelectedTabIndexChangedCallback As DelSelectedTabIndexChanged
        Get
            Return _SelectedTabIndexChangedCallback
        End Get
        Set(value As DelSelectedTabIndexChanged)
            _SelectedTabIndexChangedCallback = value
        End Set
    End Property
    Public Delegate Sub DelSelectedTabIndexChanged(CurrentSelectedTabIndex As Integer)

    ''' <summary>
    ''' Applies a prefix filter to the selected tab's grid, then opens the dropdown if rows remain
    ''' or closes it if none do.
    ''' </summary>
    Public Sub FilterCurrentTabGrid(ByVal FilterText As String)
        Dim _Page As TabPage = ctlIntelliTabs.SelectedTab
        If _Page Is Nothing Then Exit Sub
        Dim _Tab As IntelliSenseTab = TryCast(_Page.Tag, IntelliSenseTab)
        If _Tab Is Nothing Then Exit Sub
        If Not _Tab.FilterSourceOnTextChanged Then Exit Sub
        If ctlIntelliTabs().SelectedIndex < 0 OrElse Me.EvrovanIntelliSenseGrids.Count < ctlIntelliTabs.SelectedIndex + 1 Then Exit Sub
        Dim _Grid As DataGridView = Me.EvrovanIntelliSenseGrids(ctlIntelliTabs.SelectedIndex)
        Dim _bs As BindingSource = TryCast(_Grid.DataSource, BindingSource)
        If _bs Is Nothing Then Exit Sub
        ' In this case the filter is removed, showing all rows, and the dropdown state is left
        ' unchanged.
        If UtilString.IsStringLeer(FilterText) Then
            _bs.RemoveFilter()
            Exit Sub
        End If
        'lets check if something found
        Dim _Table As DataTable = TryCast(_bs.DataSource, DataTable)
        If _Table Is Nothing OrElse _Table.Columns.Count <= 0 Then Exit Sub
        Dim FirstColumnName As String = _Table.Columns(0).ColumnName
        ' Converting the column to text lets non-text columns match too. Example: FilterText ab
        ' with a first column Code gives Convert([Code], 'System.String') LIKE 'ab*', which keeps
        ' rows whose Code starts with ab.
        _bs.Filter = " Convert([" & FirstColumnName & "], 'System.String') LIKE '" & EscapeLikeValue(FilterText) & "*'"
        _Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        If _bs.Count > 0 Then
            EvrovanParentTextBox.DropDownAufklappen()
        Else
            EvrovanParentTextBox.CloseDropDown()
        End If
    End Sub

    ''' <summary>
    ''' maskiert Hochkommas und Platzhalter für einen LIKE-Ausdruck
    ''' </summary>
    Private Function EscapeLikeValue(ByVal Value As String) As String
        ' Brackets and wildcards are wrapped in [] so they match literally, and quotes are doubled
        ' so they cannot end the literal. Example: 50%'s becomes 50[%]''s.
        Dim _Escaped As New System.Text.StringBuilder()
        For Each _c As Char In Value
            Select Case _c
                Case "["c, "]"c, "*"c, "%"c
                    _Escaped.Append("[").Append(_c).Append("]")
                Case "'"c
                    _Escaped.Append("''")
                Case Else
                    _Escaped.Append(_c)
            End Select
        Next
        Return _Escaped.ToString()
    End Function

End Class
