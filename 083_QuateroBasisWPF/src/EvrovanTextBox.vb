' Extends the WPF TextBox with several additions: keyboard navigation driven by an input schema,
' status and hint popups on focus, an auto-complete list, a digits-only filter, a jump to another
' control at MaxLength, a double-click command, a read-only background, and an attached HasError
' that mirrors Validation.HasError. Dependency properties hold the settings, and the key, text,
' focus, mouse and render overrides and handlers read them. clsEvrovanEingabeschema supplies focus
' order, hints and default values for each ControlID. The auto-complete popup is built only if a
' non-empty list is set before Loaded. Option Compare Text makes the = and InStr string tests
' below case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Media
Imports System.Windows.Media.Animation
Imports System.Windows.Data
Imports System.Windows.Controls.Primitives
Imports System.Globalization
Imports Quatero.Basis.Datentypen
Imports System.Reflection
Imports System.Windows
Imports Quatero.Basis.Interfaces
Imports System.Windows.Input
Imports System.Windows.Controls

''' <summary>
''' Eigenes Textboxsteuerelement mit erweiterten Funktionen.
''' - Voreinstellung bei nicht leerem Statusbartext öffnet das Popup nach oben.
''' - Entfernen des Backgrounds des Textfeldes für Eingabeschemabearbeitung.
''' </summary>
Public Class EvrovanTextBox
  Inherits TextBox
  Implements IEvrovanEingabeschemaControl

  ''' <summary>
  ''' Background and Foreground brushes saved by RemoveBackground and put back by RestoreBackground.
  ''' </summary>
  Dim objBackground As Brush
  Dim objForeground As Brush
  ''' <summary>
  ''' Guards the saved brushes. A second RemoveBackground before a restore leaves them alone, so
  ''' Remove, Remove, Restore still brings back the original brushes and not Nothing.
  ''' </summary>
  Dim blnBackgroundEntfernt As Boolean = False

#Region " IEvrovanEingabeschemaControl-Eigenschaften"
  ''' <summary>
  ''' Key of this field in the input schema. While it is empty, schema navigation in
  ''' OnPreviewKeyDown, the badge in OnRender and the click handling in PreviewMouseDown are all
  ''' skipped.
  ''' </summary>
  Private _EvrovanEingabeschemaControlID As String = ""
  ''' <summary>
  ''' Text put back by OnTextChanged when the user empties the field by keyboard. For example, with
  ''' "0" here, deleting every character leaves "0".
  ''' </summary>
  Private _EvrovanDefaultBeiStringLeer As String = ""

  ''' <summary>
  ''' Edit-mode switch for the schema. Its callback clears or restores the brushes and forces a
  ''' redraw, so OnRender can add or drop the tab-order badge.
  ''' </summary>
  Public Shared ReadOnly EvrovanEingabeschemaEditModeProperty As DependencyProperty = _
    DependencyProperty.Register _
          ("EvrovanEingabeschemaEditMode", _
          GetType(Boolean), _
          GetType(EvrovanTextBox), _
          New PropertyMetadata(False, New PropertyChangedCallback(AddressOf EvrovanEingabeschemaEditModePropertyChanged)))

  ''' <summary>
  ''' Element handed to the schema as the area to search when focus moves. It is exposed through the
  ''' SearchInFrame property.
  ''' </summary>
  Public Shared ReadOnly EvrovanEingabeschemaMainFrameProperty As DependencyProperty = _
    DependencyProperty.Register("EvrovanEingabeschemaMainFrame", _
                                              GetType(FrameworkElement), _
                                              GetType(EvrovanTextBox), _
                                              New PropertyMetadata(Nothing))

  ''' <summary>
  ''' Schema object for this field. While it is Nothing, Tab and Return get no schema navigation, F3
  ''' has no special meaning, and no hint, default value or badge is shown.
  ''' </summary>
  Public Shared ReadOnly EvrovanEingabeschemaProperty As DependencyProperty = _
    DependencyProperty.Register _
          ("EvrovanEingabeschema", _
          GetType(clsEvrovanEingabeschema), _
          GetType(EvrovanTextBox), _
          New PropertyMetadata(Nothing))

  'Public DependencyProperties
  Public Shared ReadOnly EvrovanStatusBarStoryboardProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanStatusBarStoryboard",
      GetType(Storyboard), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Status text shown on focus. While it is empty, OnGotFocus hides the status TextBlock and opens
  ''' no popup.
  ''' </summary>
  Public Shared ReadOnly EvrovanStatusBarTextBlockTextProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanStatusBarTextBlockText",
      GetType(String), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Left at the Boolean default of False, the EvrovanSelectAllOnGotFocus getter inspects the
  ''' binding type before deciding.
  ''' </summary>
  Public Shared ReadOnly EvrovanSelectAllOnGotFocusAllTypesProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanSelectAllOnGotFocusAllTypes",
      GetType(Boolean), GetType(EvrovanTextBox))

  Public Shared ReadOnly EvrovanStatusBarTextBlockProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanStatusBarTextBlock",
      GetType(TextBlock), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Defaults to True, so focus selects the whole text unless this is turned off or the String
  ''' check in the getter applies.
  ''' </summary>
  Public Shared ReadOnly EvrovanSelectAllOnGotFocusProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanSelectAllOnGotFocus",
      GetType(Boolean), GetType(EvrovanTextBox), New PropertyMetadata(True))

  ''' <summary>
  ''' Defaults to True: Return acts like Tab, either through the schema or by injecting a synthetic
  ''' Tab key.
  ''' </summary>
  Public Shared ReadOnly EvrovanSendKeyTabOnKeyReturnProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanSendKeyTabOnKeyReturn",
      GetType(Boolean), GetType(EvrovanTextBox), New PropertyMetadata(True))

  ''' <summary>
  ''' Defaults to False. When set, reaching MaxLength injects a Tab, and that is checked before
  ''' EvrovanFocusOnMaxLengthReached.
  ''' </summary>
  Public Shared ReadOnly EvrovanSendKeyTabOnMaxLengthReachedProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanSendKeyTabOnMaxLengthReached",
      GetType(Boolean), GetType(EvrovanTextBox), New PropertyMetadata(False))

  ''' <summary>
  ''' Control that gets focus at MaxLength when no Tab is injected. If it is a TextBox, the trailing
  ''' word may be moved into it.
  ''' </summary>
  Public Shared ReadOnly EvrovanFocusOnMaxLengthReachedProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanFocusOnMaxLengthReached",
      GetType(Control), GetType(EvrovanTextBox))

  Public Shared ReadOnly DoubleClickCommandProperty As DependencyProperty =
      DependencyProperty.Register("DoubleClickCommand",
      GetType(ICommand), GetType(EvrovanTextBox))

  Public Shared ReadOnly DoubleClickCommandParameterProperty As DependencyProperty =
      DependencyProperty.Register("DoubleClickCommandParameter",
      GetType(Object), GetType(EvrovanTextBox))

  ''' <summary>
  ''' When True, OnTextChanged strips every character other than 0 to 9 from keyboard input.
  ''' </summary>
  Public Shared ReadOnly EvrovanNurZahlenProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanNurZahlen",
             GetType(Boolean), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Entries for the auto-complete list. Only a list that is non-empty when Loaded fires creates
  ''' the popup.
  ''' </summary>
  Public Shared ReadOnly EvrovanAutoCompleteCollectionProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanAutoCompleteCollection",
             GetType(Collection(Of String)), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Attached flag that binds two-way by default. Its coerce callback replaces the incoming value
  ''' with Validation.HasError while a binding is present, so a view model can observe validation
  ''' errors.
  ''' </summary>
  Public Shared ReadOnly HasErrorProperty As DependencyProperty =
  DependencyProperty.RegisterAttached("HasError", GetType(Boolean),
          GetType(EvrovanTextBox), New FrameworkPropertyMetadata(False,
          FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
     Nothing, AddressOf CoerceHasError))

  Public Shared ReadOnly EvrovanIsEnabledForegroundStaticProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanIsEnabledForegroundStatic",
             GetType(Boolean), GetType(EvrovanTextBox), New FrameworkPropertyMetadata(False))

  ''' <summary>
  ''' When True, changes of IsReadOnly after loading swap the background to
  ''' EvrovanReadOnlyBackground and back.
  ''' </summary>
  Public Shared ReadOnly EvrovanUseReadOnlyBackgroundProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanUseReadOnlyBackground",
             GetType(Boolean), GetType(EvrovanTextBox), New PropertyMetadata(False))

  Public Shared ReadOnly EvrovanReadOnlyBackgroundProperty As DependencyProperty =
      DependencyProperty.Register("EvrovanReadOnlyBackground",
                                  GetType(Brush), GetType(EvrovanTextBox))

  ''' <summary>
  ''' Clears both brushes for schema editing and remembers them once. Repeated calls keep the first
  ''' saved pair.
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
  ''' Does nothing unless RemoveBackground ran first, so it never assigns brushes that were never
  ''' saved.
  ''' </summary>
  Public Sub RestoreBackground()
    If blnBackgroundEntfernt Then
      Background = objBackground
      Foreground = objForeground
      blnBackgroundEntfernt = False
    End If
  End Sub

  ''' <summary>
  ''' Callback for EvrovanEingabeschemaEditMode. True removes the brushes and False restores them.
  ''' InvalidateVisual then forces OnRender to run again, so the badge appears or disappears at
  ''' once.
  ''' </summary>
  Private Shared Sub EvrovanEingabeschemaEditModePropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
    Dim objControl = DirectCast(source, EvrovanTextBox)
    If CBool(e.NewValue) Then
      Debug.Print("Save background für EvrovanEingabeschemaControlID" & objControl.ControlID)
      objControl.RemoveBackground()
    Else
      Debug.Print("Restore background für EvrovanEingabeschemaControlID" & objControl.ControlID)
      objControl.RestoreBackground()
    End If
    objControl.InvalidateVisual()
  End Sub

