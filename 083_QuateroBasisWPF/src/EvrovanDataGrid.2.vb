' Saves a WPF DataGrid's column layout and sort state as delimited strings in a registry store and
' restores them, and moves focus to a configured column when the selection or the items change.
' Option Compare Text makes every = and <> string comparison here ignore case, so header names
' match regardless of case. LoadOptions fills objColSelectAllText, keyed by header text, from the
' cached registry string. SaveOptions writes that collection, plus a per-column sort collection,
' back under the same key. The strLast… fields record what was last read, applied or written, so
' that unchanged settings are neither applied again nor rewritten.
Option Compare Text

Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Data
Imports System.Windows.Media
Imports System.Windows.Threading
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input

Partial Public Class EvrovanDataGrid
	Inherits DataGrid
	'Jira: 001405 Sorting
	'Jira: 001544 Schreiben von  Änderungen in SortDirection in CollectionView

	Private Sub EvrovanDataGrid_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles Me.SelectionChanged
		' Holding left Ctrl skips the scroll, so Ctrl-click multi-selection leaves the viewport
		' where it is.
		If evrovanScrollToSelectedItem AndAlso SelectedItem IsNot Nothing AndAlso Not Keyboard.IsKeyDown(Key.LeftCtrl) Then
			If SelectedItem IsNot Nothing Then
				Try
					ScrollIntoView(SelectedItem, Nothing)
				Catch ex As Exception
					System.Diagnostics.Debug.Print("Fehler bei EvrovanDataGrid ScrollIntoView " & ex.Message)
					Try
						Dispatcher.BeginInvoke(Sub()
												   If SelectedItem IsNot Nothing Then
													   ScrollIntoView(SelectedItem, Nothing)
												   End If
											   End Sub)
					Catch exi As Exception

					End Try
				End Try
			End If
			' Moving focus to the default column only happens inside the scroll branch, so it also
			' needs the scroll flag and a selected item.
			If blnAltAGedrückt Then
				SelectDefaultColumn(sender)
			End If
		End If
		' The flag is reset after every selection change, whichever branch ran, so it affects at
		' most one selection change.
		blnAltAGedrückt = False

		'Jira: 001638 SIS nach Suche Satzwechsel via Taste Up funktioniert nicht
		EvrovanSelectedItemsList = SelectedItems
	End Sub

	Public Sub CancelSelectionChanged(e As SelectionChangedEventArgs)
		If e.RemovedItems.Count > 0 Then
			Dim op As DispatcherOperation
			op = Dispatcher.BeginInvoke(New Action(Sub()
												   End Sub), DispatcherPriority.ContextIdle)
		End If
	End Sub

	''' <summary>
	''' A header with no stored entry gets a temporary level-2 info, meaning visible and editable by
	''' the levels used in LoadOptions, with width 0 and index 0. That info is not added to the
	''' collection, so unknown columns count as editable in SelectFirstColumn and
	''' SelectDefaultColumn.
	''' </summary>
	Private Function GetDataGridDisplayOptionen(ColumName As String) As clsDataGridCellInfo
		If objColSelectAllText.Contains(ColumName) Then
			Return objColSelectAllText.Item(ColumName)
		Else
			Return New clsDataGridCellInfo(2, ColumName, 0, 0)
		End If
	End Function

	Protected Overrides Sub OnItemsSourceChanged(oldValue As System.Collections.IEnumerable, newValue As System.Collections.IEnumerable)
		MyBase.OnItemsSourceChanged(oldValue, newValue)
		' Called without forcing a registry read and without a layout pass. The cached string is
		' applied only if it differs from the one already applied.
		LoadOptions(False, False)
		Dim valu As INotifyCollectionChanged
		' The handler is removed from the old source first, so changes to a collection that is no
		' longer shown don't move focus in this grid.
		If oldValue IsNot Nothing Then
			valu = TryCast(oldValue, INotifyCollectionChanged)
			If valu IsNot Nothing Then
				RemoveHandler valu.CollectionChanged, AddressOf ItemsSourceCollectionChanged
			End If
		End If
		valu = TryCast(newValue, INotifyCollectionChanged)
		If valu IsNot Nothing Then
			AddHandler valu.CollectionChanged, AddressOf ItemsSourceCollectionChanged
			'Jira: 001477 Ausgabe der Daten immer aufsteigend sortieren
			If EvrovanDefaultSortBindingPath <> "" Then
				Try
					Dim defaultView As System.ComponentModel.ICollectionView = CollectionViewSource.GetDefaultView(newValue)
					defaultView.SortDescriptions.Clear()
					defaultView.SortDescriptions.Add(New SortDescription(EvrovanDefaultSortBindingPath, ListSortDirection.Ascending))
					defaultView.Refresh()
				Catch ex As Exception
				End Try
			End If
		End If
	End Sub

	Private Sub ItemsSourceCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)

		' Only added items trigger this, and only when a default column name is configured.
		' Removals and resets leave the focus alone.
		If EvrovanSelectColumn <> "" AndAlso e.NewItems IsNot Nothing AndAlso e.NewItems.Count > 0 Then
			'Col wechselte beim Selektieren von Satz auf Satz
			'toggle der cell verhindert das selktieren per volers
			SelectDefaultColumn(sender)
		End If
	End Sub

	''' <summary>
	''' Starts from the row container of the current cell's item. It picks the visible column with
	''' the lowest DisplayIndex whose stored level is above 1 and whose cell is not read-only,
	''' limited to EvrovanSelectColumn when that is set. The picked cell is then selected, focused
	''' and put into edit mode.
	''' </summary>
	Private Sub SelectFirstColumn()
		With Me
			If .CurrentCell.Column IsNot Nothing Then
				Dim info = .CurrentCell
				Dim row = CType(.ItemContainerGenerator.ContainerFromItem(info.Item), DataGridRow)
				Dim cellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(row)
				' Acts as a sentinel larger than any display index. The loop keeps the visible,
				' editable column with the lowest DisplayIndex, limited to EvrovanSelectColumn if
				' that is set.
				Dim BEginCount As Integer = 99999
				If cellsPresenter IsNot Nothing Then
					Dim blnFoundColum As DataGridCell = Nothing
					For Each col As DataGridColumn In .Columns
						' Example: qualifying editable columns with DisplayIndex 3 and then 1 are
						' visited in that order. The first sets BEginCount to 3, and the second
						' wins because 1 < 3.
						If col.Visibility = Visibility.Visible AndAlso GetDataGridDisplayOptionen(GetHeaderText(col)).SelectedIndex > 1 AndAlso col.DisplayIndex < BEginCount AndAlso (EvrovanSelectColumn = "" OrElse EvrovanSelectColumn = GetHeaderText(col)) Then
							' Cell containers are looked up by the column's position in Columns,
							' not by its DisplayIndex, so reordered columns still map to the right
							' cell.
							blnFoundColum = CType(cellsPresenter.ItemContainerGenerator.ContainerFromIndex(.Columns.IndexOf(col)), DataGridCell)
							If blnFoundColum.IsReadOnly = False Then
								BEginCount = col.DisplayIndex
							Else
								blnFoundColum = Nothing
							End If
						End If
					Next
					If blnFoundColum IsNot Nothing Then
						If blnFoundColum.IsReadOnly = False AndAlso blnFoundColum.IsEditing = False Then
							' Cell-level IsSelected is only set when the selection unit allows
							' cells. In FullRow mode the row selection stays as it is.
							If Not .SelectionUnit = DataGridSelectionUnit.FullRow Then
								blnFoundColum.IsSelected = True
							End If
							blnFoundColum.Focus()
							blnFoundColum.IsEditing = True
						End If
					End If
				End If
			End If
		End With
	End Sub
	''' <summary>
	''' Unlike SelectFirstColumn, this focuses the first visible column whose header equals
	''' EvrovanSelectColumn, ignoring case, and does not start editing. A stored level of 0 blocks
	''' it.
	''' </summary>
	Private Sub SelectDefaultColumn(sender As Object)
		With Me
			If EvrovanSelectColumn <> "" AndAlso .GetDataGridDisplayOptionen(EvrovanSelectColumn).SelectedIndex >= 1 AndAlso .CurrentCell.Column IsNot Nothing Then
				Dim info = .CurrentCell
				Dim row = CType(.ItemContainerGenerator.ContainerFromItem(info.Item), DataGridRow)
				Dim cellsPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(row)
				If cellsPresenter IsNot Nothing Then
					Dim blnFoundColum As DataGridCell = Nothing
					For Each col As DataGridColumn In .Columns
						If col.Visibility = Visibility.Visible Then
							If GetHeaderText(col) = EvrovanSelectColumn Then
								blnFoundColum = CType(cellsPresenter.ItemContainerGenerator.ContainerFromIndex(.Columns.IndexOf(col)), DataGridCell)
								Exit For
							End If
						End If
					Next
					If blnFoundColum IsNot Nothing Then
						If blnFoundColum.IsReadOnly = False AndAlso blnFoundColum.IsEditing = False Then
							If Not .SelectionUnit = DataGridSelectionUnit.FullRow Then
								blnFoundColum.IsSelected = True
							End If
							blnFoundColum.Focus()
						End If
					End If
				End If
			End If

		End With
	End Sub

	Private Function GetRegistryKey() As String
		' Example: a key "Liste" with schema "A" gives "Liste_A", and callers append "_Visibility"
		' or "_SortDirection". An empty schema leaves the key unchanged.
		Return evrovanRegistryKey & IIf(EvrovanEingabeschemaBez <> "", "_" & EvrovanEingabeschemaBez, "")
	End Function
	''' <summary>
	''' Applies stored visibility, width and display order per column, then stored sort directions,
	''' then optional editable-column styling. LadenErzwingen forces a fresh registry read and a
	''' context menu rebuild. UpdateLayout controls whether a layout pass runs at the end.
	''' </summary>
	Public Sub LoadOptions(Optional LadenErzwingen As Boolean = False, Optional UpdateLayout As Boolean = True)
		Dim objDataGridColumn As DataGridColumn
		' Without a registry key or section, only the HideColumn rules are applied, in the Else
		' branch at the end.
		If evrovanRegistryKey <> "" AndAlso evrovanRegistrySection.ToString <> "" Then
			' The registry is read only when nothing is cached or a reload is forced.
			' evrovanDefaultVisibility is used when no value exists. Setting strLastSavedString
			' here keeps SaveOptions from writing back an unchanged layout.
			If strRegistrySetting = "" OrElse LadenErzwingen Then
				Debug.Print(">>LoadOptions")
				strRegistrySetting = RegistryStr.GetSetting(evrovanRegistrySection, GetRegistryKey() & "_Visibility", evrovanDefaultVisibility)
				strLastSavedString = strRegistrySetting
				strLastSavedSchema = EvrovanEingabeschemaBez
			End If
			Dim strSavedString As String = strRegistrySetting
			' The sort string is read once per instance and is not re-read even when
			' LadenErzwingen is set.
			If strRegistrySortDir = "" Then
				Debug.Print(">>LoadOptionsSortDir")
				strRegistrySortDir = RegistryStr.GetSetting(evrovanRegistrySection, GetRegistryKey() & "_SortDirection")
			End If
			Dim strSortDir As String = strRegistrySortDir
			Dim i As Integer
			Dim j As Integer
			Dim k As Integer
			Dim strParams() As String
			Dim strpartsSchema() As String
			Dim strColumnName As String
			Dim intVisParam As Integer
			Dim intIndexParam As Integer
			Dim sngWidthParam As Double
			' The layout string holds groups of four fields: level, column name, width, display
			' index. The sort string holds pairs of direction and name. SaveOptions ends every
			' field with cSep, so the last split element is empty and UBound is 4n for n groups.
			strParams = Split(strSavedString, cSep)
			strpartsSchema = Split(strSortDir, cSep)
			' The layout is applied when there is a saved string and the call is forced, or that
			' string differs from the last applied one, or none has been applied yet.
			If strSavedString <> "" AndAlso (Not (Not LadenErzwingen AndAlso strLastRegistrySettingSet = strSavedString) OrElse strLastRegistrySettingSet = "") Then
				'ausblenden erstmal
				i = 0
				objColSelectAllText.Clear()
				For i = 0 To Columns.Count - 1
					objDataGridColumn = Columns.Item(i)
					' Columns hidden by HideColumn get no entry in objColSelectAllText. They are
					' remembered in objColsHidden so they can be shown again later.
					If HideColumn(GetHeaderText(objDataGridColumn)) Then
						'nur wenn explizit in Regsitry gespeichert vorhanden ist darf laden erlaubt werden
						objDataGridColumn.Visibility = Visibility.Hidden
						If objColsHidden Is Nothing Then
							objColsHidden = New Collection(Of DataGridColumn)
						End If
						objColsHidden.Add(objDataGridColumn)
					Else
						j = 0
						' Scans the groups four fields at a time until the column's name matches.
						' The match ignores case.
						While j + 3 <= UBound(strParams)
							'First Entry Numeric ColumnName Text
							strColumnName = strParams(j + 1)
							If GetHeaderText(objDataGridColumn) = strColumnName Then
								' The level and index are converted with CInt without a Try, so a
								' non-numeric field ends LoadOptions with an exception.
								intVisParam = CInt(strParams(j))
								' Val always reads '.' as the decimal point, while Format in
								' SaveOptions writes the culture's separator. "120,50" therefore
								' becomes "120.50", which gives 120.5.
								strSavedString = Replace(strParams(j + 2), ",", ".")
								intIndexParam = CInt(strParams(j + 3))
								' A negative index with a configured default replaces the stored
								' layout with the default, caches it and reloads from it. Without
								' a default the column goes to index 0.
								If intIndexParam < 0 Then 'neuer col, altes schema
									If evrovanDefaultVisibility <> "" Then
										RegistryStr.SaveSetting(evrovanRegistrySection, GetRegistryKey() & "_Visibility", evrovanDefaultVisibility)
										strRegistrySetting = evrovanDefaultVisibility
										'Als default laden
										LoadOptions(False, UpdateLayout)
										Exit Sub
									Else
										intIndexParam = 0
									End If
								End If
								sngWidthParam = Val(strSavedString)

								objColSelectAllText.Add(New clsDataGridCellInfo(intVisParam, strColumnName, sngWidthParam, intIndexParam), strColumnName)
								' Level above 0 means shown. AndAlso binds tighter than OrElse, so
								' the column collapses when an access level is set and not
								' granted, or when HideColumn applies. A failure here is ignored,
								' and the width and index are still applied.
								If intVisParam > 0 Then
									Try
										Dim intHideLevel = EvrovanZugriffRechtBehavior.GetSetHidden(objDataGridColumn)
										'Jira: 1218 Verhalten beim Ausblenden anpassen, statt nicht verfügbar nur die überschrift ausblenden
										If intHideLevel > 0 AndAlso Not ZugriffRecht.Berechtigt(CType(intHideLevel, ZugriffRecht.ZurgriffsRechtTyp)) OrElse HideColumn(strColumnName) Then
											objDataGridColumn.Visibility = Visibility.Collapsed
										Else
											objDataGridColumn.Visibility = Visibility.Visible
										End If
									Catch 'kann vorkommen wenn von Verb kommt aber enttsprechenden Prpoerty erst in eniem neune Build
									End Try

									objDataGridColumn.Width = sngWidthParam
									Try
										' An out-of-range DisplayIndex throws. The error is
										' ignored and the column keeps its current position.
										objDataGridColumn.DisplayIndex = intIndexParam
									Catch
									End Try
								Else
									objDataGridColumn.Visibility = Visibility.Collapsed
								End If
								Exit While
							End If

							j = j + 4

						End While
						' j only passes the last group when no group named this column. In that
						' case the entry is built from the column's live state: 0 if not visible,
						' 1 if read-only, 2 if editable.
						If j + 3 > UBound(strParams) Then
							Debug.Print("Einstellung für Spalte nicht gefunden " & GetHeaderText(objDataGridColumn))
							If objDataGridColumn.Visibility = Visibility.Visible Then
								If objDataGridColumn.IsReadOnly Then
									objColSelectAllText.Add(New clsDataGridCellInfo(1, GetHeaderText(objDataGridColumn), objDataGridColumn.ActualWidth, objDataGridColumn.DisplayIndex), GetHeaderText(objDataGridColumn))
								Else
									objColSelectAllText.Add(New clsDataGridCellInfo(2, GetHeaderText(objDataGridColumn), objDataGridColumn.ActualWidth, objDataGridColumn.DisplayIndex), GetHeaderText(objDataGridColumn))
								End If
							Else
								objColSelectAllText.Add(New clsDataGridCellInfo(0, GetHeaderText(objDataGridColumn), objDataGridColumn.ActualWidth, objDataGridColumn.DisplayIndex), GetHeaderText(objDataGridColumn))
							End If
						End If
					End If
				Next
				' Only a forced reload rebuilds the context menu from the fresh entries.
				If LadenErzwingen Then
					SetContextMenu()
				End If

			Else
				' When nothing is saved and nothing has been applied yet, every column not hidden
				' by rule is shown. Each gets width 200 and an index counted from 1 in column
				' order, so the second such column gets 2.
				If strLastRegistrySettingSet = "" Then
					objColSelectAllText.Clear()
					Dim z As Integer = 1
					For i = 0 To Columns.Count - 1
						objDataGridColumn = Columns.Item(i)
						If HideColumn(GetHeaderText(objDataGridColumn)) Then
							objDataGridColumn.Visibility = Visibility.Hidden
							If objColsHidden Is Nothing Then
								objColsHidden = New Collection(Of DataGridColumn)
							End If
							objColsHidden.Add(objDataGridColumn)
						Else
							objDataGridColumn.Visibility = Visibility.Visible
							If objDataGridColumn.IsReadOnly Then
								k = 1
							Else
								k = 2
							End If
							objColSelectAllText.Add(New clsDataGridCellInfo(k, GetHeaderText(objDataGridColumn), 200, z), GetHeaderText(objDataGridColumn))
							z += 1
						End If
					Next
				Else
					'Nur ausblenden oder wieder einblenden, falls vorher gemacht (FilterPop up)
					For i = 0 To Columns.Count - 1
						' The layout is already applied, so only HideColumn changes are followed
						' here. Columns are shown again only if this code hid them, and other
						' columns keep the visibility set by the stored layout.
						objDataGridColumn = Columns.Item(i)
						If HideColumn(GetHeaderText(objDataGridColumn)) Then
							objDataGridColumn.Visibility = Visibility.Collapsed
							If objColsHidden Is Nothing Then
								objColsHidden = New Collection(Of DataGridColumn)
							End If
							objColsHidden.Add(objDataGridColumn)
						Else
							'ur wieder einblenden, bei plaintext nein sonst hat es zu schmall
							If objColsHidden IsNot Nothing Then
								If objColsHidden.Contains(objDataGridColumn) Then
									objDataGridColumn.Visibility = Visibility.Visible
									objColsHidden.Remove(objDataGridColumn)
								End If
							End If
						End If
					Next
				End If
			End If
			' Sort pairs are applied when a sort string exists and differs from the last applied
			' one. Codes are cast to ListSortDirection, where 0 is ascending and 1 is descending.
			If strSortDir <> "" AndAlso (strLastRegistrySortDirSet <> strSortDir OrElse strLastRegistrySortDirSet = "") Then
				i = 0
				For i = 0 To Columns.Count - 1
					objDataGridColumn = Columns.Item(i)
					If Not HideColumn(GetHeaderText(objDataGridColumn)) Then
						'nur wenn explizit in Regsitry gespeichert vorhanden ist darf laden erlaubt werden
						j = 0
						While j + 1 <= UBound(strpartsSchema)
							strColumnName = strpartsSchema(j + 1)
							If GetHeaderText(objDataGridColumn) = strColumnName Then
								' "-1" clears the sort without leaving the loop, so a later pair
								' for the same name can still set a direction.
								If Not strpartsSchema(j).Equals("-1") Then
									'aktives Sorting
									objDataGridColumn.SortDirection = CType(UtilInt.NZ(strpartsSchema(j)), ListSortDirection)
									Exit While
								Else 'Sorting deaktivieren
									objDataGridColumn.SortDirection = Nothing
								End If
							End If
							j = j + 2
						End While
					End If
				Next
			End If
			If UpdateLayout Then
				Me.UpdateLayout()
			End If
			' The applied markers are stored only once columns exist. A call made before columns
			' are generated therefore doesn't mark the settings as applied, and a later call still
			' applies them.
			If Columns.Count > 0 Then
				strLastRegistrySettingSet = strRegistrySetting
				'Jira: 001405 Sorting
				strLastRegistrySortDirSet = strRegistrySortDir
			End If
		Else
			' Without registry settings, only HideColumn is followed, and any error is ignored.
			Try
				For i As Integer = 0 To Columns.Count - 1
					objDataGridColumn = Columns.Item(i)
					If HideColumn(GetHeaderText(objDataGridColumn)) Then
						objDataGridColumn.Visibility = Visibility.Hidden
						If objColsHidden Is Nothing Then
							objColsHidden = New Collection(Of DataGridColumn)
						End If
						objColsHidden.Add(objDataGridColumn)
					Else
						'ur wieder einblenden, bei plaintext nein sonst hat es zu schmall
						If objColsHidden IsNot Nothing Then
							If objColsHidden.Contains(objDataGridColumn) Then
								objDataGridColumn.Visibility = Visibility.Visible
								objColsHidden.Remove(objDataGridColumn)
							End If
						End If
					End If
				Next
			Catch
			End Try
		End If
		' If any editable list is set, the grid becomes read-only by default with grey rows.
		' Columns accepted by the checks turn editable with a white and blue style. Text is
		' checked first, then checkbox, then number, and the first match wins.
		If Evrovan_TextColumnsToEditAble IsNot Nothing OrElse Evrovan_NumberColumnsToEditAble IsNot Nothing OrElse Evrovan_CheckBoxColumnsToEditAble IsNot Nothing Then
			Me.RowBackground = Brushes.LightGray
			Me.AlternatingRowBackground = Brushes.LightGray
			For intJ = 0 To Columns.Count - 1
				Dim objC = Columns.Item(intJ)
				' Every column is reset to read-only first, so a column no longer listed loses its
				' editability when this runs again.
				objC.IsReadOnly = True
				If ISTextColumnEditableAndStyle(GetHeaderText(objC)) Then
					Dim mysty As New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Left))
					mysty.Setters.Add(New Setter(VerticalAlignmentProperty, VerticalAlignment.Center))
					objC.CellStyle = mysty
					mysty = New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Left))
					objC.HeaderStyle = mysty
					objC.IsReadOnly = False
				ElseIf ISCheckBoxColumnEditableAndStyle(GetHeaderText(objC)) Then
					Dim mysty As New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Center))
					mysty.Setters.Add(New Setter(VerticalAlignmentProperty, VerticalAlignment.Center))
					objC.CellStyle = mysty
					mysty = New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Center))
					objC.HeaderStyle = mysty
					objC.IsReadOnly = False
				ElseIf ISNumberColumnEditableAndStyle(GetHeaderText(objC)) Then
					Dim mysty As New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Right))
					' Number cells also right-align their content, not only the cell itself.
					mysty.Setters.Add(New Setter(Control.HorizontalContentAlignmentProperty, HorizontalAlignment.Right))
					mysty.Setters.Add(New Setter(VerticalAlignmentProperty, VerticalAlignment.Center))
					objC.CellStyle = mysty
					mysty = New Style
					mysty.Setters.Add(New Setter(BackgroundProperty, Brushes.Blue))
					mysty.Setters.Add(New Setter(ForegroundProperty, Brushes.White))
					mysty.Setters.Add(New Setter(HorizontalAlignmentProperty, HorizontalAlignment.Right))
					objC.HeaderStyle = mysty
					objC.IsReadOnly = False
				End If
			Next
		End If

	End Sub


	''' <summary>
	''' The header text is the key for every stored setting and for both collections, so it must be
	''' unique within a grid. Headers of other types fall back to ToString, and Nothing gives "".
	''' </summary>
	Public Shared Function GetHeaderText(objC As DataGridColumn) As String
		If objC Is Nothing Then
			Return ""
		Else
			If TypeOf (objC.Header) Is String Then
				Return objC.Header.ToString
			ElseIf TypeOf (objC.Header) Is TextBlock Then
				Return CType(objC.Header, TextBlock).Text.ToString
			ElseIf TypeOf (objC.Header) Is TextBox Then
				Return CType(objC.Header, TextBox).Text.ToString
			ElseIf TypeOf (objC.Header) Is Label Then
				Return CType(objC.Header, Label).Content.ToString
			ElseIf objC.Header Is Nothing Then
				Return ""
			Else
				Return objC.Header.ToString
			End If
		End If
	End Function


	''' <summary>
	''' Adds entries for columns without one, serializes both collections and writes each string
	''' only if it changed. _unloading skips the context menu rebuild.
	''' </summary>
	Public Sub SaveOptions(Optional _unloading As Boolean = False)
		'_unloading ist wenn Aufgerufen von dgrid_UnLoaded
		If evrovanRegistryKey <> "" AndAlso evrovanRegistrySection.ToString <> "" Then
			Dim strNewString As String = ""
			Dim strNewStringSort As String = ""
			'ColWerteDerGanzenTabelle in Registry speichern
			Dim objC As DataGridColumn
			Dim strNewStringSortVorherigeEinstellungen As String = ""
			Dim objDataGridCellInfo As clsDataGridCellInfo
			Dim objDataGridSortInfo As clsDataGridSortInfo

			If objColSelectAllText Is Nothing Then
				objColSelectAllText = New Microsoft.VisualBasic.Collection
			End If
			'Jira: 001544 Schreiben von  Änderungen in SortDirection in CollectionView
			If objColSortDirection Is Nothing Then
				objColSortDirection = New Microsoft.VisualBasic.Collection
			End If
			' On unload with the reset flag, both collections are emptied, so every column is
			' captured again from its live state.
			If _unloading AndAlso EvrovanResetConfiglisteOnUnload Then
				objColSelectAllText.Clear()
				objColSortDirection.Clear()
			End If
			' Entries that already exist, such as those built by LoadOptions, are written back
			' unchanged. Only columns without an entry are captured from their current visibility,
			' width and index.
			For Each objC In Columns
				If Not objColSelectAllText.Contains(GetHeaderText(objC)) Then
					If objC.Visibility <> Visibility.Visible Then
						objColSelectAllText.Add(New clsDataGridCellInfo(0, GetHeaderText(objC), objC.ActualWidth, objC.DisplayIndex), GetHeaderText(objC))
					Else
						If objC.IsReadOnly Then
							objColSelectAllText.Add(New clsDataGridCellInfo(1, GetHeaderText(objC), objC.ActualWidth, objC.DisplayIndex), GetHeaderText(objC))
						Else
							objColSelectAllText.Add(New clsDataGridCellInfo(2, GetHeaderText(objC), objC.ActualWidth, objC.DisplayIndex), GetHeaderText(objC))
						End If
					End If
				End If
				If Not objColSortDirection.Contains(GetHeaderText(objC)) Then
					' Columns without a sort direction store -1, which LoadOptions reads as "clear
					' sorting".
					objColSortDirection.Add(New clsDataGridSortInfo(GetHeaderText(objC), UtilInt.NZ(objC.SortDirection, -1)), GetHeaderText(objC))
				End If
			Next
			Dim objColCellInfos As Collection

			objColCellInfos = objColSelectAllText
			' Writing cSep as ";", an editable column "Preis" 120.5 wide at index 3 adds
			' "2;Preis;120.50;3;". Format uses the culture's decimal separator, which is why
			' LoadOptions replaces commas.
			For Each objDataGridCellInfo In objColCellInfos
				'Spalte als Attribute und reihenfolge
				strNewString = strNewString & objDataGridCellInfo.SelectedIndex & cSep & objDataGridCellInfo.ColumnName & cSep & Format(objDataGridCellInfo.Width, "0.00") & cSep & objDataGridCellInfo.DisplayIndex & cSep
			Next

			For Each objDataGridSortInfo In objColSortDirection
				strNewStringSort = strNewStringSort & objDataGridSortInfo.SortDirection & cSep & objDataGridSortInfo.ColumnName & cSep
			Next
			' The layout is written when it changed or the schema changed. Updating
			' strRegistrySetting lets a later unforced LoadOptions use the new string without
			' reading the registry.
			If strLastSavedString <> strNewString OrElse strLastSavedSchema <> EvrovanEingabeschemaBez Then
				Debug.Print("Grid Einstellungen in Registry speichern")
				RegistryStr.SaveSetting(evrovanRegistrySection, GetRegistryKey() & "_Visibility", strNewString)
				strRegistrySetting = strNewString
				strLastSavedString = strNewString
				strLastSavedSchema = EvrovanEingabeschemaBez
			End If
			'Jira: 001405 Sorting
			If strLastSavedSortDi <> strNewStringSort Then
				Debug.Print("SortDirection in Registry speichern")
				RegistryStr.SaveSetting(evrovanRegistrySection, GetRegistryKey() & "_SortDirection", strNewStringSort)
				strLastSavedSortDi = strNewStringSort
				If Not _unloading Then
					SetContextMenu()
				End If
			End If
		End If
	End Sub

End Class
