' Wraps a WPF ComboBox so it can take part in an input scheme keyed by ControlID. Tab, and Return
' when enabled, ask the scheme for the next or previous control, while Up/Down on a closed list
' move the record of the data context. In edit mode the control strips its background and paints a
' tab-index badge beside itself; a click then adds it to the tab order, or with Shift edits its
' hint text. On focus it shows a hint, either in an external status-bar TextBlock or in a small
' popup created on demand, and fills in a stored default value. The flag blnKeyDownBeiDropDownOpen
' is set in OnPreviewKeyDown and read in the SelectionChanged handler to decide whether a
' selection should send a synthetic Tab. With Option Compare Text, every = and <> string test
' here, including control-name matching in FindChild, ignores case.
Option Compare Text

Imports System
Imports System.DateTime
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports Xceed.Wpf.Toolkit.Primitives
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.DataSets

''' <summary>
''' ComboBox taking part in an input scheme (clsEvrovanEingabeschema): tab order, hint texts and
''' default values keyed by ControlID, with an edit mode for changing them.
''' </summary>
Public Class EvrovanComboBox
    Inherits ComboBox
    Implements IEvrovanEingabeschemaControl

    '2016-09-28 Anzeigen der Eingabeschema-tab index sowie blauer Rahmen bei Control mit Doppelclick Event

    ' 2016_07_20
    ' ComboBox EingabeSchema und EvrovanStatusBarText editierbare Eigenschaften initialisieren.

