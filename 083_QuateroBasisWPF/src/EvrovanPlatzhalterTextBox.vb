' A text box that lets the user insert bracketed placeholders chosen from a tree in a separate
' window. Pressing F4 opens the selection window, or brings it back to the front if it is already
' open. On first open it fills the tree from PlatzhalterListe, wires the double-click, Enter and
' close handlers, and places the window just below the caret. Choosing a leaf node writes
' "[value]" into the text at the caret. The shared state is objPHTree: focus changes hide and
' reshow the window, closing it clears the reference so the next F4 builds a new one, and Unloaded
' detaches the handlers and closes it.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class EvrovanPlatzhalterTextBox : Inherits EvrovanTextBox

#Region "Deklarationen"

	''' <summary>
	''' Holds the one selection window belonging to this text box; Nothing means no window is open.
	''' </summary>
	Dim objPHTree As frmPlatzhalterWahl

#End Region

#Region "Initialisierung"

	''' <summary>
	''' Typed as Object so any collection the tree's ItemsSource accepts can be bound; it is read
	''' only when F4 creates a window, so later changes do not reach a tree that is already open.
	''' </summary>
	Public Shared ReadOnly PlatzhalterListeProperty As DependencyProperty = DependencyProperty.Register("PlatzhalterListe", GetType(Object), GetType(EvrovanPlatzhalterTextBox))

#End Region

#Region "Eigenschaften"

	Public Property PlatzhalterListe As Object
		Get
			Return GetValue(PlatzhalterListeProperty)
		End Get
		Set(value As Object)
			SetValue(PlatzhalterListeProperty, value)
		End Set
	End Property

#End Region

#Region "Ereignismethoden"

	Private Sub PlatzhalterAuswahlTree_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))

	End Sub

	Private Sub PlatzhalterAuswahlTree_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)
		' Only nodes without children insert a placeholder; a node with children is left for the
		' tree to expand.
		Dim objNode As clsVariableChildrenNode = CType(sender, TreeView).SelectedItem

		If objNode IsNot Nothing Then
			If objNode.Children.Count = 0 Then
				InsertPlatzhalter(CType(sender, TreeView).SelectedItem.Value)
			End If
		End If

	End Sub

	Private Sub PlatzhalterAuswahlTree_Closed(sender As Object, e As EventArgs)

		' Clearing the reference makes the next F4 build and wire up a fresh window.
		objPHTree = Nothing

	End Sub

	Private Sub PlatzhalterAuswahlTree_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)

		If e.Key = Key.Enter Then
			Dim objNode As clsVariableChildrenNode = CType(sender, TreeView).SelectedItem

			If objNode IsNot Nothing AndAlso objNode.Children.Count = 0 Then

				InsertPlatzhalter(CType(sender, TreeView).SelectedItem.Value)
			End If
			' Enter is marked handled whenever it is pressed, even on a node with children, so the
			' tree never processes it itself.
			e.Handled = True

		End If

	End Sub

	Private Sub EvrovanPlatzhalterTextBox_GotFocus(sender As Object, e As RoutedEventArgs) Handles Me.GotFocus

		' Reshows the window hidden by LostFocus, placed at the current caret.
		If objPHTree IsNot Nothing Then
			SetPHFormPos()
			objPHTree.Visibility = Visibility.Visible
		End If

	End Sub

	Private Sub SetPHFormPos()

		' The anchor is the caret's character rectangle, 30 units below its bottom edge, converted
		' to screen coordinates.
		Dim objRectangle As Rect = Me.GetRectFromCharacterIndex(Me.SelectionStart)
		Dim objPosition As Point = Me.PointToScreen(New Point(objRectangle.Left, objRectangle.Bottom + 30))
		Debug.Print("SetPHFormPos Point=" + objPosition.ToString)

		objPHTree.Top = objPosition.Y
		objPHTree.Left = objPosition.X

		objPHTree.Visibility = Visibility.Visible

		' Reads back where the window actually landed; Left and Top are in device-independent
		' units while PointToScreen returns pixels, so the two can differ.
		Dim ptFormPosition As Point = objPHTree.PointToScreen(New Point(0, 0))

		If Not ptFormPosition.X = objPosition.X Then
			If objPosition.X <> 0 AndAlso ptFormPosition.X <> 0 Then
				' Divides the requested position by the observed scale: a requested X of 200 that
				' lands at 250 gives a ratio of 1.25 and a new Left of 160; zero coordinates are
				' skipped so there is no division by zero.
				objPHTree.Left = objPosition.X / (ptFormPosition.X / objPosition.X)
			End If
		End If

		If Not ptFormPosition.Y = objPosition.Y Then
			If objPosition.Y = 0 OrElse ptFormPosition.Y = 0 Then
				' Leaving here skips only the Y correction; any X correction above has already
				' been applied.
				Exit Sub
			Else
				Debug.Print("1 SetPHFormPos Form Point=" + ptFormPosition.ToString)
				objPHTree.Top = (objPosition.Y / (ptFormPosition.Y / objPosition.Y))
				Debug.Print("1 SetPHFormPos Top=" + objPHTree.Top.ToString)
				ptFormPosition = objPHTree.PointToScreen(New Point(0, 0))
				Debug.Print("2 SetPHFormPos Form Point=" + ptFormPosition.ToString)
			End If
		End If

	End Sub


	Private Sub EvrovanPlatzhalterTextBox_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown

		If e.Key = Key.F4 Then

			If objPHTree Is Nothing Then
				objPHTree = New frmPlatzhalterWahl
				objPHTree.AuswahlTree.ItemsSource = PlatzhalterListe
				objPHTree.Show()
				AddHandler objPHTree.AuswahlTree.MouseDoubleClick, AddressOf PlatzhalterAuswahlTree_MouseDoubleClick
				AddHandler objPHTree.Closed, AddressOf PlatzhalterAuswahlTree_Closed
				AddHandler objPHTree.AuswahlTree.PreviewKeyDown, AddressOf PlatzhalterAuswahlTree_PreviewKeyDown
			End If

			objPHTree.Activate()

			' Switching Topmost on and then off brings an existing window to the front without
			' pinning it above other windows.
			objPHTree.Topmost = True
			objPHTree.Topmost = False

			' The tree is focused again after the window itself takes focus, so keyboard input
			' ends up on the tree.
			objPHTree.AuswahlTree.Focus()
			objPHTree.Focus()
			objPHTree.AuswahlTree.Focus()

			' Positioning comes after Show because SetPHFormPos reads back the screen origin of a
			' displayed window.
			SetPHFormPos()

		End If

	End Sub

	Private Sub InsertPlatzhalter(PH As String)

		' With the caret past the start, the current selection is replaced by "[PH]" and then
		' selected, so PH "Name" leaves a 6-character selection. At position 0 the text is
		' prefixed instead: Left(text, 0) is empty and Mid from 1 returns the whole text, so "abc"
		' becomes "[Name]abc" and any selection stays in place.
		Dim intStart As Integer = Me.SelectionStart

		If intStart > 0 Then
			Me.SelectedText = "[" + PH + "]"
			Me.SelectionStart = intStart
			Me.SelectionLength = PH.Length + 2
		Else
			Me.Text = Left(Me.Text, intStart) + "[" + PH + "]" + Mid(Me.Text, intStart + 1, Me.Text.Length)
		End If

	End Sub

	Private Sub EvrovanPlatzhalterTextBox_LostFocus(sender As Object, e As RoutedEventArgs) Handles Me.LostFocus

		' The window is hidden, not closed, so it can be reshown on GotFocus; it stays visible
		' when focus has moved to the window itself.
		If objPHTree IsNot Nothing AndAlso Not objPHTree.IsFocused Then
			objPHTree.Visibility = System.Windows.Visibility.Hidden
		End If

	End Sub

	Private Sub EvrovanPlatzhalterTextBox_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
		If objPHTree IsNot Nothing Then
			' Handlers are detached before the window is closed; any exception from Close is
			' ignored, and the reference is cleared regardless.
			RemoveHandler objPHTree.AuswahlTree.MouseDoubleClick, AddressOf PlatzhalterAuswahlTree_MouseDoubleClick
			RemoveHandler objPHTree.Closed, AddressOf PlatzhalterAuswahlTree_Closed
			RemoveHandler objPHTree.AuswahlTree.PreviewKeyDown, AddressOf PlatzhalterAuswahlTree_PreviewKeyDown

			Try
				objPHTree.Close()
			Catch ex As Exception
			End Try
			objPHTree = Nothing
		End If

	End Sub

#End Region

End Class
