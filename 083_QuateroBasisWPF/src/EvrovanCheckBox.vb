' A WPF check box that takes part in an input schema (clsEvrovanEingabeschema), looked up by its
' ControlID. While the control's own EvrovanEingabeschemaEditMode property is True, it draws a
' 20×20 marker at its left edge: red for a new entry or tab index 0, yellow with the number
' otherwise. While the schema's own EditMode is True, a mouse press adds the control to the
' schema's tab order instead of reaching the check box. While the schema's EditMode is False,
' focus shows the schema's hint text in a popup, and Return or Tab calls the schema's FocusNext.
' Every one of these paths needs a schema and a non-empty ControlID.
Option Compare Text
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Media
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets

Public Class EvrovanCheckBox
    Inherits CheckBox
    Implements IEvrovanEingabeschemaControl

#Region " Properties "

    Private _EvrovanEingabeschemaControlID As String

    Public Shared ReadOnly EvrovanIsEnabledForegroundStaticProperty As DependencyProperty = DependencyProperty.Register("EvrovanIsEnabledForegroundStatic", GetType(Boolean), GetType(EvrovanCheckBox), New PropertyMetadata(False))
    Public Property EvrovanIsEnabledForegroundStatic() As Boolean
        Get
            Return GetValue(EvrovanIsEnabledForegroundStaticProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanIsEnabledForegroundStaticProperty, value)
        End Set
    End Property
    '--------------------------------EvrovanEingabeschemaEditMode
    Public Shared ReadOnly EvrovanEingabeschemaEditModeProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaEditMode", GetType(Boolean), GetType(EvrovanCheckBox), New PropertyMetadata(False, AddressOf EvrovanEingabeschemaEditModePropertyChanged))
    Public Property EvrovanEingabeschemaEditMode() As Boolean
        Get
            Return GetValue(EvrovanEingabeschemaEditModeProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanEingabeschemaEditModeProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Only logs the change and invalidates the visual, so OnRender runs again and either draws or
    ''' drops the tab-index marker.
    ''' </summary>
    Private Shared Sub EvrovanEingabeschemaEditModePropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim myctl As EvrovanCheckBox = CType(source, EvrovanCheckBox)
        If CType(e.NewValue, Boolean) Then
            Debug.Print("Save background für EvrovanEingabeschemaControlID" & myctl.ControlID)
        Else
            Debug.Print("Restore background für EvrovanEingabeschemaControlID" & myctl.ControlID)
        End If
        myctl.InvalidateVisual()
    End Sub
    '--------------------------------EvrovanEingabeschema MainFrame
    Public Shared ReadOnly EvrovanEingabeschemaMainFrameProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschemaMainFrame", GetType(FrameworkElement), GetType(EvrovanCheckBox), New PropertyMetadata(Nothing))
    ''' <summary>
    ''' The CLR name SearchInFrame differs from the registered name EvrovanEingabeschemaMainFrame.
    ''' The value is only passed on to FocusNext, together with DataContext and ControlID.
    ''' </summary>
    Public Property SearchInFrame() As FrameworkElement
        Get
            Return GetValue(EvrovanEingabeschemaMainFrameProperty)
        End Get
        Set(ByVal value As FrameworkElement)
            SetValue(EvrovanEingabeschemaMainFrameProperty, value)
        End Set
    End Property

    '--------------------------------EvrovanEingabeschema 
    Public Shared ReadOnly EvrovanEingabeschemaProperty As DependencyProperty = DependencyProperty.Register("EvrovanEingabeschema", GetType(clsEvrovanEingabeschema), GetType(EvrovanCheckBox), New PropertyMetadata(Nothing))
    Public Property EvrovanEingabeschema() As clsEvrovanEingabeschema
        Get
            Return GetValue(EvrovanEingabeschemaProperty)
        End Get
        Set(ByVal value As clsEvrovanEingabeschema)
            SetValue(EvrovanEingabeschemaProperty, value)
        End Set
    End Property


    ''' <summary>
    ''' A plain field-backed property, not a dependency property, so changing it raises no
    ''' notification and does not redraw the marker; it is the key used for every schema lookup.
    ''' </summary>
    Public Property ControlID As String Implements IEvrovanEingabeschemaControl.ControlID
        Get
            Return _EvrovanEingabeschemaControlID
        End Get
        Set(value As String)
            _EvrovanEingabeschemaControlID = value
        End Set
    End Property

#End Region

#Region " Initialisieren "
    Public Sub New()
        MyBase.New()

        ' The empty string makes every ControlID <> "" check fail, so all schema behaviour stays
        ' off until an ID is assigned.
        ControlID = "" ' für IntelliSense

    End Sub

#End Region

#Region " EingabeSchema "

    Protected Overrides Sub OnRender(ByVal drawingContext As DrawingContext)
        MyBase.OnRender(drawingContext)

        ' Draws after the base check box, so the marker sits on top.
        If EvrovanEingabeschema IsNot Nothing AndAlso EvrovanEingabeschemaEditMode AndAlso ControlID <> "" Then

            Dim objBasisposition As clsBasePosition = TryCast(DataContext, clsBasePosition)
            ' A DataContext that is not a clsBasePosition always gets the marker; a position gets
            ' it only while PositionGewaehlt is True.
            If objBasisposition Is Nothing OrElse objBasisposition.PositionGewaehlt Then

                ' x = BorderThickness.Left - 20, so with a left border of 1 the marker spans x =
                ' -19 to 1, almost wholly left of the control's own bounds.
                Dim myRect1 As Rect = New Rect(BorderThickness.Left - 20, BorderThickness.Top, 20, 20)
                Dim objRow As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema.Item(ControlID)
                Dim bZusatz As Boolean = False
                If objRow Is Nothing Then
                    ' Rendering in edit mode adds a missing ID to the schema as a side effect;
                    ' bZusatz makes that fresh row show red on this pass.
                    objRow = EvrovanEingabeschema.AddControl(ControlID)
                    bZusatz = True
                End If
                ' If AddControl returns Nothing, no marker is drawn.
                If objRow IsNot Nothing Then
                    If bZusatz OrElse objRow.TabIndex = 0 Then
                        drawingContext.DrawRectangle(Brushes.Red, New Pen(Brushes.White, 1R), myRect1)
                    Else
                        drawingContext.DrawRectangle(Brushes.Yellow, New Pen(Brushes.White, 1R), myRect1)
                        ' TabIndex goes to FormattedText through VB's implicit string conversion;
                        ' it is laid out with de-DE culture, 10-unit Arial.
                        Dim xText As New System.Windows.Media.FormattedText(objRow.TabIndex, Globalization.CultureInfo.GetCultureInfo("de-DE"), System.Windows.FlowDirection.LeftToRight, New Typeface("Arial"), 10, Brushes.Black)
                        ' Centres the number vertically: y = Top + 10 - text height / 2.
                        drawingContext.DrawText(xText, New Point(myRect1.Left, myRect1.Top + myRect1.Height / 2 - xText.Height / 2))
                    End If
                End If
            End If
        End If


    End Sub
#End Region

#Region " Popup "
    ''' <summary>
    ''' Created lazily on the first qualifying focus and then reused, so the OnLostFocus guard
    ''' against Nothing is needed.
    ''' </summary>
    Private objPopUp As Primitives.Popup
    Private objPopUpTextBlock As TextBlock

    Private Sub PopUpEinblenden()
        objPopUp.IsOpen = True
    End Sub
    Private Sub PopUpAusblenden()
        objPopUp.IsOpen = False
    End Sub

#End Region

#Region "GotFocus x LostFocus x KeyDown x EnterKey "

    Protected Overrides Sub OnGotFocus(e As Windows.RoutedEventArgs)
        MyBase.OnGotFocus(e)

        ' The popup appears only outside schema edit mode and only when the schema has hint text
        ' for this ID.
        If EvrovanEingabeschema IsNot Nothing AndAlso Not EvrovanEingabeschema.EditMode AndAlso ControlID <> "" AndAlso EvrovanEingabeschema.GetHinweisText(ControlID) <> "" Then

            If objPopUp Is Nothing Then
                objPopUp = New Primitives.Popup
                objPopUp.Placement = System.Windows.Controls.Primitives.PlacementMode.Top
                objPopUp.PlacementTarget = Me

                objPopUpTextBlock = New TextBlock
                objPopUpTextBlock.Background = Brushes.Wheat
                objPopUp.Child = objPopUpTextBlock
            End If
            ' The text is refreshed on every focus, so a hint that changed in the schema shows up
            ' next time.
            objPopUpTextBlock.Text = EvrovanEingabeschema.GetHinweisText(ControlID)

            PopUpEinblenden()
        End If


    End Sub

    Protected Overrides Sub OnLostFocus(e As Windows.RoutedEventArgs)
        MyBase.OnLostFocus(e)

        If objPopUp IsNot Nothing Then
            PopUpAusblenden()
        End If

    End Sub

    ''' <summary>
    ''' Return is turned into a synthetic Tab KeyDown sent through the InputManager, so normal Tab
    ''' navigation moves the focus. Marking Return handled keeps it from the base check box.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(e As Windows.Input.KeyEventArgs)
        If e.Key = Windows.Input.Key.Return Then
            'A programmatic way of mimicing Tab key being pressed
            Dim elementWithFocus As Windows.Input.KeyEventArgs = New Windows.Input.KeyEventArgs(Windows.Input.Keyboard.PrimaryDevice, Windows.Input.Keyboard.PrimaryDevice.ActiveSource, 0, Windows.Input.Key.Tab)

            elementWithFocus.RoutedEvent = Windows.Input.Keyboard.KeyDownEvent
            Windows.Input.InputManager.Current.ProcessInput(elementWithFocus)

            e.Handled = True
        Else
            MyBase.OnKeyDown(e)
        End If

        ' Runs after the Return/Tab processing above, for both keys, and hands the schema the
        ' DataContext, SearchInFrame and ControlID so it can choose the next control.
        If (e.Key = Windows.Input.Key.Return OrElse e.Key = Windows.Input.Key.Tab) AndAlso EvrovanEingabeschema IsNot Nothing AndAlso Not EvrovanEingabeschema.EditMode AndAlso ControlID <> "" Then
            EvrovanEingabeschema.FocusNext(DataContext, SearchInFrame, ControlID)
        End If

    End Sub

    ''' <summary>
    ''' Reacts to the schema's EditMode, not to this control's EvrovanEingabeschemaEditMode
    ''' property.
    ''' </summary>
    Private Sub EvrovanCheckBox_PreviewMouseDown(sender As Object, e As Input.MouseButtonEventArgs) Handles Me.PreviewMouseDown
        If EvrovanEingabeschema IsNot Nothing AndAlso ControlID <> "" AndAlso EvrovanEingabeschema.EditMode Then
            ' kein Register Index
            Dim objRow As tblAuftrag_EingabeSchema.Auftrag_EingabeSchemaRow = EvrovanEingabeschema.Item(ControlID)
            ' Unlike OnRender, a missing row is not created here; presses on unknown IDs fall
            ' through to the normal check box.
            If objRow IsNot Nothing Then
                EvrovanEingabeschema.AddToTabIndexList(ControlID)
                ' Ends with EditMode True again, after a round trip through False.
                EvrovanEingabeschema.EditMode = False
                EvrovanEingabeschema.EditMode = True
                ' Handling the preview press keeps it from reaching the check box's normal click
                ' handling, so the checked state does not toggle while tab order is being
                ' recorded.
                e.Handled = True
            End If
        End If
    End Sub

#End Region

End Class