#Region "XAML-Properties"

    ''' <summary>
    ''' Defaults to False. The callback runs only on a real change of value, so each switch on saves
    ''' and strips the look, and each switch off puts it back.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaEditModeProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaEditMode", GetType(Boolean), GetType(EvrovanComboBox), New PropertyMetadata(False, AddressOf EvrovanEingabeschemaEditModePropertyChanged))
    ''' <summary>
    ''' Exposed through the SearchInFrame property. That root is handed to the scheme's focus calls
    ''' and to its data-context update.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaMainFrameProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaMainFrame", GetType(FrameworkElement), GetType(EvrovanComboBox), New PropertyMetadata(Nothing))
    ''' <summary>
    ''' When this is Nothing, all scheme behaviour is skipped: tab routing, edit-mode clicks, the
    ''' badge, hints and default values.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschema", GetType(clsEvrovanEingabeschema), GetType(EvrovanComboBox), New PropertyMetadata(Nothing))
    ''' <summary>
    ''' If this storyboard is set, it is started whenever a hint is shown, either on the status-bar
    ''' TextBlock or with this control as its containing object.
    ''' </summary>
    Public Shared ReadOnly EvrovanStatusBarStoryboardProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarStoryboard", GetType(Storyboard), GetType(EvrovanComboBox))
    ''' <summary>
    ''' The hint text shown on GotFocus. An empty string shows nothing.
    ''' </summary>
    Public Shared ReadOnly EvrovanStatusBarTextBlockTextProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarTextBlockText", GetType(String), GetType(EvrovanComboBox))
    ''' <summary>
    ''' If this is set, the GotFocus hint goes into this TextBlock. Otherwise it goes into the
    ''' control's own popup.
    ''' </summary>
    Public Shared ReadOnly EvrovanStatusBarTextBlockProperty As DependencyProperty = DependencyProperty.Register("EvrovanStatusBarTextBlock", GetType(TextBlock), GetType(EvrovanComboBox))
    Public Shared ReadOnly EvrovanSelectAllOnGotFocusProperty As DependencyProperty = DependencyProperty.Register("EvrovanSelectAllOnGotFocus", GetType(Boolean), GetType(EvrovanComboBox))
    ''' <summary>
    ''' Defaults to True, so Return acts like Tab unless this is turned off.
    ''' </summary>
    Public Shared ReadOnly EvrovanSendKeyTabOnKeyReturnProperty As DependencyProperty = DependencyProperty.Register("EvrovanSendKeyTabOnKeyReturn", GetType(Boolean), GetType(EvrovanComboBox), New PropertyMetadata(True))

    ''' <summary>
    ''' Defaults to False. When True, picking an item from the open dropdown without a key press
    ''' moves focus on with a synthetic Tab.
    ''' </summary>
    Public Shared ReadOnly EvrovanSendKeyTabOnDropDownSelectProperty As DependencyProperty = DependencyProperty.Register("EvrovanSendKeyTabOnDropDownSelect", GetType(Boolean), GetType(EvrovanComboBox), New PropertyMetadata(False))

    'new in v4
    Public Shared ReadOnly DoubleClickCommandProperty As DependencyProperty = DependencyProperty.Register("DoubleClickCommand", GetType(ICommand), GetType(EvrovanComboBox), New PropertyMetadata(Nothing, AddressOf DependencyPropChanged))

    ''' <summary>
    ''' Defaults to Integer.MaxValue. The callback forwards the value to the template's editable
    ''' TextBox.
    ''' </summary>
    Public Shared ReadOnly EvrovanMaxLengthProperty As DependencyProperty = DependencyProperty.Register("EvrovanMaxLength", GetType(Integer), GetType(EvrovanComboBox), New PropertyMetadata(Integer.MaxValue, AddressOf OnEvrovanMaxLengthChanged))

#End Region

#Region "Variable-Declarations"

    ''' <summary>
    ''' These four fields hold a snapshot of the normal look, taken by RemoveBackground and written
    ''' back by RestoreBackground.
    ''' </summary>
    Private objBackground As Brush
    Private objForeground As Brush
    Private objBorderThickness As Thickness
    Private objBorderBrush As Brush

    ''' <summary>
    ''' This is True between RemoveBackground and RestoreBackground. It stops a second Remove from
    ''' overwriting the snapshot with the stripped edit-mode look.
    ''' </summary>
    Private blnBackgroundEntfernt As Boolean = False
#End Region

    Public Sub New()
        MyBase.New()

        ' An empty ControlID means the control is not in the scheme. Tab routing, edit clicks and
        ' the badge all require a non-empty ID.
        ControlID = ""
        DoubleClickCommandParameter = Nothing
    End Sub

    ''' <summary>
    ''' Sets a transparent background, a 2 px border and a Foreground of Nothing. BorderBrush is
    ''' saved but left unchanged here.
    ''' </summary>
    Public Sub RemoveBackground()
        If blnBackgroundEntfernt Then
            Exit Sub
        End If

        objBackground = Background
        objForeground = Foreground
        objBorderThickness = BorderThickness
        objBorderBrush = BorderBrush

        Background = Brushes.Transparent
        BorderThickness = New Thickness(2)
        Foreground = Nothing

        blnBackgroundEntfernt = True
    End Sub

    ''' <summary>
    ''' Does nothing unless RemoveBackground ran before, so the saved fields are never applied while
    ''' they are still empty.
    ''' </summary>
    Public Sub RestoreBackground()
        If Not blnBackgroundEntfernt Then
            Exit Sub
        End If

        Background = objBackground
        Foreground = objForeground
        BorderThickness = objBorderThickness
        BorderBrush = objBorderBrush

        blnBackgroundEntfernt = False
    End Sub

    ''' <summary>
    ''' The change callback for the edit-mode property. It maps True to RemoveBackground and False
    ''' to RestoreBackground.
    ''' </summary>
    Private Shared Sub EvrovanEingabeschemaEditModePropertyChanged(source As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Dim objComboBox As EvrovanComboBox = DirectCast(source, EvrovanComboBox)

        If CBool(e.NewValue) Then
            Debug.Print("Save background für EvrovanEingabeschemaControlID" & objComboBox.ControlID)
            objComboBox.RemoveBackground()
        Else
            Debug.Print("Restore background für EvrovanEingabeschemaControlID" & objComboBox.ControlID)
            objComboBox.RestoreBackground()
        End If

        ' Forces OnRender to run again, so the tab-index badge appears or disappears together with
        ' the mode.
        objComboBox.InvalidateVisual()
    End Sub

#Region "XAML-Properties"

    Public Property EvrovanEingabeschemaEditMode() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanEingabeschemaEditModeProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanEingabeschemaEditModeProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Backed by EvrovanEingabeschemaMainFrameProperty, despite the different name.
    ''' </summary>
    Public Property SearchInFrame() As FrameworkElement
        Get
            Return GetValue(EvrovanEingabeschemaMainFrameProperty)
        End Get
        Set(value As FrameworkElement)
            SetValue(EvrovanEingabeschemaMainFrameProperty, value)
        End Set
    End Property

    Public Property EvrovanEingabeschema() As clsEvrovanEingabeschema
        Get
            Return GetValue(EvrovanEingabeschemaProperty)
        End Get
        Set(value As clsEvrovanEingabeschema)
            SetValue(EvrovanEingabeschemaProperty, value)
        End Set
    End Property

