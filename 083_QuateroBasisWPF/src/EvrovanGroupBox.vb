' GroupBox that takes part in an input schema (clsEvrovanEingabeschema) keyed by ControlID. Tab
' and Enter move focus through the schema's order, and in schema edit mode the box draws its tab
' index and joins the tab order when clicked. On focus it shows EvrovanStatusBarTextBlockText,
' either in an external TextBlock or, when none is set, in its own popup. The text is hidden again
' when focus is lost. The box also acts as a radio-button group whose selected EvrovanValue is
' exposed through EvrovanSelectedRadioButtonsValue. Navigation, badge drawing and click-to-add
' stay off until both ControlID and EvrovanEingabeschema are set.
Option Compare Text
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets

Public Class EvrovanGroupBox
    Inherits GroupBox
    Implements IEvrovanEingabeschemaControl

    ''' <summary>
    ''' Brushes saved by RemoveBackground for RestoreBackground; the flag keeps a second
    ''' RemoveBackground from overwriting them with Nothing.
    ''' </summary>
    Dim objBackground As Brush
    Dim objForeground As Brush
    Dim objBorder As Brush
    Dim blnBackgroundEntfernt As Boolean = False

    ''' <summary>
    ''' Saves and then clears the background, foreground and border brushes; calls while they are
    ''' already removed change nothing, so RestoreBackground gets back the brushes saved by the
    ''' first call.
    ''' </summary>
    Public Sub RemoveBackground()
        If Not blnBackgroundEntfernt Then
            objBackground = Me.Background
            objForeground = Me.Foreground
            objBorder = Me.BorderBrush
            Me.Background = Nothing
            Me.Foreground = Nothing
            Me.BorderBrush = Nothing
            blnBackgroundEntfernt = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the saved brushes back only after a RemoveBackground; otherwise the current brushes
    ''' stay.
    ''' </summary>
    Public Sub RestoreBackground()
        If blnBackgroundEntfernt Then
            Me.Background = objBackground
            Me.Foreground = objForeground
            Me.BorderBrush = objBorder
            blnBackgroundEntfernt = False
        End If
    End Sub

    Public Shared ReadOnly EvrovanEingabeschemaEditModeProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaEditMode", GetType(Boolean), GetType(EvrovanGroupBox), New PropertyMetadata(False, AddressOf EvrovanEingabeschemaEditModePropertyChanged))
    ''' <summary>
    ''' Exposed under the CLR name SearchInFrame; it's the frame handed to the schema for focus
    ''' moves and data-context updates.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaMainFrameProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaMainFrame", GetType(FrameworkElement), GetType(EvrovanGroupBox), New PropertyMetadata(Nothing))
    ''' <summary>
    ''' Schema that supplies the tab order and edit-mode rows; every member using it checks for
    ''' Nothing first.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschema", GetType(clsEvrovanEingabeschema), GetType(EvrovanGroupBox), New PropertyMetadata(Nothing))
    Public Shared ReadOnly EvrovanStatusBarStoryboardProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarStoryboard", GetType(Storyboard), GetType(EvrovanGroupBox))
    Public Shared ReadOnly EvrovanStatusBarTextBlockTextProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarTextBlockText", GetType(String), GetType(EvrovanGroupBox))
    Public Shared ReadOnly EvrovanStatusBarTextBlockProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarTextBlock", GetType(TextBlock), GetType(EvrovanGroupBox))
    ''' <summary>
    ''' Defaults to True, so Enter behaves like Tab unless turned off.
    ''' </summary>
    Public Shared ReadOnly EvrovanSendKeyTabOnKeyReturnProperty As DependencyProperty = DependencyProperty.Register("EvrovanSendKeyTabOnKeyReturn", GetType(Boolean), GetType(EvrovanGroupBox), New PropertyMetadata(True))
    Public Shared ReadOnly DoubleClickCommandProperty As DependencyProperty = DependencyProperty.Register("DoubleClickCommand", GetType(ICommand), GetType(EvrovanGroupBox))
    ''' <summary>
    ''' Two-way link to the radio buttons: setting it checks the matching button, and checking a
    ''' button writes its value back here.
    ''' </summary>
    Public Shared ReadOnly EvrovanSelectedRadioButtonsValueProperty As DependencyProperty = DependencyProperty.Register("EvrovanSelectedRadioButtonsValue", GetType(Object), GetType(EvrovanGroupBox), New PropertyMetadata(Nothing, AddressOf EvrovanSelectedRadioButtonsValuePropertyChanged))


    ''' <summary>
    ''' Entering edit mode strips the brushes and leaving it restores them; InvalidateVisual makes
    ''' OnRender draw or drop the tab index badge.
    ''' </summary>
    Private Shared Sub EvrovanEingabeschemaEditModePropertyChanged(source As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim debugcontrol As EvrovanGroupBox = CType(source, EvrovanGroupBox)
        If e.NewValue Then
            Debug.Print("Save background für EvrovanEingabeschemaControlID" & debugcontrol.ControlID)
            debugcontrol.RemoveBackground()
        Else
            Debug.Print("Restore background für EvrovanEingabeschemaControlID" & debugcontrol.ControlID)
            debugcontrol.RestoreBackground()
        End If
        debugcontrol.InvalidateVisual()
    End Sub
    Public Property EvrovanEingabeschemaEditMode() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanEingabeschemaEditModeProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanEingabeschemaEditModeProperty, value)
        End Set
    End Property

    Public Property SearchInFrame() As FrameworkElement
        Get
            Return DirectCast(GetValue(EvrovanEingabeschemaMainFrameProperty), FrameworkElement)
        End Get
        Set(value As FrameworkElement)
            SetValue(EvrovanEingabeschemaMainFrameProperty, value)
        End Set
    End Property
    Public Property EvrovanEingabeschema() As clsEvrovanEingabeschema
        Get
            Return DirectCast(GetValue(EvrovanEingabeschemaProperty), clsEvrovanEingabeschema)
        End Get
        Set(value As clsEvrovanEingabeschema)
            SetValue(EvrovanEingabeschemaProperty, value)
        End Set

    End Property
    ''' <summary>
    ''' Key of this box in the schema; the constructor sets it to an empty string, which turns off
    ''' schema navigation, badge drawing and click-to-add.
    ''' </summary>
    Public Property ControlID As String Implements IEvrovanEingabeschemaControl.ControlID

    Public Property EvrovanStatusBarStoryboard() As Storyboard
        Get
            Return GetValue(EvrovanStatusBarStoryboardProperty)
        End Get
        Set(ByVal value As Storyboard)
            SetValue(EvrovanStatusBarStoryboardProperty, value)
        End Set
    End Property

    Public Property DoubleClickCommand As ICommand
        Get
            Return GetValue(DoubleClickCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            SetValue(DoubleClickCommandProperty, value)
        End Set
    End Property

    Public Property EvrovanSelectedRadioButtonsValue() As Object 'Properties für EvrovanSelectedRadioButtonsValue binden.
        Get
            Return GetValue(EvrovanSelectedRadioButtonsValueProperty)
        End Get

        Set(ByVal value As Object)
            SetValue(EvrovanSelectedRadioButtonsValueProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Reruns the selection on every new value, including values written back by the buttons'
    ''' Checked handlers.
    ''' </summary>
    Private Shared Sub EvrovanSelectedRadioButtonsValuePropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim radbutgrp As EvrovanGroupBox = CType(source, EvrovanGroupBox)
        radbutgrp.SetSelectedValue(e.NewValue)
    End Sub

    ''' <summary>
    ''' Buttons whose EvrovanValue is Nothing are neither changed nor hooked. Checked handlers are
    ''' attached only on the first call, to the buttons found then.
    ''' </summary>
    Private Sub SetSelectedValue(ByVal value As Object) 'Property InvokeChanged in der Radiobuttongroup zur funktion(Selektieren des Buttons)für Auswahl aller Radiobuttons innerhalb der Gruppe.
        ' Only EvrovanRadioButton items returned by VisualTools.FindLogicalChildren for this box
        ' take part.
        Dim radioButtons As IEnumerable(Of EvrovanRadioButton) = VisualTools.FindLogicalChildren(Of EvrovanRadioButton)(Me)
        For Each s As EvrovanRadioButton In radioButtons 'Durchzählen aller RadioButtons innerhalb der Gruppe
            If Not s.EvrovanValue Is Nothing Then 'Der Value darf nicht "Nothing" sein.
                ' Equals compares type as well as content, so a stored Integer 1 doesn't match a
                ' button value of String "1" and leaves that button unchecked.
                If s.EvrovanValue.Equals(value) Then s.IsChecked = True Else s.IsChecked = False 'Wenn Buttonwert und Rückgabewert Gleich True dann als Selektiert markieren.
                If Not _RadioButtonsHandlerAdded Then 'Wenn _RadioButtonsHandlerAdded= False, wird der Changed Handler angemeldet
                    ' The handler writes the checked button's value back, which fires the property
                    ' callback and reruns this method; the flag keeps that rerun from adding more
                    ' handlers.
                    AddHandler s.Checked, Sub(sender As Object, e As RoutedEventArgs)
                                              EvrovanSelectedRadioButtonsValue = CType(sender, EvrovanRadioButton).EvrovanValue  'der später den Value an das Vaterobjekt wieder zurückgibt.
                                          End Sub
                End If
            End If
        Next
        _RadioButtonsHandlerAdded = True 'Hilfsvariable damit der Handler nur einmal angemeldet wird!!
    End Sub

    Public Property EvrovanStatusBarTextBlock() As TextBlock
        Get
            Return CType(GetValue(EvrovanStatusBarTextBlockProperty), TextBlock)
        End Get
        Set(ByVal value As TextBlock)
            SetValue(EvrovanStatusBarTextBlockProperty, value)
        End Set
    End Property
    Public Property EvrovanStatusBarTextBlockText() As String
        Get
            Return CType(GetValue(EvrovanStatusBarTextBlockTextProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(EvrovanStatusBarTextBlockTextProperty, value)
        End Set
    End Property

    Public Property EvrovanSendKeyTabOnKeyReturn() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanSendKeyTabOnKeyReturnProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanSendKeyTabOnKeyReturnProperty, value)
        End Set

    End Property

#Region "Veränderungs Status"
    ''' <summary>
    ''' Set to False whenever the box gets focus; nothing else in this class sets it.
    ''' </summary>
    Public Property Dirty As Boolean
    ''' <summary>
    ''' With Tab, or Enter when enabled, and with both ControlID and schema present, focus moves in
    ''' the schema's order, backwards while either Shift key is held, and the key is consumed.
    ''' </summary>
    Protected Overrides Sub OnPreviewKeyDown(e As KeyEventArgs)
        If (e.Key = Key.Tab OrElse (e.Key = Key.Enter AndAlso EvrovanSendKeyTabOnKeyReturn)) AndAlso ControlID <> "" AndAlso EvrovanEingabeschema IsNot Nothing Then
            If Keyboard.IsKeyDown(Key.LeftShift) OrElse Keyboard.IsKeyDown(Key.RightShift) Then
                EvrovanEingabeschema.FocusPrev(DataContext, SearchInFrame, ControlID)
            Else
                EvrovanEingabeschema.FocusNext(DataContext, SearchInFrame, ControlID)
            End If
            e.Handled = True
        ElseIf e.Key = Key.Enter AndAlso EvrovanSendKeyTabOnKeyReturn Then
            Dim newEventArgs As KeyEventArgs = New KeyEventArgs(Keyboard.PrimaryDevice, Keyboard.PrimaryDevice.ActiveSource, 0, Key.Tab)
            newEventArgs.RoutedEvent = Keyboard.KeyDownEvent
            InputManager.Current.ProcessInput(newEventArgs)
            e.Handled = True
        Else
            MyBase.OnPreviewKeyDown(e)
        End If
    End Sub
#End Region
#Region "Events für Statusbar Text bzw Popup"
    ''' <summary>
    ''' Popup and its TextBlock are created on first use in OnGotFocus and then reused.
    ''' </summary>
    Dim objPopUp As Primitives.Popup
    Dim objPopUpTextBlock As TextBlock
    Private Sub PopUpEinblenden()
        objPopUp.IsOpen = True
    End Sub
    Private Sub PopUpAusblenden()
        objPopUp.IsOpen = False
    End Sub

    ''' <summary>
    ''' Text goes to EvrovanStatusBarTextBlock when one is set, where EvrovanStatusBarStoryboard
    ''' runs or the block is made opaque at once; without a TextBlock it shows in a wheat-coloured
    ''' popup above the box.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As RoutedEventArgs) 'Einblendes des Textlabels entweder in Statusbar oder im Popup
        MyBase.OnGotFocus(e)
        Dirty = False
        If EvrovanStatusBarTextBlockText <> "" Then
            If Not EvrovanStatusBarTextBlock Is Nothing Then
                EvrovanStatusBarTextBlock.Visibility = Visibility.Visible
                EvrovanStatusBarTextBlock.Text = EvrovanStatusBarTextBlockText
                If Not EvrovanStatusBarStoryboard Is Nothing Then
                    EvrovanStatusBarStoryboard.Begin(EvrovanStatusBarTextBlock, True)
                Else
                    EvrovanStatusBarTextBlock.Opacity = 100.0
                End If

            Else
                If objPopUp Is Nothing Then
                    objPopUp = New Primitives.Popup
                    objPopUp.Placement = Primitives.PlacementMode.Top
                    objPopUp.PlacementTarget = Me
                    objPopUpTextBlock = New TextBlock
                    objPopUpTextBlock.Background = System.Windows.Media.Brushes.Wheat
                    objPopUp.Child = objPopUpTextBlock
                End If
                objPopUpTextBlock.Text = EvrovanStatusBarTextBlockText
                PopUpEinblenden()
            End If
        Else
            ' With no hint text, the status TextBlock is hidden rather than filled.
            If Not EvrovanStatusBarTextBlock Is Nothing Then EvrovanStatusBarTextBlock.Visibility = Visibility.Hidden
        End If
    End Sub

    ''' <summary>
    ''' Closes the popup only when no status TextBlock is set, matching where OnGotFocus put the
    ''' text.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As RoutedEventArgs) 'Ausblende des Textlabels entweder in Statusbar oder Popup.
        MyBase.OnLostFocus(e)
        If Not EvrovanStatusBarTextBlock Is Nothing Then
            EvrovanStatusBarTextBlock.Text = ""
            EvrovanStatusBarTextBlock.Visibility = Visibility.Hidden
            EvrovanStatusBarTextBlock.Opacity = 0.0

        ElseIf Not objPopUp Is Nothing Then
            PopUpAusblenden()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Keeps the schema's last data context and search frame current; this runs even while
    ''' ControlID is empty.
    ''' </summary>
    Private Sub EvrovanGroupBox_DataContextChanged(sender As Object, e As DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged 'Update LastDataContext_searchin in EvrovanEingabeschema wenn DataContext sich geändert hat.
        If EvrovanEingabeschema IsNot Nothing Then
            EvrovanEingabeschema.UpdateLastDataContext_SearchIn(sender.DataContext, SearchInFrame)
        End If
    End Sub

    ''' <summary>
    ''' Executes DoubleClickCommand with a Nothing parameter.
    ''' </summary>
    Private Sub EvrovanTextBox_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDoubleClick
        If DoubleClickCommand IsNot Nothing Then DoubleClickCommand.Execute(Nothing)
    End Sub

    ''' <summary>
    ''' In edit mode, draws a 30 × 20 badge at x = 20 just below the top border with the control's
    ''' TabIndex as text; it's skipped when the DataContext is a clsBasePosition whose
    ''' PositionGewaehlt is False.
    ''' </summary>
    Protected Overrides Sub OnRender(ByVal drawingContext As System.Windows.Media.DrawingContext)
        MyBase.OnRender(drawingContext)

        If EvrovanEingabeschemaEditMode AndAlso ControlID <> "" Then
            Debug.Print("EvrovanGroupBox.OnRender ControlID=" & ControlID)
            Dim itm As clsBasePosition = TryCast(DataContext, clsBasePosition)
            If itm Is Nothing OrElse itm.PositionGewaehlt Then
                Dim r2 As New Rect(20.0, BorderThickness.Top, 30.0, 20.0)
                ' A ControlID unknown to the schema is registered through AddControl, so rendering
                ' in edit mode alone adds the box to the schema.
                Dim EvrovanEingabeschemaControlrow As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema(ControlID)
                Dim blnIsNewControl As Boolean
                If EvrovanEingabeschemaControlrow Is Nothing Then
                    EvrovanEingabeschemaControlrow = EvrovanEingabeschema.AddControl(ControlID)
                    blnIsNewControl = True
                End If
                If Not EvrovanEingabeschemaControlrow Is Nothing Then
                    If blnIsNewControl OrElse EvrovanEingabeschemaControlrow.TabIndex = 0 Then 'Neues Control oder noch nie einen Tabindex gehabt hat
                        drawingContext.DrawRectangle(Brushes.Red, New Pen(Brushes.White, 1.0), r2)
                    Else
                        drawingContext.DrawRectangle(Brushes.Yellow, New Pen(Brushes.White, 1.0), r2)
                    End If
                    ' TabIndex is turned into text implicitly; with TabIndex 3 the yellow badge
                    ' reads 3, drawn 5 units below the top of the border.
                    Dim formattedText As New FormattedText(EvrovanEingabeschemaControlrow.TabIndex,
                                                    System.Globalization.CultureInfo.GetCultureInfo("de-DE"),
                                                    System.Windows.FlowDirection.LeftToRight,
                                                    New Typeface("Arial"),
                                                    10.0,
                                                    Brushes.Black)
                    drawingContext.DrawText(formattedText, New Point(20.0, BorderThickness.Top + 5))
                End If
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' In schema edit mode, a click appends this box to the tab index list, but only when the
    ''' schema already holds a row for ControlID, which OnRender creates.
    ''' </summary>
    Private Sub EvrovanTextBox_PreviewMouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseDown
        If EvrovanEingabeschema IsNot Nothing AndAlso ControlID <> "" AndAlso EvrovanEingabeschema.EditMode Then
            Dim isExistingControl As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema(ControlID)
            If Not isExistingControl Is Nothing Then 'nur existierende Controls hinzufügen
                EvrovanEingabeschema.AddToTabIndexList(ControlID)  'TabIndexMode immer ein -> nur Hinzufügen
                '-------neuzeichnen erzwingen
                EvrovanEingabeschema.EditMode = False
                EvrovanEingabeschema.EditMode = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Colours come from EvrovanFarboptionen: the border brush is replaced only when one is
    ''' configured, while the thickness is always set.
    ''' </summary>
    Public Sub New()
        ControlID = ""
        Dim clr As New EvrovanFarboptionen
        If Not clr.EvrovanGroupBox_BorderBrush Is Nothing Then Me.BorderBrush = clr.EvrovanGroupBox_BorderBrush
        Me.BorderThickness = New Thickness(clr.EvrovanGroupBox_BorderThickness)
    End Sub
    Dim _RadioButtonsHandlerAdded As Boolean = False
End Class
