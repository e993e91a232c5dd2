' A WPF button that takes part in an input-schema workflow keyed by its ControlID string. While
' EvrovanEingabeschemaEditMode is True, the property-changed callback saves and clears Background
' and Foreground. In that mode OnRender draws a 20x20 marker beside the button showing the
' control's tab index from the schema row, and a preview mouse click appends the control to the
' schema's tab order. Outside schema edit mode, gaining focus does one of two things: it shows the
' schema's hint text in a popup above the button, or it runs the bound command and then calls the
' schema's FocusNext with SearchInFrame.
Option Compare Text

Imports System.Diagnostics
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Controls.Primitives
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports System.Windows.Controls

Public Class EvrovanButton
	Inherits Button
	Implements IEvrovanEingabeschemaControl

	''' <summary>
	''' These fields hold the brushes that RemoveBackground cleared, so that RestoreBackground can
	''' put them back.
	''' </summary>
	Private objBackground As Brush
	Private objForeground As Brush
	''' <summary>
	''' Guards the saved brushes: RemoveBackground only saves while this is False, and
	''' RestoreBackground only restores while it is True.
	''' </summary>
	Private blnBackgroundEntfernt As Boolean = False

	''' <summary>
	''' Defaults to False. Every change runs EvrovanEingabeschemaEditModePropertyChanged, which
	''' hides or restores the brushes.
	''' </summary>
	Public Shared ReadOnly EvrovanEingabeschemaEditModeProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaEditMode", GetType(Boolean), GetType(EvrovanButton), New PropertyMetadata(False, AddressOf EvrovanEingabeschemaEditModePropertyChanged))
	''' <summary>
	''' Im Eingabeschemaeditmodus wird der Hintergrund ausgeblendet und ein Hinweis angezeigt.
	''' </summary>
	Public Property EvrovanEingabeschemaEditMode() As Boolean
		Get
			Return CBool(GetValue(EvrovanEingabeschemaEditModeProperty))
		End Get
		Set(ByVal value As Boolean)
			SetValue(EvrovanEingabeschemaEditModeProperty, value)
		End Set
	End Property

	''' <summary>
	''' Führt dazu, dass das nächste Element fokussiert wird, auch wenn es weit du in einem anderen ContentControl liegt.</summary>
	Public Shared ReadOnly EvrovanEingabeschemaMainFrameProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaMainFrame", GetType(FrameworkElement), GetType(EvrovanButton), New PropertyMetadata(Nothing))
	''' <summary>
	''' Only read in OnGotFocus, where it is passed to FocusNext as the element to search in.
	''' </summary>
	Public Property SearchInFrame() As FrameworkElement
		Get
			Return CType(GetValue(EvrovanEingabeschemaMainFrameProperty), FrameworkElement)
		End Get
		Set(ByVal value As FrameworkElement)
			SetValue(EvrovanEingabeschemaMainFrameProperty, value)
		End Set
	End Property

	Public Property EvrovanEingabeschema() As clsEvrovanEingabeschema
		Get
			Return CType(GetValue(EvrovanEingabeschemaProperty), clsEvrovanEingabeschema)
		End Get
		Set(ByVal value As clsEvrovanEingabeschema)
			SetValue(EvrovanEingabeschemaProperty, value)
		End Set
	End Property
	Public Shared ReadOnly EvrovanEingabeschemaProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschema", GetType(clsEvrovanEingabeschema), GetType(EvrovanButton), New PropertyMetadata(Nothing))

	''' <summary>
	''' ControlID starts empty, which keeps OnRender and the mouse handler inactive until an ID is
	''' assigned.
	''' </summary>
	Public Sub New()
		ControlID = ""
	End Sub

	''' <summary>
	''' A second call before RestoreBackground does nothing, so the brushes saved first are not
	''' overwritten with Nothing.
	''' </summary>
	Public Sub RemoveBackground()
		If Not blnBackgroundEntfernt Then
			objBackground = Background
			objForeground = Foreground
			Background = Nothing
			Foreground = Nothing
			blnBackgroundEntfernt = True
		End If
	End Sub
	''' <summary>
	''' Does nothing unless RemoveBackground ran first, so the initially empty fields never replace
	''' brushes set later.
	''' </summary>
	Public Sub RestoreBackground()
		If blnBackgroundEntfernt Then
			Background = objBackground
			Foreground = objForeground
			blnBackgroundEntfernt = False
		End If
	End Sub
	''' <summary>
	''' The cast relies on the property being registered for EvrovanButton. InvalidateVisual at the
	''' end makes OnRender run again, so the marker appears or disappears with the mode.
	''' </summary>
	Private Shared Sub EvrovanEingabeschemaEditModePropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
		Dim ctl As EvrovanButton = CType(source, EvrovanButton)
		If CBool(e.NewValue) Then
			Debug.Print("Save background für EvrovanEingabeschemaControlID" & ctl.ControlID)
			ctl.RemoveBackground()
		Else
			Debug.Print("Restore background für EvrovanEingabeschemaControlID" & ctl.ControlID)
			ctl.RestoreBackground()
		End If
		ctl.InvalidateVisual()
	End Sub
	Public Property ControlID() As String Implements IEvrovanEingabeschemaControl.ControlID

	''' <summary>
	''' In Edit Mode Hintergrund löschen, ÜberlayAnsicht dar machen
	''' </summary>
	Protected Overrides Sub OnRender(ByVal drawingContext As DrawingContext)
		MyBase.OnRender(drawingContext)
		If EvrovanEingabeschema IsNot Nothing AndAlso EvrovanEingabeschemaEditMode AndAlso ControlID <> "" Then
			Dim Auftragsposition As clsBasePosition
			Auftragsposition = TryCast(DataContext, clsBasePosition)
			' If the DataContext is a clsBasePosition, the marker is drawn only for a selected
			' position. Any other DataContext, including Nothing, always draws it.
			If Auftragsposition Is Nothing OrElse Auftragsposition.PositionGewaehlt Then
				' The square sits 20 units left of the inner border edge. For example, with a left
				' border of 1 it spans x = -19 to 1, so most of it lies outside the button.
				Dim rect As New Rect(BorderThickness.Left - 20, BorderThickness.Top, 20, 20)
				Dim row As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema.Item(ControlID)
				Dim blnNeu As Boolean = False
				' A control without a schema row gets one added during rendering. If AddControl
				' returns Nothing, no marker is drawn.
				If row Is Nothing Then
					row = EvrovanEingabeschema.AddControl(ControlID)
					blnNeu = True
				End If
				If row IsNot Nothing Then
					' The marker is red for a newly added row or TabIndex 0, and yellow with the
					' number otherwise.
					If blnNeu OrElse row.TabIndex = 0 Then
						drawingContext.DrawRectangle(Brushes.Red, New Pen(Brushes.White, 1), rect)
					Else
						drawingContext.DrawRectangle(Brushes.Yellow, New Pen(Brushes.White, 1), rect)
						Dim ft As New FormattedText(CStr(row.TabIndex), System.Globalization.CultureInfo.GetCultureInfo("de-DE"), System.Windows.FlowDirection.LeftToRight, New Typeface("Arial"), 10, Brushes.Black)
						' The number is centred vertically. For example, with a text height of 12:
						' y = top + 20/2 - 6 = top + 4.
						drawingContext.DrawText(ft, New Point(rect.Left, rect.Top + (rect.Height / 2) - (ft.Height / 2)))
					End If
				End If
			End If
		End If
	End Sub

	Private Sub EvrovanCheckBox_PreviewMouseDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs) Handles MyBase.PreviewMouseDown
		' Tests the schema's own EditMode rather than this button's EvrovanEingabeschemaEditMode
		' property.
		If EvrovanEingabeschema IsNot Nothing AndAlso ControlID <> "" AndAlso EvrovanEingabeschema.EditMode Then
			Dim row As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema.Item(ControlID)
			' Only controls that already have a row are added to the tab list; other clicks fall
			' through to normal button handling.
			If row IsNot Nothing Then
				EvrovanEingabeschema.AddToTabIndexList(ControlID)
				' Writes False and then True to the schema's EditMode, leaving it True. Handled
				' then stops the click from reaching the button, so no Click fires.
				EvrovanEingabeschema.EditMode = False
				EvrovanEingabeschema.EditMode = True
				e.Handled = True
			End If
		End If
	End Sub

	''' <summary>
	''' The popup is created on the first focus that has a hint text and reused afterwards.
	''' OnLostFocus closes it.
	''' </summary>
	Private objPopUp As Popup
	Private objPopUpTextBlock As TextBlock

	Private Sub PopUpEinblenden()
		objPopUp.IsOpen = True
	End Sub

	Private Sub PopUpAusblenden()
		objPopUp.IsOpen = False
	End Sub

	Protected Overrides Sub OnGotFocus(ByVal e As RoutedEventArgs)
		MyBase.OnGotFocus(e)
		' Without a schema, or while the schema is in edit mode, gaining focus has no further
		' effect.
		If EvrovanEingabeschema Is Nothing OrElse EvrovanEingabeschema.EditMode Then
			Return
		End If
		' ControlID must convert to an integer here. The hint is fetched once for this check and
		' again for display.
		If EvrovanEingabeschema.GetHinweisText(CInt(ControlID)) <> "" Then
			If objPopUp Is Nothing Then
				objPopUp = New Popup
				objPopUp.Placement = System.Windows.Controls.Primitives.PlacementMode.Top
				objPopUp.PlacementTarget = Me
				objPopUpTextBlock = New TextBlock()
				objPopUpTextBlock.Background = Brushes.Wheat
				objPopUp.Child = objPopUpTextBlock
			End If
			objPopUpTextBlock.Text = EvrovanEingabeschema.GetHinweisText(CInt(ControlID))
			PopUpEinblenden()
			' When a hint is shown, the command is not run and FocusNext is not called.
			Return
		End If

		' With no hint, gaining focus by itself runs the command if it can execute, before
		' FocusNext is called.
		If Command IsNot Nothing AndAlso Command.CanExecute(CommandParameter) Then
			Command.Execute(CommandParameter)
		End If

		EvrovanEingabeschema.FocusNext(DataContext, SearchInFrame, ControlID)
	End Sub

	Protected Overrides Sub OnLostFocus(ByVal e As RoutedEventArgs)
		MyBase.OnLostFocus(e)
		' objPopUp stays Nothing until a hint has been shown once, hence the check.
		If objPopUp IsNot Nothing Then
			PopUpAusblenden()
		End If
	End Sub


End Class