#End Region

#Region " IEvrovanEingabeschemaControl-Eigenschaften"

  Public Property EvrovanEingabeschemaEditMode() As Boolean
    Get
      Return DirectCast(GetValue(EvrovanEingabeschemaEditModeProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      SetValue(EvrovanEingabeschemaEditModeProperty, value)
    End Set
  End Property

  Public Property SearchInFrame As FrameworkElement
    Get
      Return CType(GetValue(EvrovanEingabeschemaMainFrameProperty), FrameworkElement)
    End Get
    Set(ByVal value As FrameworkElement)
      SetValue(EvrovanEingabeschemaMainFrameProperty, value)
    End Set
  End Property

  Public Property EvrovanEingabeschema() As clsEvrovanEingabeschema
    Get
      Return GetValue(EvrovanEingabeschemaProperty)
    End Get
    Set(ByVal value As clsEvrovanEingabeschema)
      SetValue(EvrovanEingabeschemaProperty, value)
    End Set
  End Property
#End Region

#Region " IEvrovanEingabeschemaControl-Implementierung"

  ''' <summary>
  ''' A plain CLR property backed by a field, not a dependency property. XAML can give it a literal
  ''' value but cannot bind it.
  ''' </summary>
  Property ControlID As String Implements IEvrovanEingabeschemaControl.ControlID
    Get
      Return _EvrovanEingabeschemaControlID
    End Get
    Set(ByVal value As String)
      _EvrovanEingabeschemaControlID = value
    End Set
  End Property

  Property EvrovanDefaultBeiStringLeer As String
    Get
      Return _EvrovanDefaultBeiStringLeer
    End Get
    Set(ByVal value As String)
      _EvrovanDefaultBeiStringLeer = value
    End Set
  End Property

#End Region

#Region " E I G E N E   E R G A N Z U N G E N "

  ''' <summary>
  ''' Raised from MyBase_LostFocus, at most once per focus period, if an editing key was released
  ''' while the field had focus.
  ''' </summary>
  Public Event TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs)

  ''' <summary>
  ''' Damit eigene Background-Farbe angezeigt wird nicht die Hintergrundfarbe bei ReadOnly aktivieren.
  ''' </summary>
  Dim objOldBackground As Brush
  Dim blnOldBackgroundGesetzt As Boolean = False
  ''' <summary>
  ''' Runs for every dependency property change and filters on the name IsReadOnly. Changes made
  ''' before Loaded are ignored. Example: Background is white and IsReadOnly goes True, so white is
  ''' saved and the read-only brush is set; IsReadOnly goes False and white comes back. Errors are
  ''' swallowed.
  ''' </summary>
  Protected Overrides Sub OnPropertyChanged(e As System.Windows.DependencyPropertyChangedEventArgs)
    MyBase.OnPropertyChanged(e)
    Try
      If Me.IsLoaded AndAlso Me.EvrovanUseReadOnlyBackground AndAlso e.Property.ToString = "IsReadOnly" Then
        If Not blnOldBackgroundGesetzt Then
          blnOldBackgroundGesetzt = True
          objOldBackground = Background
        End If
        ' Late-bound comparison of the boxed Boolean from NewValue.
        If e.NewValue = True Then
          Me.Background = Me.EvrovanReadOnlyBackground
        ElseIf e.NewValue = False Then
          Me.Background = objOldBackground
        End If

      End If
    Catch ex As Exception

    End Try
  End Sub

  Public Property EvrovanUseReadOnlyBackground() As Boolean
    Get
      Return DirectCast(GetValue(EvrovanUseReadOnlyBackgroundProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      SetValue(EvrovanUseReadOnlyBackgroundProperty, value)
    End Set
  End Property

  Public Property EvrovanReadOnlyBackground() As Brush
    Get
      Return GetValue(EvrovanReadOnlyBackgroundProperty)
    End Get
    Set(ByVal value As Brush)
      SetValue(EvrovanReadOnlyBackgroundProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Getter and setter pair that makes HasError usable as an attached property on any
  ''' DependencyObject.
  ''' </summary>
  Public Shared Function GetHasError(ByVal d As DependencyObject) As Boolean
    Return CBool(d.GetValue(HasErrorProperty))
  End Function

  Public Shared Sub SetHasError(ByVal d As DependencyObject, ByVal value As Boolean)
    d.SetValue(HasErrorProperty, value)
  End Sub

  ''' <summary>
  ''' Runs each time HasError is set. While a binding exists, the first call hooks a value-changed
  ''' handler on Validation.HasError for the element's type, stores the descriptor so it is hooked
  ''' only once, and returns the current validation state in place of the incoming value. Once the
  ''' binding is gone, the handler is unhooked and the stored descriptor cleared, and the incoming
  ''' value passes through.
  ''' </summary>
  Private Shared Function CoerceHasError(ByVal d As DependencyObject, ByVal basevalue As Object) As Object
    Dim hasErr As Boolean = CBool(basevalue)

    If BindingOperations.IsDataBound(d, HasErrorProperty) = True Then
      If GetHasErrorDespritor(d) Is Nothing Then
        Dim dpd As DependencyPropertyDescriptor = DependencyPropertyDescriptor.FromProperty(Validation.HasErrorProperty, d.GetType())
        dpd.AddValueChanged(d, AddressOf OnHasErrorChanged)
        SetHasErrorDescription(d, dpd)
        ' Only on the first hook is the incoming value replaced. After that, OnHasErrorChanged
        ' writes the validation state itself and it passes through unchanged.
        hasErr = Validation.GetHasError(d)
      End If
    Else
      If Not GetHasErrorDespritor(d) Is Nothing Then
        Dim dpd As DependencyPropertyDescriptor = GetHasErrorDespritor(d)
        ' A new delegate to the same shared method compares equal to the one added, so this
        ' removes the handler added above.
        dpd.RemoveValueChanged(d, New EventHandler(AddressOf OnHasErrorChanged))
        SetHasErrorDescription(d, Nothing)
      End If
    End If
    Return hasErr
  End Function

  ''' <summary>
  ''' Copies Validation.HasError into HasError whenever validation changes. This goes back through
  ''' CoerceHasError, which now finds the descriptor stored and returns the value, and the two-way
  ''' binding then writes it to the source.
  ''' </summary>
  Private Shared Sub OnHasErrorChanged(ByVal [sender] As Object, ByVal e As EventArgs)
    Dim d As DependencyObject = TryCast([sender], DependencyObject)
    If Not d Is Nothing Then
      d.SetValue(HasErrorProperty, d.GetValue(Validation.HasErrorProperty))
    End If
  End Sub

  Private Shared Function GetHasErrorDespritor(ByVal d As DependencyObject) As DependencyPropertyDescriptor
    Return DirectCast(d.GetValue(HasErrorDescriptionProperty), DependencyPropertyDescriptor)
  End Function

  Private Shared Sub SetHasErrorDescription(ByVal d As DependencyObject, _
                                 ByVal value As DependencyPropertyDescriptor)
    d.SetValue(HasErrorDescriptionProperty, value)
  End Sub

  ''' <summary>
  ''' Private attached slot holding the hooked descriptor for each element. It serves as the marker
  ''' that the validation handler is attached.
  ''' </summary>
  Private Shared ReadOnly HasErrorDescriptionProperty As DependencyProperty =
   DependencyProperty.RegisterAttached("HasErrorDescriptor",
    GetType(DependencyPropertyDescriptor), GetType(EvrovanTextBox))


  'Public Properties
  ''' <summary>
  ''' Gets or sets the Storyboard to animate for this control. 
  ''' </summary>
  Public Property EvrovanStatusBarStoryboard() As Storyboard
    Get
      Return GetValue(EvrovanStatusBarStoryboardProperty)
    End Get
    Set(ByVal value As Storyboard)
      SetValue(EvrovanStatusBarStoryboardProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Gets or sets the Command to invoke when this control is double-clicked. 
  ''' </summary>
  Public Property DoubleClickCommand() As ICommand
    Get
      Return GetValue(DoubleClickCommandProperty)
    End Get
    Set(ByVal value As ICommand)
      SetValue(DoubleClickCommandProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Gets or sets the parameter to pass to the Command property. 
  ''' </summary>
  Public Property DoubleClickCommandParameter() As Object
    Get
      Return GetValue(DoubleClickCommandParameterProperty)
    End Get
    Set(ByVal value As Object)
      SetValue(DoubleClickCommandParameterProperty, value)
    End Set
  End Property

  Public Property EvrovanNurZahlen As Boolean
    Get
      Return GetValue(EvrovanNurZahlenProperty)
    End Get
    Set(ByVal value As Boolean)
      SetValue(EvrovanNurZahlenProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Die hier übergebene Autovervollständigungsliste wird in einem Popup unter dem Textfeld angezeigt.
  ''' </summary>
  Public Property EvrovanAutoCompleteCollection() As Collection(Of String)
    Get
      Return GetValue(EvrovanAutoCompleteCollectionProperty)
    End Get
    Set(ByVal value As Collection(Of String))
      SetValue(EvrovanAutoCompleteCollectionProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Gets or sets the TextBlock that shows the status bar text of this control. 
  ''' </summary>
  ''' <remarks>If StatusBarTextBlock is available use it; else use a popup window.</remarks>
  Public Property EvrovanStatusBarTextBlock() As TextBlock
    Get
      Return GetValue(EvrovanStatusBarTextBlockProperty)
    End Get
    Set(ByVal value As TextBlock)
      SetValue(EvrovanStatusBarTextBlockProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Gets or sets the status bar text shown when this control gets focus. 
  ''' </summary>
  Public Property EvrovanStatusBarTextBlockText() As String
    Get
      Return GetValue(EvrovanStatusBarTextBlockTextProperty)
    End Get
    Set(ByVal value As String)
      SetValue(EvrovanStatusBarTextBlockTextProperty, value)
    End Set
  End Property

  Public Property EvrovanSelectAllOnGotFocusAllTypes As Boolean
    Get
      Return DirectCast(Me.GetValue(EvrovanSelectAllOnGotFocusAllTypesProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      Me.SetValue(EvrovanSelectAllOnGotFocusAllTypesProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' When EvrovanSelectAllOnGotFocusAllTypes is False, fields bound to a String property never
  ''' select all on focus. Other types, such as Integer or Decimal, follow the stored flag.
  ''' </summary>
  Public Property EvrovanSelectAllOnGotFocus As Boolean
    Get
      If Not EvrovanSelectAllOnGotFocusAllTypes Then
        Try
          Dim objBindingExpression As BindingExpression = Me.GetBindingExpression(TextBox.TextProperty)
          If objBindingExpression IsNot Nothing AndAlso objBindingExpression.DataItem IsNot Nothing Then
            Dim objTyp As Type = objBindingExpression.DataItem.GetType()
            If objBindingExpression.ParentBinding IsNot Nothing AndAlso objBindingExpression.ParentBinding.Path IsNot Nothing Then
              Dim objPropertyInfo As PropertyInfo
              ' A dotted path such as Adresse.Ort is resolved one segment at a time, starting from
              ' the data item. Each intermediate segment's value becomes the object for the next
              ' step.
              If InStr(objBindingExpression.ParentBinding.Path.Path, ".") > 0 Then
                Dim strPropertyInfo As String
                Dim strPropertiyPath = objBindingExpression.ParentBinding.Path.Path
                Dim objObjectProperty As Object = objBindingExpression.DataItem
                ' The loop ends only when strPropertiyPath is empty, so it depends on
                ' CutBeforeChar shortening that variable on each pass. strPropertyInfo keeps the
                ' segment taken last.
                Do
                  strPropertyInfo = UtilString.CutBeforeChar(strPropertiyPath, ".", "l")
                  If strPropertiyPath <> "" Then
                    ' Because of DeclaredOnly, intermediate segments must be declared on the
                    ' runtime type itself; inherited properties are not found. A Nothing
                    ' PropertyInfo or value then throws into the Catch.
                    objPropertyInfo = objTyp.GetProperty(strPropertyInfo, BindingFlags.Instance Or BindingFlags.DeclaredOnly Or BindingFlags.Public)
                    objObjectProperty = objPropertyInfo.GetValue(objObjectProperty, Nothing)
                    objTyp = objObjectProperty.GetType()
                  End If
                Loop While strPropertiyPath <> ""
                ' The final segment is looked up on the type reached, without DeclaredOnly, so
                ' inherited properties count here.
                objPropertyInfo = objTyp.GetProperty(strPropertyInfo)
              Else
                objPropertyInfo = objTyp.GetProperty(objBindingExpression.ParentBinding.Path.Path)
              End If
              'Wenn Property im Binding = String, dann wird nicht markiert.
              If objPropertyInfo.PropertyType Is GetType(String) Then Return False
            End If
          End If
        Catch ex As Exception

        End Try
      End If
      ' Example: bound to Name of type String, the getter returns False. Bound to Betrag of type
      ' Decimal, it returns the stored value, which defaults to True.
      Return DirectCast(Me.GetValue(EvrovanSelectAllOnGotFocusProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      Me.SetValue(EvrovanSelectAllOnGotFocusProperty, value)
    End Set
  End Property

  Public Property EvrovanSendKeyTabOnKeyReturn As Boolean
    Get
      Return DirectCast(Me.GetValue(EvrovanSendKeyTabOnKeyReturnProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      Me.SetValue(EvrovanSendKeyTabOnKeyReturnProperty, value)
    End Set
  End Property

  Public Property EvrovanSendKeyTabOnMaxLengthReached As Boolean
    Get
      Return DirectCast(Me.GetValue(EvrovanSendKeyTabOnMaxLengthReachedProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      Me.SetValue(EvrovanSendKeyTabOnMaxLengthReachedProperty, value)
    End Set
  End Property

  ''' <summary>
  ''' Gets or sets the Control, that gets focus if the max length of this textbox is reached. 
  ''' </summary>
  Public Property EvrovanFocusOnMaxLengthReached() As Control
    Get
      Return GetValue(EvrovanFocusOnMaxLengthReachedProperty)
    End Get
    Set(ByVal value As Control)
      SetValue(EvrovanFocusOnMaxLengthReachedProperty, value)
    End Set
  End Property

  Public Property EvrovanIsEnabledForegroundStatic() As Boolean
    Get
      Return DirectCast(GetValue(EvrovanIsEnabledForegroundStaticProperty), Boolean)
    End Get
    Set(ByVal value As Boolean)
      SetValue(EvrovanIsEnabledForegroundStaticProperty, value)
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Reset to False on focus and set to True by any text change made while the field has keyboard
  ''' focus.
  ''' </summary>
  Public Property Dirty As Boolean


  ''' <summary>
  ''' Branches are tried in order and only the first match runs. They are: schema navigation, Return
  ''' turned into Tab, record or list movement with arrows and page keys, Ctrl+Space, Escape, and F3
  ''' or the base handling.
  ''' </summary>
  Protected Overrides Sub OnPreviewKeyDown(ByVal e As System.Windows.Input.KeyEventArgs)

    ' AndAlso binds tighter than OrElse, so this is Tab, or Return when
    ' EvrovanSendKeyTabOnKeyReturn is set, and in both cases only with a ControlID and a schema.
    ' Handled is set before the base call so TextBox does not move focus itself; the schema
    ' picks the next or previous control instead.
    If (e.Key = Key.Tab OrElse e.Key = Key.Return AndAlso EvrovanSendKeyTabOnKeyReturn) AndAlso Me.ControlID <> "" AndAlso Not EvrovanEingabeschema Is Nothing Then
      e.Handled = True

      ' Pushes the typed text to the source before focus leaves. A TextBox binding otherwise
      ' updates on LostFocus, so the source would not hold the value when FocusNext or FocusPrev
      ' runs.
      Try
        Dim objBindingExpression As BindingExpression = Me.GetBindingExpression(TextBox.TextProperty)
        If objBindingExpression IsNot Nothing Then objBindingExpression.UpdateSource()  'Kein Fehler, da in diesem Binding auch eine Veränderung außerhalb des Steuerelementes angezeigt wird.
      Catch ex As Exception

      End Try

      MyBase.OnPreviewKeyDown(e)
      ' Shift makes this a backward move, like Shift+Tab.
      If Keyboard.IsKeyDown(Key.LeftShift) OrElse Keyboard.IsKeyDown(Key.RightShift) Then
        EvrovanEingabeschema.FocusPrev(Me.DataContext, SearchInFrame, Me.ControlID)
      Else
        EvrovanEingabeschema.FocusNext(Me.DataContext, SearchInFrame, Me.ControlID)
      End If
      Exit Sub
    ElseIf e.Key = Key.Return AndAlso EvrovanSendKeyTabOnKeyReturn Then
      e.Handled = True
      Dim keyEventArgs As New KeyEventArgs(Keyboard.PrimaryDevice, Keyboard.PrimaryDevice.ActiveSource, 0, Key.Tab)
      keyEventArgs.RoutedEvent = Keyboard.KeyDownEvent
      InputManager.Current.ProcessInput(keyEventArgs)

    ElseIf ((e.Key = Key.Up OrElse e.Key = Key.Down) AndAlso Not Me.AcceptsReturn) OrElse (e.Key = Key.PageUp OrElse e.Key = Key.PageDown) Then

      'Binding updaten, da es sich hier nicht um eine Enter-Taste handelt.
      Dim objIEvrovanEingabeschemaToModel = TryCast(Me.DataContext, IEvrovanEingabeschemaToModel)
      Try
        Dim objBindingExpression As BindingExpression = Me.GetBindingExpression(TextBox.TextProperty)
        If objBindingExpression IsNot Nothing Then objBindingExpression.UpdateSource()  'Kein Fehler, da in diesem Binding auch eine Veränderung außerhalb des Steuerelementes angezeigt wird.
      Catch ex As Exception

      End Try

      If objIEvrovanEingabeschemaToModel IsNot Nothing Then
        If Not (Keyboard.IsKeyDown(Key.LeftCtrl) OrElse Keyboard.IsKeyDown(Key.RightCtrl)) Then
          If (e.Key = Key.Up OrElse e.Key = Key.PageUp) Then
            objIEvrovanEingabeschemaToModel.MovePrev()
          Else
            objIEvrovanEingabeschemaToModel.MoveNext()
          End If

        End If

      End If
      'Tastendrücke mit Pfeiltasten innerhalb der Liste
      If Not objAutoCompletePopup Is Nothing AndAlso Not objTexteingabeDurchPopup Then
        If e.Key = Key.Down Then

          objAutoCompletePopupListBox.Focus()

        ElseIf e.Key = Key.Up AndAlso objAutoCompletePopupListBox.SelectedIndex = 0 Then

          Me.Focus()

        End If

      End If

      ' The key is marked handled in every case of this branch.
      e.Handled = True

    ElseIf e.KeyboardDevice.IsKeyDown(Key.LeftCtrl) AndAlso e.KeyboardDevice.IsKeyDown(Key.Space) Then

      If Not objAutoCompletePopup Is Nothing AndAlso Not objTexteingabeDurchPopup Then
        objAutoCompletePopupListBox.Items.Clear()
        If Not Me.Text Is Nothing Then
          ' Empty text shows every entry. Otherwise the match is a case-insensitive prefix test.
          ' Example: with Berlin, Bremen and Hamburg, "br" lists Bremen and "b" lists Berlin and
          ' Bremen.
          If Me.Text = "" Then
            'zeige die gesamte AutoCompleteListe
            For Each objString As String In Me.EvrovanAutoCompleteCollection
              objAutoCompletePopupListBox.Items.Add(objString)
            Next
          Else
            For Each objString As String In Me.EvrovanAutoCompleteCollection
              'zeige nur die Einträge die mit dem eingegebenen Text beginnen
              If objString.ToLower.StartsWith(Me.Text.ToLower) Then
                objAutoCompletePopupListBox.Items.Add(objString)
              End If
            Next
          End If

          ' The popup opens only when at least one entry matched; otherwise it is closed.
          If objAutoCompletePopupListBox.Items.Count > 0 Then
            PopUpAutoCompEinblenden()
          Else
            objAutoCompletePopupListBox.Items.Clear()
            PopUpAutoCompAusblenden()
          End If

        End If
        e.Handled = True
      End If

    ElseIf e.Key = Key.Escape Then

      PopUpAutoCompAusblenden()

    Else

      'Eingabeschema
      If Not Me.EvrovanEingabeschema Is Nothing Then
        If Me.EvrovanEingabeschemaEditMode AndAlso e.Key = Key.F3 Then
          Me.EvrovanEingabeschema.SetHinweisText(Me.ControlID, frmEingabeschemaHinweistext.EditHinweistext(Me.EvrovanEingabeschema.GetHinweisText(Me.ControlID)))
        ElseIf Not Me.EvrovanEingabeschemaEditMode AndAlso e.Key = Key.F3 Then
          If EvrovanWpfMsgBox.ShowSimple("Aktuellen Text als Vorgabe übernehmen?", "Eingabeschema Standardwert", "Ja, übernehmen", "Nicht übernehmen") = MsgBoxResult.Yes Then
            Me.EvrovanEingabeschema.SetStandardwert(ControlID, Me.Text)
          End If
        Else
          MyBase.OnPreviewKeyDown(e)
        End If
      Else
        MyBase.OnPreviewKeyDown(e)
      End If


    End If

  End Sub

  ''' <summary>
  ''' Bei Textänderung wird sofort das Dirty-Flag gesetzt, damit es bei Programmierung mittels KeyPress keine Probleme mit LostFocus mehr gibt.
  ''' </summary>
  Protected Overrides Sub OnTextChanged(e As System.Windows.Controls.TextChangedEventArgs)
    If Me.IsKeyboardFocused Then 'Bei Änderung durch Keyboardeingabe dirty setzen.
      ' Example: "12a3" becomes "123" and the caret is placed at the end.
      If EvrovanNurZahlen Then
        Dim strNew As String = ""
        For i As Integer = 0 To Text.Length - 1
          Select Case Text(i)
            Case "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c
              strNew += Text(i).ToString
            Case Else
          End Select
        Next
        Text = strNew
        Me.Select(Text.Length, 0)
      End If
      ' If the field was emptied and a default exists, the default text is restored at once.
      If Text.Length = 0 AndAlso Not EvrovanDefaultBeiStringLeer = "" Then
        Text = EvrovanDefaultBeiStringLeer
      End If
      Me.Dirty = True
    End If
    MyBase.OnTextChanged(e)

  End Sub

#Region "Popupstatusausgabe"

  ''' <summary>
  ''' Opens the shared status popup and starts the optional storyboard with this control as its
  ''' target.
  ''' </summary>
  Private Sub PopUpEinblenden()
    objPopUp.IsOpen = True

    If Not EvrovanStatusBarStoryboard Is Nothing Then
      EvrovanStatusBarStoryboard.Begin(Me)
    End If
  End Sub

  Private Sub PopUpAusblenden()

    objPopUp.IsOpen = False

  End Sub
#End Region
  ''' <summary>
  ''' One popup serves both the status text from OnGotFocus and the schema hint from
  ''' GotKeyboardFocus. Whichever handler runs later decides the text shown.
  ''' </summary>
  Private objPopUp As Popup
  Private objPopUpTextBlock As TextBlock

  Private objAutoCompletePopup As Popup
  Private objAutoCompletePopupListBox As ListBox
  ''' <summary>
  ''' True only while SelectionChanged writes the chosen entry into Text. This keeps the TextChanged
  ''' handler and the arrow and Ctrl+Space handling from rebuilding or reopening the list.
  ''' </summary>
  Private objTexteingabeDurchPopup As Boolean = False
  ''' <summary>
  ''' Each focus starts with Dirty False and optionally selects all. The status text then goes to
  ''' EvrovanStatusBarTextBlock if one is set, or else to a popup above the field that is built on
  ''' first use.
  ''' </summary>
  Protected Overrides Sub OnGotFocus(e As System.Windows.RoutedEventArgs)
    MyBase.OnGotFocus(e)
    Me.Dirty = False

    If Me.EvrovanSelectAllOnGotFocus Then Me.SelectAll()

    ' The status text goes to EvrovanStatusBarTextBlock when one is given. Otherwise it is shown
    ' in a popup above the field, built on first use and reused later.
    If Me.EvrovanStatusBarTextBlockText <> "" Then
      'Bei StatusBarTextBlock kein Popup anzeigen.
      If Not EvrovanStatusBarTextBlock Is Nothing Then
        EvrovanStatusBarTextBlock.Visibility = Windows.Visibility.Visible
        EvrovanStatusBarTextBlock.Text = Me.EvrovanStatusBarTextBlockText

        If Not Me.EvrovanStatusBarStoryboard Is Nothing Then
          ' Passing True for isControllable starts the storyboard in a form that can be controlled
          ' afterwards through the same target.
          Me.EvrovanStatusBarStoryboard.Begin(EvrovanStatusBarTextBlock, True)
        Else
          EvrovanStatusBarTextBlock.Opacity = 100
        End If
      Else
        If objPopUp Is Nothing Then
          objPopUp = New Popup()
          objPopUp.Placement = PlacementMode.Top
          objPopUp.PlacementTarget = Me

          objPopUpTextBlock = New TextBlock()
          objPopUpTextBlock.Background = Brushes.Wheat

          objPopUp.Child = objPopUpTextBlock
        End If
        objPopUpTextBlock.Text = Me.EvrovanStatusBarTextBlockText
        PopUpEinblenden()
      End If
    Else
      If Not EvrovanStatusBarTextBlock Is Nothing Then EvrovanStatusBarTextBlock.Visibility = Windows.Visibility.Hidden
    End If


  End Sub

  ''' <summary>
  ''' Clears the status TextBlock and sets its Opacity to 0, so a later storyboard starts from
  ''' hidden. Without a TextBlock, the status popup is closed instead.
  ''' </summary>
  Protected Overrides Sub OnLostFocus(ByVal e As RoutedEventArgs)
    MyBase.OnLostFocus(e)

    If Not EvrovanStatusBarTextBlock Is Nothing Then
      'Storyboard reset on LostFocus.
      EvrovanStatusBarTextBlock.Text = ""
      EvrovanStatusBarTextBlock.Visibility = Windows.Visibility.Hidden
      EvrovanStatusBarTextBlock.Opacity = 0
    ElseIf Not objPopUp Is Nothing Then

      PopUpAusblenden()

    End If

    If Not objAutoCompletePopup Is Nothing Then

    End If

  End Sub

  ''' <summary>
  ''' Hands the new DataContext and the search frame to the schema each time the DataContext
  ''' changes.
  ''' </summary>
  Private Sub EvrovanTextBox_DataContextChanged(sender As Object, e As DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged
    If EvrovanEingabeschema IsNot Nothing Then EvrovanEingabeschema.UpdateLastDataContext_SearchIn(sender.DataContext, Me.SearchInFrame)
  End Sub

  ''' <summary>
  ''' Runs Execute with the parameter whenever a command is set.
  ''' </summary>
  Private Sub EvrovanTextBox_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles Me.MouseDoubleClick
    If Not DoubleClickCommand Is Nothing Then DoubleClickCommand.Execute(DoubleClickCommandParameter)
  End Sub

  ''' <summary>
  ''' In schema edit mode, draws a 30-pixel-wide badge inside the top-left border with the field's
  ''' tab index. It is red when the schema row was just created or its TabIndex is 0, and yellow
  ''' otherwise. A ControlID not yet known to the schema is added here during rendering. Any error
  ''' is swallowed, so rendering continues.
  ''' </summary>
  Protected Overrides Sub OnRender(drawingContext As System.Windows.Media.DrawingContext)
    MyBase.OnRender(drawingContext)
    Try
      If EvrovanEingabeschema IsNot Nothing AndAlso EvrovanEingabeschemaEditMode AndAlso Me.ControlID <> "" Then
        Debug.Print("EvrovanTextBox.OnRender ControlID=" & Me.ControlID)
        Dim objPosition As clsBasePosition = TryCast(DataContext, clsBasePosition)

        ' A DataContext that is a clsBasePosition shows the badge only while PositionGewaehlt is
        ' True. Any other DataContext always shows it.
        If objPosition Is Nothing OrElse objPosition.PositionGewaehlt Then

          Dim rectTextPanel As New Rect(Me.BorderThickness.Left, Me.BorderThickness.Top, 30, Me.ExtentHeight)

          Dim objEingabeschemaRow = EvrovanEingabeschema.Item(Me.ControlID)
          Dim blnNeuAngelegt As Boolean = objEingabeschemaRow Is Nothing
          If blnNeuAngelegt Then
            objEingabeschemaRow = EvrovanEingabeschema.AddControl(Me.ControlID)
          End If
          If objEingabeschemaRow IsNot Nothing Then
            If blnNeuAngelegt OrElse objEingabeschemaRow.TabIndex = 0 Then
              drawingContext.DrawRectangle(Brushes.Red, New Pen(Brushes.White, 1), rectTextPanel)
            Else
              drawingContext.DrawRectangle(Brushes.Yellow, New Pen(Brushes.White, 1), rectTextPanel)
            End If
            ' The TabIndex is passed where FormattedText expects a string and is converted
            ' implicitly.
            Dim _formattedText As New FormattedText(objEingabeschemaRow.TabIndex,
                                       System.Globalization.CultureInfo.GetCultureInfo("de-DE"),
                                       FlowDirection.LeftToRight,
                                       New Typeface("Arial"), 10, Brushes.Black)
            'Suchen der Textposition
            Dim txtGeometry As Geometry = _formattedText.BuildGeometry(New Point(0, 0))

            'Schreiben des TabOders
            drawingContext.DrawText(_formattedText, New Point(2, 2))

          End If
        End If
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' While the schema's own EditMode is set, this handler acts on clicks. Shift+click edits the
  ''' hint text and a plain click adds this ControlID to the tab-order list. This flag is separate
  ''' from EvrovanEingabeschemaEditMode.
  ''' </summary>
  Private Sub EvrovanTextBox_PreviewMouseDown(sender As Object, e As MouseButtonEventArgs) Handles Me.PreviewMouseDown
    If Not EvrovanEingabeschema Is Nothing AndAlso Not Me.ControlID = "" Then
      If Me.EvrovanEingabeschema.EditMode Then

        Dim objEingabeschemaRow = Me.EvrovanEingabeschema.Item(Me.ControlID)
        If Not objEingabeschemaRow Is Nothing Then
          If Keyboard.IsKeyDown(Key.LeftShift) OrElse Keyboard.IsKeyDown(Key.RightShift) Then
            Me.EvrovanEingabeschema.SetHinweisText(Me.ControlID, frmEingabeschemaHinweistext.EditHinweistext(Me.EvrovanEingabeschema.GetHinweisText(Me.ControlID)))
          Else
            Me.EvrovanEingabeschema.AddToTabIndexList(ControlID)
          End If
          ' The schema's EditMode is switched off and back on, so it ends True after passing
          ' through False.
          Me.EvrovanEingabeschema.EditMode = False
          Me.EvrovanEingabeschema.EditMode = True
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' The outer test needs an active input source, keyboard focus and Text.Length &gt;= MaxLength.
  ''' With the TextBox default MaxLength of 0, the test is met on every keyboard change. With
  ''' MaxLength 10, it is met from the tenth character on. The auto-complete update below sits
  ''' inside the same test.
  ''' </summary>
  Private Sub EvrovanTextBox_TextChanged(sender As Object, e As TextChangedEventArgs) Handles Me.TextChanged
    If Keyboard.PrimaryDevice.ActiveSource IsNot Nothing AndAlso Me.Text.ToString.Length >= Me.MaxLength AndAlso IsKeyboardFocused Then
      If EvrovanSendKeyTabOnMaxLengthReached Then
        e.Handled = True
        Dim keyEventArgs As New KeyEventArgs(Keyboard.PrimaryDevice, Keyboard.PrimaryDevice.ActiveSource, 0, Key.Tab)
        keyEventArgs.RoutedEvent = Keyboard.KeyDownEvent
        InputManager.Current.ProcessInput(keyEventArgs)
      ElseIf EvrovanFocusOnMaxLengthReached IsNot Nothing Then
        e.Handled = True
        Dim objTextBox As TextBox = TryCast(EvrovanFocusOnMaxLengthReached, TextBox)

        Dim strText As String = Me.Text

        ' The text is split only when the target is a TextBox that is empty or blank, and focus
        ' then moves to it.
        If objTextBox IsNot Nothing AndAlso objTextBox.Text.Trim = "" Then

          ' An Leerzeichen wieder abtrennen:

          Dim strTextLength As Integer = strText.Length()
          ' Scans backwards for the last separator. Example: in "Am Hang 12" the last space is at
          ' position 8, so this field keeps "Am Hang" and the target receives "12". Without a
          ' separator, both texts stay as they are.
          For j As Integer = strTextLength To 1 Step -1
            If InStr(",.;:_+* !?-", Mid(strText, j, 1)) > 0 Then
              Me.Text = Left(strText, j - 1)    'Ohne Trennzeichen
              objTextBox.Text = Mid(strText, j + 1, strText.Length()) 'Ohne Trennzeichen
              Exit For
            End If
          Next

          VisualTools.Focus(EvrovanFocusOnMaxLengthReached, True)

        End If

      End If

      ' Case-insensitive prefix filter over the list. The popup opens when anything matches and
      ' closes otherwise.
      If Not objAutoCompletePopup Is Nothing AndAlso Not objTexteingabeDurchPopup Then

        objAutoCompletePopupListBox.Items.Clear()

        If Not String.IsNullOrEmpty(Me.Text) Then

          For Each objString As String In Me.EvrovanAutoCompleteCollection
            'zeige nur die Einträge die mit dem eingegebenen Text beginnen
            If objString.ToLower.StartsWith(Me.Text.ToLower) Then
              objAutoCompletePopupListBox.Items.Add(objString)
            End If
          Next
        End If

        If objAutoCompletePopupListBox.Items.Count > 0 Then

          PopUpAutoCompEinblenden()

        Else
          If Me.Text.Equals("") Then
            objAutoCompletePopupListBox.Items.Clear()
            PopUpAutoCompAusblenden()
          Else
            objAutoCompletePopupListBox.Items.Clear()
            PopUpAutoCompAusblenden()
          End If
        End If
      End If

    End If

  End Sub

  ''' <summary>
  ''' The null checks let both helpers be called even when no auto-complete list was built.
  ''' </summary>
  Private Sub PopUpAutoCompEinblenden()
    If Not objAutoCompletePopup Is Nothing Then
      objAutoCompletePopup.IsOpen = True
    End If
  End Sub

  Private Sub PopUpAutoCompAusblenden()
    If Not objAutoCompletePopup Is Nothing Then
      objAutoCompletePopup.IsOpen = False
    End If
  End Sub

  ''' <summary>
  ''' Builds the auto-complete popup once, below the field. The list is at most 200 high and at
  ''' least as wide as the field was when loaded. The handler then walks logical parents up to the
  ''' root, and if that root is a Window it closes the list whenever the window moves, because a
  ''' popup keeps its own screen position. If the root is not a Window, no move handler is attached.
  ''' </summary>
  Private Sub EvrovanTextBox_Loaded(sender As Object, e As EventArgs) Handles Me.Loaded

    'Nur wenn eine Auto-Complete-Liste übergeben wurde, dieses anlegen.
    If Not EvrovanAutoCompleteCollection Is Nothing AndAlso EvrovanAutoCompleteCollection.Count > 0 Then

      If objAutoCompletePopup Is Nothing Then
        objAutoCompletePopup = New System.Windows.Controls.Primitives.Popup()
        objAutoCompletePopup.Placement = Primitives.PlacementMode.Bottom

        objAutoCompletePopup.PlacementTarget = Me

        objAutoCompletePopupListBox = New ListBox()

        objAutoCompletePopupListBox.MaxHeight = 200

        objAutoCompletePopupListBox.MinWidth = Me.ActualWidth

        AddHandler objAutoCompletePopupListBox.SelectionChanged, AddressOf objAutoCompletePopupListBox_SelectionChanged

        objAutoCompletePopup.Child = objAutoCompletePopupListBox
      End If

      Dim objParrent As FrameworkElement = Me

      Do
        If objParrent.Parent IsNot Nothing Then
          objParrent = objParrent.Parent
        Else
          If objParrent IsNot Nothing Then
            Dim myWindow As Window = TryCast(objParrent, Window)
            If myWindow IsNot Nothing Then
              AddHandler myWindow.LocationChanged, AddressOf ParentWindow_LocationChanged
            End If
          End If
          Exit Do
        End If
      Loop
    End If

  End Sub

  Private Sub ParentWindow_LocationChanged(sender As Object, e As EventArgs)
    PopUpAutoCompAusblenden()
  End Sub

  ''' <summary>
  ''' Closes the auto-complete list when the field loses logical focus.
  ''' </summary>
  Private Sub EvrovanTextBox_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
    If Not objAutoCompletePopup Is Nothing Then
      PopUpAutoCompAusblenden()
    End If
  End Sub

  ''' <summary>
  ''' Closes the list and copies the chosen entry into Text while objTexteingabeDurchPopup is set,
  ''' so the TextChanged handler leaves the list alone. An empty list is ignored.
  ''' </summary>
  Private Sub objAutoCompletePopupListBox_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)

    If objAutoCompletePopupListBox.Items.Count > 0 Then

      PopUpAutoCompAusblenden()

      objTexteingabeDurchPopup = True

      If objAutoCompletePopupListBox.SelectedIndex > -1 Then
        Me.Text = objAutoCompletePopupListBox.SelectedValue
      End If
      objTexteingabeDurchPopup = False

    End If

  End Sub

  ''' <summary>
  ''' Set when an editing key is released: Back, Space, Delete, digits and letters, numeric-pad keys
  ''' up to Divide, and the Oem punctuation keys listed. It is set even when the key left the text
  ''' unchanged.
  ''' </summary>
  Private m_KeyPressed As Boolean = False
  Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
    If e.Key = Key.Back Or
       e.Key = Key.Space Or
       e.Key = Key.Delete Or
       (e.Key >= Key.D0 And e.Key <= Key.Z) Or
       (e.Key >= Key.NumPad0 And e.Key <= Key.Divide) Or
       (e.Key >= Key.Oem1 And e.Key <= Key.Oem3) Or
       (e.Key >= Key.Oem4 And e.Key <= Key.Oem6) Or
        e.Key = Key.Oem7 Or
        e.Key = Key.Oem102 Then

      m_KeyPressed = True

    End If

    MyBase.OnKeyUp(e)
  End Sub

  ''' <summary>
  ''' Raises TextDurchEingabeGeaendert on losing focus if an editing key was seen, then resets the
  ''' flag for the next focus period.
  ''' </summary>
  Protected Sub MyBase_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.LostFocus
    If m_KeyPressed Then
      RaiseEvent TextDurchEingabeGeaendert(Me, e)
      m_KeyPressed = False
    End If
  End Sub

  ''' <summary>
  ''' Marks the event handled after selecting all. Outside the schema's EditMode, it shows a
  ''' non-empty hint in the shared popup and fills an empty field with the schema's default value
  ''' for this ControlID.
  ''' </summary>
  Private Sub EvrovanTextBox_GotKeyboardFocus(sender As Object, e As KeyboardFocusChangedEventArgs) Handles Me.GotKeyboardFocus
    If EvrovanSelectAllOnGotFocus Then
      Me.SelectAll()
      e.Handled = True
    End If

    If Not EvrovanEingabeschema Is Nothing Then
      If Not EvrovanEingabeschema.EditMode Then
        If Not Me.EvrovanEingabeschema.GetHinweisText(Me.ControlID) = "" Then
          If objPopUp Is Nothing Then
            objPopUp = New Primitives.Popup()
            objPopUp.Placement = Primitives.PlacementMode.Top
            objPopUp.PlacementTarget = Me

            objPopUpTextBlock = New TextBlock()
            objPopUpTextBlock.Background = Brushes.Wheat

            objPopUp.Child = objPopUpTextBlock
          End If
          objPopUpTextBlock.Text = Me.EvrovanEingabeschema.GetHinweisText(Me.ControlID)
          PopUpEinblenden()
        End If

        If Me.EvrovanEingabeschema.GetStandardwert(Me.ControlID) <> "" AndAlso (Me.Text Is Nothing OrElse Me.Text = "") Then
          Me.Text = Me.EvrovanEingabeschema.GetStandardwert(Me.ControlID)
        End If
      End If

    End If

  End Sub

  ''' <summary>
  ''' Runs on every click that captures the mouse, not only the one that gives focus, and selects
  ''' all whenever the flag is set.
  ''' </summary>
  Private Sub EvrovanTextBox_GotMouseCapture(sender As Object, e As MouseEventArgs) Handles Me.GotMouseCapture
    If EvrovanSelectAllOnGotFocus Then
      Me.SelectAll()
      e.Handled = True
    End If
  End Sub

  ''' <summary>
  ''' Closes the shared popup here only when a schema is set. Otherwise OnLostFocus closes it.
  ''' </summary>
  Private Sub EvrovanTextBox_LostKeyboardFocus(sender As Object, e As KeyboardFocusChangedEventArgs) Handles Me.LostKeyboardFocus
    If Not objPopUp Is Nothing AndAlso Not EvrovanEingabeschema Is Nothing Then
      PopUpAusblenden()
    End If
  End Sub

  ''' <summary>
  ''' F2 toggles between full selection and no selection, except in read-only fields. Example: with
  ''' "abc" fully selected, SelectionLength becomes 0; otherwise the whole text is selected. Handled
  ''' is set to False.
  ''' </summary>
  Private Sub EvrovanTextBox_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles Me.PreviewKeyDown
    If e.Key = Key.F2 AndAlso Not Me.IsReadOnly Then
      'Textauswahl umkehren
      If Me.SelectionLength = Me.Text.Length Then
        Me.SelectionLength = 0
      Else
        Me.SelectAll()
      End If
      e.Handled = False
    End If
  End Sub
End Class