#End Region

#Region "Implements-Properties"
    ''' <summary>
    ''' This is the key used for every scheme lookup: tab order, hint text, default value and the
    ''' badge.
    ''' </summary>
    Public Property ControlID As String Implements IEvrovanEingabeschemaControl.ControlID
    ''' <summary>
    ''' A plain CLR property, so it cannot be a binding target. It is passed to
    ''' DoubleClickCommand.Execute on a double-click.
    ''' </summary>
    Public Property DoubleClickCommandParameter As Object

#End Region

    ' new in v4
    Private Shared Sub DependencyPropChanged(source As DependencyObject, e As DependencyPropertyChangedEventArgs)

        Dim objComboBox As EvrovanComboBox = DirectCast(source, EvrovanComboBox)

        If e.Property.Name = "DoubleClickCommand" Then

        End If

    End Sub

#Region "XAML-Properties"

    ''' <summary>
    ''' The PART_EditableTextBox exists only once the template is applied, so the value is pushed in
    ''' a Loaded handler and takes effect at the next Loaded event. Each change adds one more
    ''' handler. For example, setting 10 and then 20 before loading adds two handlers, which run in
    ''' order and leave MaxLength at 20.
    ''' </summary>
    Private Shared Sub OnEvrovanMaxLengthChanged(ByVal obj As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        'new in v4
        Dim objComboBox As EvrovanComboBox = TryCast(obj, EvrovanComboBox)
        If objComboBox Is Nothing Then
            Return
        End If
        AddHandler objComboBox.Loaded, Sub(s, args)
                                           ' The search matches by exact type and then by name. If
                                           ' no such TextBox is in the template, the limit is
                                           ' simply not applied.
                                           Dim tb As TextBox = FindChild(objComboBox, "PART_EditableTextBox", GetType(TextBox))
                                           If tb Is Nothing Then
                                               Return
                                           End If
                                           tb.SetValue(TextBox.MaxLengthProperty, e.NewValue)
                                       End Sub
    End Sub

    Public Property EvrovanMaxLength() As Integer
        Get
            Return DirectCast(GetValue(EvrovanMaxLengthProperty), Integer)
        End Get
        Set(ByVal value As Integer)
            SetValue(EvrovanMaxLengthProperty, value)
        End Set
    End Property


    Public Property DoubleClickCommand() As ICommand
        Get
            Return GetValue(DoubleClickCommandProperty)
        End Get
        Set(ByVal value As ICommand)
            SetValue(DoubleClickCommandProperty, value)
        End Set
    End Property


    Public Property EvrovanStatusBarStoryboard() As Storyboard
        Get
            Return GetValue(EvrovanStatusBarStoryboardProperty)
        End Get
        Set(ByVal value As Storyboard)
            SetValue(EvrovanStatusBarStoryboardProperty, value)
        End Set
    End Property

    Public Property EvrovanStatusBarTextBlock() As TextBlock
        Get
            Return GetValue(EvrovanStatusBarTextBlockProperty)
        End Get
        Set(ByVal value As TextBlock)
            SetValue(EvrovanStatusBarTextBlockProperty, value)
        End Set
    End Property

    Public Property EvrovanStatusBarTextBlockText() As String
        Get
            Return DirectCast(GetValue(EvrovanStatusBarTextBlockTextProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(EvrovanStatusBarTextBlockTextProperty, value)
        End Set
    End Property

    Public Property EvrovanSelectAllOnGotFocus() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanSelectAllOnGotFocusProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanSelectAllOnGotFocusProperty, value)
        End Set
    End Property

    Public Property EvrovanSendKeyTabOnKeyReturn() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanSendKeyTabOnKeyReturnProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanSendKeyTabOnKeyReturnProperty, value)
        End Set
    End Property

    Public Property EvrovanSendKeyTabOnDropDownSelect() As Boolean
        Get
            Return DirectCast(GetValue(EvrovanSendKeyTabOnDropDownSelectProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanSendKeyTabOnDropDownSelectProperty, value)
        End Set
    End Property

#End Region

#Region "Implements-Properties"
    ''' <summary>
    ''' Reset to False on every OnGotFocus.
    ''' </summary>
    Public Property Dirty As Boolean
#End Region

#Region "Event-Handling"

    ' Override the OnPreviewKeyDown method so that it modifies
    ' any keyboard input that is sent to the control. 
    Dim blnKeyDownBeiDropDownOpen As Boolean = False
    ''' <summary>
    ''' The branches are tested in order. Tab, or Return with the flag, goes to the scheme when
    ''' ControlID and the scheme are set. Return alone is turned into a Tab. Shift+Down opens the
    ''' list. Up and plain Down on a closed list move the record. Everything else, including Tab
    ''' without a scheme, goes to the base class. blnKeyDownBeiDropDownOpen is updated only in the
    ''' last branch.
    ''' </summary>
    Protected Overrides Sub OnPreviewKeyDown(e As KeyEventArgs)

        If (e.Key = Key.Tab OrElse (e.Key = Key.Return AndAlso EvrovanSendKeyTabOnKeyReturn)) AndAlso
           ControlID <> "" AndAlso
           EvrovanEingabeschema IsNot Nothing Then

            ' Marked handled so that WPF's own Tab navigation does not move focus a second time
            ' after the scheme has done so.
            e.Handled = True
            If Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse
               Keyboard.IsKeyDown(Input.Key.RightShift) Then
                EvrovanEingabeschema.FocusPrev(DataContext, SearchInFrame, ControlID)
            Else
                EvrovanEingabeschema.FocusNext(DataContext, SearchInFrame, ControlID)
            End If

        ElseIf e.Key = Key.Return AndAlso EvrovanSendKeyTabOnKeyReturn Then
            ' Return with no scheme or no ControlID: a Tab key-down is injected into the input
            ' manager, so the normal keyboard navigation moves focus as if Tab had been pressed.
            Dim newKeyDownArgs = New KeyEventArgs(Keyboard.PrimaryDevice,
                       Keyboard.PrimaryDevice.ActiveSource,
                       0,
                       Key.Tab) With {.RoutedEvent = Keyboard.KeyDownEvent}
            InputManager.Current.ProcessInput(newKeyDownArgs)
            ' Marking the Return handled keeps it away from the base ComboBox.
            e.Handled = True

        ElseIf e.Key = Key.Down AndAlso (Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse
                                         Keyboard.IsKeyDown(Input.Key.RightShift)) AndAlso
               Not IsDropDownOpen Then

            ' Shift+Down is reserved for opening the list, because plain Down on a closed list is
            ' used for record navigation below.
            IsDropDownOpen = True
            e.Handled = True

        ElseIf (e.Key = Key.Up OrElse
                (e.Key = Key.Down AndAlso Not (Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse
                                             Keyboard.IsKeyDown(Input.Key.RightShift)))) AndAlso
                                             Not IsDropDownOpen Then

            ' Up and Down with a closed dropdown move the record when the data context implements
            ' IEvrovanEingabeschemaToModel. Otherwise the base class handles them and changes the
            ' selection.
            Dim objISEtoModel As IEvrovanEingabeschemaToModel = TryCast(DataContext, IEvrovanEingabeschemaToModel)

            ' The record is moved only when the data context implements
            ' IEvrovanEingabeschemaToModel. In that case the base class does not get the key here.
            If objISEtoModel IsNot Nothing Then
                If e.Key = Key.Up Then
                    objISEtoModel.MovePrev()
                Else
                    objISEtoModel.MoveNext()
                End If
            Else
                MyBase.OnPreviewKeyDown(e)
            End If
        Else
            ' Remembers whether the list was already open when this key went down. For example,
            ' Down on an open list sets True, and the following SelectionChanged then sends no
            ' Tab, so browsing the list with arrow keys keeps focus here.
            If EvrovanSendKeyTabOnDropDownSelect Then
                blnKeyDownBeiDropDownOpen = IsDropDownOpen    'wenn Dropdown noch nicht geöffnet ist
            Else
                blnKeyDownBeiDropDownOpen = False
            End If

            ' Keys not handled above, such as Escape, F2, F3, Up/Down on an open list, and Tab
            ' without a scheme, keep the ComboBox's normal behaviour.
            MyBase.OnPreviewKeyDown(e)
        End If
    End Sub


    ''' <summary>
    ''' Assumes that objPopUp already exists. Both callers create it before calling this.
    ''' </summary>
    Private Sub PopUpEinblenden()
        objPopUp.IsOpen = True
        If EvrovanStatusBarStoryboard IsNot Nothing Then

            EvrovanStatusBarStoryboard.Begin(Me)

        End If
    End Sub

    Private Sub PopUpAusblenden()
        objPopUp.IsOpen = False
    End Sub

    ''' <summary>
    ''' First resets Dirty. Then it shows EvrovanStatusBarTextBlockText, if not empty, in the
    ''' external TextBlock, or otherwise in the popup.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(e As RoutedEventArgs)
        Debug.Print("->EvrovanComboBox.OnGotFocus")

        MyBase.OnGotFocus(e)
        Dirty = False

        If EvrovanStatusBarTextBlockText <> "" Then

            If EvrovanStatusBarTextBlock IsNot Nothing Then

                EvrovanStatusBarTextBlock.Text = EvrovanStatusBarTextBlockText
                EvrovanStatusBarTextBlock.Visibility = Visibility.Visible
                If EvrovanStatusBarStoryboard IsNot Nothing Then
                    ' Starts the storyboard on the TextBlock as a controllable storyboard. Without
                    ' a storyboard, the opacity is simply set so the text is visible at once.
                    EvrovanStatusBarStoryboard.Begin(EvrovanStatusBarTextBlock, True)
                Else
                    EvrovanStatusBarTextBlock.Opacity = 100
                End If

            Else

                ' The popup is created once and reused: a Wheat-coloured TextBlock placed above
                ' this control. Whichever of the two focus handlers runs first creates it.
                If objPopUp Is Nothing Then

                    objPopUp = New Primitives.Popup
                    objPopUp.Placement = PlacementMode.Top
                    objPopUp.PlacementTarget = Me
                    objPopUpTextBlock = New TextBlock
                    objPopUpTextBlock.Background = Brushes.Wheat
                    objPopUp.Child = objPopUpTextBlock

                End If

                objPopUpTextBlock.Text = EvrovanStatusBarTextBlockText
                PopUpEinblenden()

            End If

        End If

        ' The GotFocus event is marked handled. The flag is cleared so that a mouse pick right
        ' after focusing can trigger the synthetic Tab.
        e.Handled = True
        blnKeyDownBeiDropDownOpen = False
        Debug.Print("EvrovanComboBox.OnGotFocus->")
    End Sub

    ''' <summary>
    ''' Clears and hides the status-bar TextBlock, with opacity 0, so the next GotFocus starts from
    ''' a hidden state. Without a TextBlock it closes the popup instead.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(e As RoutedEventArgs)
        Debug.Print("->EvrovanComboBox.OnLostFocus")

        MyBase.OnLostFocus(e)

        If EvrovanStatusBarTextBlock IsNot Nothing Then

            EvrovanStatusBarTextBlock.Text = ""
            EvrovanStatusBarTextBlock.Visibility = Visibility.Hidden
            EvrovanStatusBarTextBlock.Opacity = 0

        ElseIf objPopUp IsNot Nothing Then

            PopUpAusblenden()

        End If

        e.Handled = True

        Debug.Print("EvrovanComboBox.OnLostFocus->")
    End Sub

    ''' <summary>
    ''' Repeats the hiding of OnLostFocus, because keyboard focus can leave, for example to another
    ''' focus scope, while logical focus stays on this control.
    ''' </summary>
    Protected Overrides Sub OnLostKeyboardFocus(e As KeyboardFocusChangedEventArgs)
        MyBase.OnLostKeyboardFocus(e)

        If EvrovanStatusBarTextBlock IsNot Nothing Then

            EvrovanStatusBarTextBlock.Text = ""
            EvrovanStatusBarTextBlock.Visibility = Visibility.Hidden
            EvrovanStatusBarTextBlock.Opacity = 0

        ElseIf objPopUp IsNot Nothing Then

            PopUpAusblenden()

        End If

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Tells the scheme the new data context together with the search root. sender is this control.
    ''' </summary>
    Private Sub EvrovanComboBox_DataContextChanged(sender As Object, e As DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged
        If EvrovanEingabeschema IsNot Nothing Then
            EvrovanEingabeschema.UpdateLastDataContext_SearchIn(sender.DataContext, SearchInFrame)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Runs only when a command is bound. DoubleClickCommandParameter is passed as the argument.
    ''' </summary>
    Private Sub EvrovanComboBox_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDoubleClick

        'new in v4
        If DoubleClickCommand IsNot Nothing Then
            DoubleClickCommand.Execute(DoubleClickCommandParameter)
        End If

    End Sub

    ''' <summary>
    ''' Reacts only while the scheme is in edit mode and this ControlID already has a scheme row.
    ''' Rows for new controls are added by OnRender. Shift+click opens the hint-text editor seeded
    ''' with the current hint and stores the result; a plain click adds the control to the tab-index
    ''' list.
    ''' </summary>
    Private Sub EvrovanComboBox_PreviewMouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseDown
        Dim objEingabeschemaItem As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        If EvrovanEingabeschema IsNot Nothing AndAlso ControlID <> "" Then
            If EvrovanEingabeschema.EditMode Then
                objEingabeschemaItem = EvrovanEingabeschema.Item(ControlID)
                If objEingabeschemaItem IsNot Nothing Then
                    If Keyboard.IsKeyDown(Input.Key.LeftShift) OrElse
                       Keyboard.IsKeyDown(Input.Key.RightShift) Then

                        EvrovanEingabeschema.SetHinweisText(ControlID, frmEingabeschemaHinweistext.EditHinweistext(EvrovanEingabeschema.GetHinweisText(ControlID)))
                    Else
                        EvrovanEingabeschema.AddToTabIndexList(ControlID)

                    End If

                    ' The scheme's EditMode is set off and back on, so whatever reacts to a change
                    ' of that property runs again after the edit.
                    EvrovanEingabeschema.EditMode = False
                    EvrovanEingabeschema.EditMode = True

                    ' Handling the preview mouse-down keeps the edit-mode click from reaching the
                    ' ComboBox, for example from opening its list.
                    e.Handled = True
                End If
            End If
        End If

    End Sub

#Region "Painting"

    ' Render-Event: <--------------------------------------------------------------

    Protected Overrides Sub OnRender(drawingContext As DrawingContext)
        ' The badge is drawn only when a scheme is set, the control's own edit-mode property is
        ' True, and ControlID is not empty. The data context must also be either not a
        ' clsBasePosition or one whose PositionGewaehlt is True.
        MyBase.OnRender(drawingContext) ' remember to call the base!
        Dim objBasePosition As clsBasePosition
        Dim rctTabIndexBox As Rect
        Dim objEingabeschemaItem As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow
        Dim blnControlIsNewAddedToEingabeschema As Boolean

        If EvrovanEingabeschema IsNot Nothing Then
            If EvrovanEingabeschemaEditMode Then
                If ControlID <> "" Then
                    objBasePosition = TryCast(DataContext, clsBasePosition)
                    If objBasePosition Is Nothing OrElse objBasePosition.PositionGewaehlt Then
                        ' A 20x20 box placed left of the control's left border. With the 2 px
                        ' edit-mode border, it spans x = -18 to 2.
                        rctTabIndexBox = New Rect(BorderThickness.Left - 20, BorderThickness.Top, 20, 20)
                        objEingabeschemaItem = EvrovanEingabeschema.Item(ControlID)
                        ' Rendering in edit mode is what enrols a new control: AddControl creates
                        ' its row in the scheme.
                        If objEingabeschemaItem Is Nothing Then
                            objEingabeschemaItem = EvrovanEingabeschema.AddControl(ControlID)
                            blnControlIsNewAddedToEingabeschema = True
                        End If
                        If objEingabeschemaItem IsNot Nothing Then
                            ' Red marks a control that is new or has TabIndex 0, so it is not yet
                            ' in the tab order. Yellow with the number marks one that is already
                            ' placed.
                            If blnControlIsNewAddedToEingabeschema OrElse objEingabeschemaItem.TabIndex = 0 Then
                                drawingContext.DrawRectangle(Brushes.Red, New Pen(Brushes.White, 1), rctTabIndexBox)
                            Else
                                drawingContext.DrawRectangle(Brushes.Yellow, New Pen(Brushes.White, 1), rctTabIndexBox)
                                Dim ftTabIndex As New FormattedText(
                                            CStr(objEingabeschemaItem.TabIndex),
                                            System.Globalization.CultureInfo.GetCultureInfo("de-DE"),
                                            FlowDirection.LeftToRight,
                                            New Typeface("Arial"),
                                            10, Brushes.Black)
                                ' Centres the number vertically in the box: top + 10 −
                                ' textHeight/2. For example, with a text height of 12 it is drawn
                                ' at top + 4.
                                drawingContext.DrawText(ftTabIndex, New Point(rctTabIndexBox.Left, rctTabIndexBox.Top + rctTabIndexBox.Height / 2 - ftTabIndex.Height / 2))
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a control with a bound double-click command gets the blue 2 px border. The previous
    ''' thickness is kept in objOldThickness for the LostFocus handler.
    ''' </summary>
    Private Sub EvrovanComboBox_GotFocus(sender As Object, e As RoutedEventArgs) Handles Me.GotFocus
        If DoubleClickCommand IsNot Nothing Then

            ' ... Save original setting of borderthickness property.
            objOldThickness = BorderThickness
            ' ... Change BorderBrush to a bright color.
            BorderBrush = Brushes.Blue
            ' ... Change BorderThickness.
            BorderThickness = New Thickness(2)
        End If
    End Sub

    Private Sub EvrovanComboBox_LostFocus(sender As Object, e As RoutedEventArgs) Handles Me.LostFocus

        ' Puts back only the thickness saved on GotFocus.
        If DoubleClickCommand IsNot Nothing Then
            'Wenn verloren dann den original anzeigeeigenschaften wieder einsetzen
            BorderThickness = objOldThickness

        End If

    End Sub


    ''' <summary>
    ''' Walks the visual tree depth-first. A child of another type is searched recursively. A child
    ''' of exactly the given type matches by name if a name is given, or matches directly if not.
    ''' Returns Nothing when the reference is Nothing or nothing matches.
    ''' </summary>
    Public Shared Function FindChild(_reference As DependencyObject, _childName As String, _childType As Type) As Object
        Dim foundChild As DependencyObject = Nothing
        If _reference IsNot Nothing Then
            Dim childrenCount As Integer = System.Windows.Media.VisualTreeHelper.GetChildrenCount(_reference)
            Dim i As Integer
            For i = 0 To childrenCount - 1
                Dim _child As DependencyObject = VisualTreeHelper.GetChild(_reference, i)
                ' The type must match exactly, so a subclass of the requested type does not count
                ' as a match.
                If _child.[GetType]() IsNot _childType Then
                    foundChild = FindChild(_child, _childName, _childType)
                ElseIf Not String.IsNullOrEmpty(_childName) Then
                    Dim frameworkElement As FrameworkElement = TryCast(_child, FrameworkElement)
                    If frameworkElement IsNot Nothing AndAlso frameworkElement.Name = _childName Then
                        foundChild = _child
                        Exit For
                    End If
                Else
                    foundChild = _child
                    Exit For
                End If
            Next
        End If
        Return foundChild
    End Function

    ''' <summary>
    ''' Sends a synthetic Tab only while the list is open, the last key-down did not happen on an
    ''' open list, and EvrovanSendKeyTabOnDropDownSelect is True. For example, a mouse pick from a
    ''' list opened by mouse moves focus on.
    ''' </summary>
    Private Sub EvrovanComboBox_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles Me.SelectionChanged
        Dim newKeyDownArgs As KeyEventArgs
        If IsDropDownOpen AndAlso Not blnKeyDownBeiDropDownOpen Then
            If EvrovanSendKeyTabOnDropDownSelect Then

                newKeyDownArgs = New KeyEventArgs(Keyboard.PrimaryDevice,
                               Keyboard.PrimaryDevice.ActiveSource,
                               0,
                               Key.Tab) With {.RoutedEvent = Keyboard.KeyDownEvent}

                InputManager.Current.ProcessInput(newKeyDownArgs)
            End If
        End If
    End Sub

#End Region

#Region "Popup"

    ''' <summary>
    ''' Created on demand by either focus handler, then shown and hidden by PopUpEinblenden and
    ''' PopUpAusblenden.
    ''' </summary>
    Private objPopUp As Primitives.Popup
    Private objPopUpTextBlock As TextBlock
    Private objMerker As Brush = Nothing
    ''' <summary>
    ''' Holds the BorderThickness saved by the GotFocus handler and put back by the LostFocus
    ''' handler.
    ''' </summary>
    Private objOldThickness As Thickness

#End Region

    ''' <summary>
    ''' Closes the popup when keyboard focus leaves, but only for controls that have a scheme.
    ''' </summary>
    Private Sub EvrovanComboBox_LostKeyboardFocus(sender As Object, e As KeyboardFocusChangedEventArgs) Handles Me.LostKeyboardFocus
        If EvrovanEingabeschema IsNot Nothing Then
            If objPopUp IsNot Nothing Then
                PopUpAusblenden()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Outside the scheme's edit mode, shows the scheme hint for ControlID in the popup and fills
    ''' in the default value. This always uses the popup, even when a status-bar TextBlock is set.
    ''' </summary>
    Private Sub EvrovanComboBox_GotKeyboardFocus(sender As Object, e As KeyboardFocusChangedEventArgs) Handles Me.GotKeyboardFocus
        Dim AlterBackground As Brush
        Dim objPresentationSource As PresentationSource

        ' Wenn echt FEld bekommen hat (nicht von 1 CB auf andere
        ' wenn focus von send verschwindz und hier gesatzt wird
        ' dann nart

        If EvrovanEingabeschema IsNot Nothing Then
            If Not EvrovanEingabeschema.EditMode Then
                If EvrovanEingabeschema.GetHinweisText(ControlID) <> "" Then
                    'Wenn PopUp nicht initiazlisiert, dann jetzt initialisieren
                    If objPopUp Is Nothing Then
                        objPopUp = New Primitives.Popup
                        objPopUp.Placement = PlacementMode.Top
                        objPopUp.PlacementTarget = Me
                        objPopUpTextBlock = New TextBlock
                        objPopUpTextBlock.Background = Brushes.Wheat
                        objPopUp.Child = objPopUpTextBlock
                    End If

                    objPopUpTextBlock.Text = EvrovanEingabeschema.GetHinweisText(ControlID)
                    PopUpEinblenden()
                End If
                ' The default is applied only to an empty text, so text the user has typed is
                ' never overwritten.
                If EvrovanEingabeschema.GetStandardwert(ControlID) <> "" AndAlso
                    (Text Is Nothing OrElse Text = "") Then
                    Text = EvrovanEingabeschema.GetStandardwert(ControlID)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the OnPreviewKeyDown override. F2 toggles select-all in the editable text. F3
    ''' offers to store the current text as the default value.
    ''' </summary>
    Private Sub EvrovanComboBox_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyDown
        If e.Key = Input.Key.F2 Then
            If Not IsReadOnly Then
                Dim objEvrovanTextbox As TextBox = FindChild(Me, "PART_EditableTextBox", GetType(TextBox))
                If objEvrovanTextbox IsNot Nothing Then
                    ' If all the text is already selected, F2 clears the selection; otherwise it
                    ' selects everything. For example, "Abc" fully selected gives 3 = 3, so the
                    ' selection is cleared. For empty text the comparison is 0 = 0, so nothing
                    ' visible changes.
                    If objEvrovanTextbox.SelectionLength = objEvrovanTextbox.Text.Length Then
                        objEvrovanTextbox.SelectionLength = 0
                    Else
                        objEvrovanTextbox.SelectAll()
                    End If
                    e.Handled = True
                End If
            End If
        ElseIf EvrovanEingabeschema IsNot Nothing Then
            ' This tests the control's own edit-mode property, not the scheme's EditMode.
            If Not EvrovanEingabeschemaEditMode AndAlso
               e.Key = Input.Key.F3 Then
                ' The default is stored only on an explicit Yes. The value is saved under this
                ' control's ControlID.
                If EvrovanWpfMsgBox.ShowSimple("Aktuellen Text als Vorgabe übernehmen?", "Eingabeschema Standardwert", "Ja, übernehmen", "Nicht übernehmen") = MsgBoxResult.Yes Then
                    EvrovanEingabeschema.SetStandardwert(ControlID, Text)
                End If
            End If
        End If
    End Sub
End Class
