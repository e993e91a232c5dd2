' Code-behind for a window that edits web order processes in data grids. A single click puts an
' editable cell straight into editing, and a click on a checkbox cell flips the checkbox; Space or
' Enter flips Verarbeiten on the grid's current item. A right click on a cell builds two context
' menu entries for that column, one to mark and one to unmark. Each entry holds a comparison
' operator and a value. Choosing an entry runs DoDeMarkieren, which sets Verarbeiten on every item
' in NeueBestellvorgaenge whose property passes the comparison. The grid is kept in
' objAktDeMarkierenGrid from the right click until the menu action, so those two steps must run in
' that order. Option Compare Text makes string comparisons and InStr here case-insensitive.
Option Compare Text
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports System.Windows.Controls.Primitives
Imports LiBraS.Artikel.Datenzugriff.clsWebBestVorgang
Imports System.Windows.Media.Imaging
Public Class frmWebBestBearbeiten
	Inherits EvrovanWindow
		''' <summary>
		''' The right-click handler sets this field, and DoDeMarkieren uses it to reach the grid's
		''' DataContext and then clears it.
		''' </summary>
		Dim objAktDeMarkierenGrid As DataGrid = Nothing

		''' <summary>
		''' Makes one click enough to start editing an editable cell. For checkbox cells the value
		''' is flipped here and the event is marked handled, so the CheckBox itself does not also
		''' receive the click and toggle again.
		''' </summary>
		Private Sub DataGridCell_PreviewMouseLeftButtonDown(ByVal sender As Object, ByVal e As _
		System.Windows.Input.MouseButtonEventArgs)
			Dim objCell As DataGridCell = TryCast(sender, DataGridCell)
			If objCell IsNot Nothing Then
				Dim objRow As DataGridRow = Quatero.Basis.WPF.VisualTools.FindAncestor(Of DataGridRow)(objCell)
				Dim objDataGrid As DataGrid = Quatero.Basis.WPF.VisualTools. _
				 FindAncestor(Of DataGrid)(objCell)
				If Not objCell.IsEditing AndAlso Not objCell.IsReadOnly Then
					If Not objCell.IsEditing Then
						objCell.IsEditing = True
					End If
					If Not objCell.IsFocused Then
						objCell.Focus()
					End If
				End If
				If TypeOf objCell.Content Is CheckBox Then
					' Content is typed Object, so this property access is late-bound and resolved
					' at run time.
					objCell.Content.IsChecked = Not objCell.Content.isChecked
					' With Ctrl or Shift held, or with several rows already selected, the row is
					' added to the selection instead of replacing it.
					If (Keyboard.IsKeyDown(Key.LeftCtrl) OrElse _
					 Keyboard.IsKeyDown(Key.LeftShift)) OrElse objDataGrid.SelectedItems.Count > 1 Then

						If Not objDataGrid.SelectedItems.Contains(objRow) Then
							objDataGrid.SelectedItems.Add(objRow)
						End If
					Else
						objDataGrid.SelectedIndex = objRow.GetIndex
					End If
					e.Handled = True
				End If

			End If
		End Sub

		''' <summary>
		''' Runs on each right click on a cell and rebuilds the mark and unmark entries for that
		''' cell's column in the grid's context menu.
		''' </summary>
		Private Sub DataGridCell_PreviewMouseRightButtonDown(ByVal sender As Object, ByVal e As _
	System.Windows.Input.MouseButtonEventArgs)
			Dim objCell As DataGridCell = TryCast(sender, DataGridCell)
			' Cleared first so that a right click that does not land on a cell leaves no grid from
			' an earlier click.
			objAktDeMarkierenGrid = Nothing
			If objCell IsNot Nothing Then
				objAktDeMarkierenGrid = _
				 Quatero.Basis.WPF.VisualTools.FindAncestor(Of DataGrid)(objCell)
				'entfernen von altem Markier-Kontextmenü, falls vorhanden
				If objAktDeMarkierenGrid.ContextMenu Is Nothing Then
					objAktDeMarkierenGrid.ContextMenu = New ContextMenu
				Else
					' Old entries are recognised by the "||" in their Tag, and all other menu
					' items stay. They are collected first and removed in a second loop, because
					' removing from Items while enumerating it would break the For Each.
					Dim colAltMenue As New Collection
					For Each objMnu As MenuItem In objAktDeMarkierenGrid.ContextMenu.Items
						If objMnu.Tag IsNot Nothing AndAlso InStr(objMnu.Tag.ToString, "||") > 0 Then
							colAltMenue.Add(objMnu)
						End If
					Next
					For Each objMnu As MenuItem In colAltMenue
						objAktDeMarkierenGrid.ContextMenu.Items.Remove(objMnu)
					Next
				End If
				' For example, a column headed "Menge" gives the label "Positionen mit Menge".
				Dim strSpalte As String = "Positionen mit " & Quatero.Basis.WPF.VisualTools.GetDataGridHeaderText(objCell.Column)
				'wenn es eine Checkbox ist, Wert aus der Bindng holen
				Dim strWert As String = ""
				Dim objBinding As Binding = Nothing
				Dim objBinding_Expression As BindingExpression

				' The first TextBlock, TextBox or CheckBox found in the cell supplies both the
				' shown value and the binding whose path names the property to compare. If the
				' cell has none of these, objBinding stays Nothing and no entries are built.
				If Quatero.Basis.WPF.VisualTools.FindChild(Of TextBlock)(objCell) IsNot Nothing Then
					Dim objTxb As TextBlock = Quatero.Basis.WPF.VisualTools.FindChild(Of TextBlock)(objCell)
					strWert = objTxb.Text
					objBinding_Expression = BindingOperations.GetBindingExpression(objTxb, TextBlock.TextProperty)
					objBinding = BindingOperations.GetBinding(objTxb, TextBlock.TextProperty)
				ElseIf Quatero.Basis.WPF.VisualTools.FindChild(Of TextBox)(objCell) IsNot Nothing Then
					Dim objTxb As TextBox = Quatero.Basis.WPF.VisualTools.FindChild(Of TextBox)(objCell)
					strWert = objTxb.Text
					objBinding_Expression = BindingOperations.GetBindingExpression(objTxb, TextBox.TextProperty)
					objBinding = BindingOperations.GetBinding(objTxb, TextBox.TextProperty)
				ElseIf Quatero.Basis.WPF.VisualTools.FindChild(Of CheckBox)(objCell) IsNot Nothing Then
					Dim objChk As CheckBox = Quatero.Basis.WPF.VisualTools.FindChild(Of CheckBox)(objCell)
					' The Boolean becomes text such as "True", which DoDeMarkieren later reads
					' back with CBool.
					strWert = objChk.IsChecked.Value
					objBinding_Expression = _
					BindingOperations.GetBindingExpression(objChk, ToggleButton.IsCheckedProperty)
					objBinding = BindingOperations.GetBinding(objChk, ToggleButton.IsCheckedProperty)
				End If
				'Markier-Menüpunkte aufbauen...
				Dim objMarKickMitMenuItem As MenuItem
				' Entries are built only for a single-level path such as "Menge" (not "A.B") and a
				' non-empty value. DoDeMarkieren looks the path up as one property on each item.
				If objBinding IsNot Nothing AndAlso Not objBinding.Path.Path.Contains(".") AndAlso _
			strWert <> "" Then
					' k = 0 builds the mark entry and k = 1 the unmark entry. Insert(k) places
					' them at positions 0 and 1, above the grid's other menu items.
					For k As Integer = 0 To 1
						Dim objStackPanel As New StackPanel
						objStackPanel.Orientation = Orientation.Horizontal
						Dim objTxb As New TextBlock
						objTxb.Text = strSpalte
						objTxb.VerticalAlignment = VerticalAlignment.Center
						objStackPanel.Children.Add(objTxb)
						' DoDeMarkieren matches the selected text against exactly these four
						' strings in its Select Case, so both places must stay in step.
						Dim objCmb As New ComboBox
						objCmb.Items.Add("=")
						objCmb.Items.Add(">")
						objCmb.Items.Add("<")
						objCmb.Items.Add("<>")
						objCmb.Margin = New Thickness(4, 0, 0, 0)
						objCmb.Width = 50
						objCmb.SelectedIndex = 0
						objCmb.VerticalAlignment = VerticalAlignment.Center
						objCmb.VerticalContentAlignment = VerticalAlignment.Center
						objStackPanel.Children.Add(objCmb)
						' Prefilled with the clicked cell's value; the user may edit it before
						' choosing the entry.
						Dim objTbr As New TextBox
						objTbr.Text = strWert
						objTbr.Margin = New Thickness(4, 0, 0, 0)
						objTbr.VerticalContentAlignment = VerticalAlignment.Center
						' DoDeMarkieren finds the combo box and the text box by position, as
						' Children(1) and Children(2), so this order of adding children must be
						' kept.
						objStackPanel.Children.Add(objTbr)
						objTxb = New TextBlock
						objTxb.Text = " " & IIf(k = 1, "de", "") & "markieren"
						objTxb.VerticalAlignment = VerticalAlignment.Center
						objStackPanel.Children.Add(objTxb)

						Dim objImg As New Image
						Dim objRessource As New BitmapImage
						objRessource.BeginInit()
						' The icon matches the action: "CheckBoxGewaehlt" for marking,
						' "CheckBoxNichtGewaehlt" for unmarking.
						objRessource.UriSource = New Uri _
						("pack://application:,,,/Belletra.WPF.Images;component/Allg/CheckBox" & _
						 IIf(k = 1, "Nicht", "") & "Gewaehlt.png")
						objRessource.EndInit()
						objImg.Source = objRessource
						objImg.Width = 16
						objImg.Height = 16
						objImg.Tag = strSpalte
						objMarKickMitMenuItem = New MenuItem
						objMarKickMitMenuItem.Icon = objImg
						objMarKickMitMenuItem.Header = objStackPanel
						' For example, the path "Menge" becomes the Tag "Menge||". The next right
						' click uses the suffix to find and remove this entry, and DoDeMarkieren
						' cuts it off to recover "Menge".
						objMarKickMitMenuItem.Tag = objBinding.Path.Path & "||"
						If k = 0 Then
							objMarKickMitMenuItem.AddHandler(MenuItem.ClickEvent, _
							 New RoutedEventHandler(AddressOf MarkierePos))
						Else
							objMarKickMitMenuItem.AddHandler(MenuItem.ClickEvent, _
										  New RoutedEventHandler(AddressOf DeMarkierePos))

						End If
						objAktDeMarkierenGrid.ContextMenu.Items.Insert(k, objMarKickMitMenuItem)
					Next
				End If

			End If
		End Sub
		''' <summary>
		''' Any key in an editable cell starts editing. Space or Enter flips Verarbeiten on the
		''' grid's current item, whatever column the cell is in.
		''' </summary>
		Private Sub DataGridCell_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
			Dim objCell As DataGridCell = TryCast(sender, DataGridCell)
			If Not objCell Is Nothing AndAlso objCell.IsReadOnly = False Then
				If Not objCell.IsEditing Then
					objCell.IsEditing = True
				End If
				If e.Key = Key.Space OrElse e.Key = Key.Enter Then

					Dim objDataGrid As DataGrid = Quatero.Basis.WPF.VisualTools. _
					FindAncestor(Of DataGrid)(objCell)
					Dim objBestVorgang As Artikel.Datenzugriff.clsWebBestVorgang = _
					 TryCast(objDataGrid.CurrentItem, Artikel.Datenzugriff.clsWebBestVorgang)
					If objBestVorgang IsNot Nothing Then
						objBestVorgang.Verarbeiten = Not objBestVorgang.Verarbeiten
					End If
				End If

			End If
		End Sub

		Private Sub MarkierePos(ByVal sender As Object, ByVal e As RoutedEventArgs)
			DoDeMarkieren(sender, True)
		End Sub

		Private Sub DeMarkierePos(ByVal sender As Object, ByVal e As RoutedEventArgs)
			DoDeMarkieren(sender, False)
		End Sub

		''' <summary>
		''' Reads the operator and the value text from the clicked entry's header, then walks
		''' NeueBestellvorgaenge and sets Verarbeiten to Mark on each item that passes the
		''' comparison. Items that fail keep their current value.
		''' </summary>
		Private Sub DoDeMarkieren(sender As Object, Mark As Boolean)
			Dim objMenu As MenuItem = sender
			Dim strSpalte As String = objMenu.Tag
			' The DataContext is converted implicitly to clsWebBestQuelle.
			Dim objQuelle As Artikel.Datenzugriff.clsWebBestQuelle = _
			objAktDeMarkierenGrid.DataContext
			Dim objPropInfo As Reflection.PropertyInfo = Nothing
			Dim objStack As StackPanel = objMenu.Header
			Dim objCmb As ComboBox = objStack.Children(1)
			Dim objTbx As TextBox = objStack.Children(2)
			Dim strVergleich As String = objCmb.SelectedValue
			Dim strVonWert As String = objTbx.Text
			' Drops the trailing "||" to get the bare property name.
			strSpalte = Strings.Left(strSpalte, strSpalte.Length - 2)
			For Each objVorgang As Artikel.Datenzugriff.clsWebBestVorgang In _
			objQuelle.NeueBestellvorgaenge
				' The property is looked up once on the first item and reused for the rest.
				If objPropInfo Is Nothing Then
					objPropInfo = objVorgang.GetType.GetProperty(strSpalte)
				End If
				' Each branch tests the property's declared type first; AndAlso ensures the text
				' is converted only to that type, for example with CDbl for a Double. Properties
				' of any other type match no branch and stay unchanged. Example: with ">" and text
				' "3", an item whose Double property is 5 gets Verarbeiten = Mark. String
				' comparisons ignore case because of Option Compare Text.
				Select Case strVergleich
					Case "="
						If (objPropInfo.PropertyType = GetType(Double) AndAlso objPropInfo.GetValue(objVorgang, Nothing) = CDbl(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(Integer) AndAlso objPropInfo.GetValue(objVorgang, Nothing) = CInt(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(Boolean) AndAlso objPropInfo.GetValue(objVorgang, Nothing) = CBool(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(String) AndAlso objPropInfo.GetValue(objVorgang, Nothing) = strVonWert) Then
							objVorgang.Verarbeiten = Mark
						End If
					Case ">"
						If (objPropInfo.PropertyType = GetType(Double) AndAlso objPropInfo.GetValue(objVorgang, Nothing) > CDbl(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(Integer) AndAlso objPropInfo.GetValue(objVorgang, Nothing) > CInt(strVonWert)) OrElse _
					 (objPropInfo.PropertyType = GetType(Boolean) AndAlso objPropInfo.GetValue(objVorgang, Nothing) > CBool(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(String) AndAlso objPropInfo.GetValue(objVorgang, Nothing) > strVonWert) Then
							objVorgang.Verarbeiten = Mark
						End If
					Case "<"
						If (objPropInfo.PropertyType = GetType(Double) AndAlso objPropInfo.GetValue(objVorgang, Nothing) < CDbl(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(Integer) AndAlso objPropInfo.GetValue(objVorgang, Nothing) < CInt(strVonWert)) OrElse _
						(objPropInfo.PropertyType = GetType(Boolean) AndAlso objPropInfo.GetValue(objVorgang, Nothing) < CBool(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(String) AndAlso objPropInfo.GetValue(objVorgang, Nothing) < strVonWert) Then
							objVorgang.Verarbeiten = Mark
						End If
					Case "<>"
						If (objPropInfo.PropertyType = GetType(Double) AndAlso objPropInfo.GetValue(objVorgang, Nothing) <> CDbl(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(Integer) AndAlso objPropInfo.GetValue(objVorgang, Nothing) <> CInt(strVonWert)) OrElse _
				  (objPropInfo.PropertyType = GetType(Boolean) AndAlso objPropInfo.GetValue(objVorgang, Nothing) <> CBool(strVonWert)) OrElse _
					  (objPropInfo.PropertyType = GetType(String) AndAlso objPropInfo.GetValue(objVorgang, Nothing) <> strVonWert) Then
							objVorgang.Verarbeiten = Mark
						End If
				End Select
			Next
			' After this line the field holds a grid only between one right click and the menu
			' action that follows it.
			objAktDeMarkierenGrid = Nothing
		End Sub

		''' <summary>
		''' Maps a display position to a cell by counting columns in Grid.Columns order until it
		''' reaches the one with that DisplayIndex. Example: if Columns(2) is shown first, display
		''' index 0 gives ContainerFromIndex(2). Returns Nothing if no column has that display
		''' index.
		''' </summary>
		Private Function ContainerFromDisplayIndex(ByVal Grid As DataGrid, _
		 ByVal objPresenter As DataGridCellsPresenter, ByVal DisplayIndex As Integer) As DataGridCell

			Dim intIndex As Integer = 0
			For Each objCol As DataGridColumn In Grid.Columns
				If objCol.DisplayIndex = DisplayIndex Then
					Return objPresenter.ItemContainerGenerator. _
					ContainerFromIndex(intIndex)
				Else
					intIndex += 1
				End If
			Next
			Return Nothing
		End Function


		Private Sub cmdZurück_Click(sender As Object, e As RoutedEventArgs) Handles cmdZurück.Click
			Close()
		End Sub

		Private Sub frmWebBestBearbeiten_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
			'irgendwie tut mal die alte Fassung nicht mehr und so tuts... lauter Fehler mit letzt Datenexport
			Topmost = True
			Topmost = False
		End Sub
	End Class
