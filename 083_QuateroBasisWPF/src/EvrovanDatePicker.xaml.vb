' Provides a date picker control whose text box and drop-down calendar show one date at day, month
' or year precision. The dependency property EvrovanDisplayDate holds the date. Its change
' callback rewrites the text box and the calendar. The text box's LostFocus handler and the
' calendar's DisplayDateChanged handler write user input back into the property and raise the
' bubbling EvrovanDisplayDateChanged event. EvrovanCalendarMode picks the precision: its callback
' sets the calendar's display mode and the instance field SelectedStringFormat, which every text
' update reads, so the format has to be chosen before the text is written.
Option Explicit On
Imports Quatero.Basis.Datentypen
Imports System.Windows.Controls.Primitives
Imports System.Windows
Imports System.Windows.Controls


Partial Public Class EvrovanDatePicker
    ''' <summary>
    ''' These are the formats for each precision: Month shows the full day, Year shows month and
    ''' year, and Decade shows only the year. For example, 5 March 2024 renders as 05.03.2024,
    ''' 03.2024 or 2024.
    ''' </summary>
    Const StringFormatMonth As String = "dd.MM.yyyy"
    Const StringFormatYear As String = "MM.yyyy"
    Const StringFormatDecade As String = "yyyy"
    ''' <summary>
    ''' Holds the current format for all text output. It starts at the Month format to match the
    ''' EvrovanCalendarMode default, and only SetSelectedStringFormat changes it.
    ''' </summary>
    Dim SelectedStringFormat As String = StringFormatMonth

    Public Sub New()
        InitializeComponent()
        'Format je nach Mode festlegen.
        SetSelectedStringFormat(Me.EvrovanCalendarMode)

        Me.txtDatum.Text = Me.EvrovanDisplayDate.ToString(SelectedStringFormat)
    End Sub

    ''' <summary>
    ''' Maps a calendar mode to its format string. The three cases cover every CalendarMode member,
    ''' so each call replaces the previous format.
    ''' </summary>
    Private Sub SetSelectedStringFormat(_Mode As Windows.Controls.CalendarMode)
        Select Case _Mode
            Case Windows.Controls.CalendarMode.Month
                SelectedStringFormat = StringFormatMonth
            Case Windows.Controls.CalendarMode.Year
                SelectedStringFormat = StringFormatYear
            Case Windows.Controls.CalendarMode.Decade
                SelectedStringFormat = StringFormatDecade
        End Select
    End Sub


#Region "Routed Events"
    ''' <summary>Definiert das Routed Event EvrovanDisplayDateChangedEvent.</summary>
    Public Shared ReadOnly EvrovanDisplayDateChangedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("EvrovanDisplayDateChanged", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(EvrovanDatePicker))

    ''' <summary>Wird ausgelöst, wenn sich das EvrovanDisplayDate ändert.</summary>
    Public Custom Event EvrovanDisplayDateChanged As RoutedEventHandler
        AddHandler(value As RoutedEventHandler)
            ' Handlers are stored in the routed event system, so listeners on ancestor elements
            ' also receive the event as it bubbles. The RaiseEvent block is empty, so raising goes
            ' through RaiseEvrovanDisplayDateChangedEvent.
            Me.AddHandler(EvrovanDisplayDateChangedEvent, value)
        End AddHandler
        RemoveHandler(value As RoutedEventHandler)
            Me.RemoveHandler(EvrovanDisplayDateChangedEvent, value)
        End RemoveHandler
        RaiseEvent(sender As Object, e As RoutedEventArgs)
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Hilfsfunktion zum Auslösen des EvrovanDisplayDateChanged Events
    ''' </summary>
    Private Sub RaiseEvrovanDisplayDateChangedEvent()
        ' This is called only from the user input paths, which are text box focus loss with a
        ' valid date and calendar navigation. Setting EvrovanDisplayDate from code or a binding
        ' doesn't raise the event, because the property callback doesn't call this.
        Dim newEventArgs As New RoutedEventArgs(EvrovanDisplayDateChangedEvent, Me)
        Me.RaiseEvent(newEventArgs)
    End Sub
#End Region


    ''' -------------------------------------------------------------------------------------
    ''' <summary>Dependency Property, enthällt das anzuzeigende Datum.</summary>
    ''' -------------------------------------------------------------------------------------
    Public Shared ReadOnly EvrovanDisplayDateProperty As DependencyProperty = _
        DependencyProperty.Register( _
                                     "EvrovanDisplayDate",
                                     GetType(Date),
                                     GetType(EvrovanDatePicker),
                                     New FrameworkPropertyMetadata(
                                        System.DateTime.Now,
                                        FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                        AddressOf OnEvrovanDisplayDateChanged
                                     ),
                                     AddressOf OnEvrovanDisplayDateValidating
                                 )

    ''' <summary>Wrapper für Zugriff auf die Dependency Property EvrovanDisplayDate.</summary>
    Public Property EvrovanDisplayDate() As Date
        Get
            ' The default value is DateTime.Now, evaluated once when the shared field is
            ' initialized. Every instance that never sets the property therefore starts with that
            ' same moment, and bindings are two-way by default.
            Return CType(GetValue(EvrovanDisplayDateProperty), Date)
        End Get
        Set(ByVal value As Date)
            SetValue(EvrovanDisplayDateProperty, value)
        End Set
    End Property

    ''' -------------------------------------------------------------------------------------
    ''' <summary>Wird aufgerufen, wenn die Dependency Property EvrovanDisplayDate geändert wurde.</summary>
    Private Shared Sub OnEvrovanDisplayDateChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        ' Keeps the text box and the calendar in step with the stored value. If the new value
        ' isn't a date, the Else branch shows the old value instead.
        Dim _EvrovanDatePicker As EvrovanDatePicker = TryCast(source, EvrovanDatePicker)

        If _EvrovanDatePicker IsNot Nothing Then
            If IsDate(e.NewValue) Then
                ' UtilDate.Convert turns the boxed value into a date so it can be formatted with
                ' the current mode's format.
                _EvrovanDatePicker.txtDatum.Text = UtilDate.Convert(e.NewValue).ToString(_EvrovanDatePicker.SelectedStringFormat)
                _EvrovanDatePicker.caDatum.DisplayDate = e.NewValue
            Else
                _EvrovanDatePicker.txtDatum.Text = UtilDate.Convert(e.OldValue).ToString(_EvrovanDatePicker.SelectedStringFormat)
                _EvrovanDatePicker.caDatum.DisplayDate = e.OldValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wird aufgerufen, wenn die Dependeny Property EvrovanDisplayDate gesetzt werden soll.
    ''' </summary>
    Private Shared Function OnEvrovanDisplayDateValidating(ByVal value As Object) As Boolean
        ' Returning False makes SetValue throw an ArgumentException instead of storing a value
        ' that IsDate rejects.
        Return IsDate(value)
    End Function
    ''' -------------------------------------------------------------------------------------



    ''' -------------------------------------------------------------------------------------
    ''' <summary>Dependency Property, übergibt den Calendar Mode .</summary>
    ''' -------------------------------------------------------------------------------------
    Public Shared ReadOnly EvrovanCalendarModeProperty As DependencyProperty = _
        DependencyProperty.Register("EvrovanCalendarMode",
                                    GetType(CalendarMode),
                                    GetType(EvrovanDatePicker),
                                    New PropertyMetadata(
                                        CalendarMode.Month,
                                        AddressOf OnEvrovanCalendarModeChanged
                                    ),
                                    AddressOf OnEvrovanCalendarModeValidating
                                 )

    ''' <summary>Wrapper für Zugriff auf die Dependency Property EvrovanCalendarMode.</summary>
    Public Property EvrovanCalendarMode() As CalendarMode
        Get
            Return CType(GetValue(EvrovanCalendarModeProperty), CalendarMode)
        End Get
        Set(ByVal value As CalendarMode)
            SetValue(EvrovanCalendarModeProperty, value)
        End Set
    End Property

    ''' -------------------------------------------------------------------------------------
    ''' <summary>
    ''' Wird aufgerufen, wenn die Dependency Property EvrovanCalendarMode geändert wurde.
    ''' </summary>
    ''' -------------------------------------------------------------------------------------
    Private Shared Sub OnEvrovanCalendarModeChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        ' Order matters: the calendar view and SelectedStringFormat are updated before the text is
        ' rewritten, so the text uses the new precision. CInt passes the enum's numeric value,
        ' which converts back to CalendarMode implicitly.
        Dim _EvrovanDatePicker As EvrovanDatePicker = TryCast(source, EvrovanDatePicker)

        If _EvrovanDatePicker IsNot Nothing Then

            'Calendar Mode setzen.
            _EvrovanDatePicker.caDatum.DisplayMode = CInt(e.NewValue)

            'Formatstring für das Datum setzen.
            _EvrovanDatePicker.SetSelectedStringFormat(CInt(e.NewValue))

            'Datum im TextBox anpassen.
            _EvrovanDatePicker.txtDatum.Text = _EvrovanDatePicker.EvrovanDisplayDate.ToString(_EvrovanDatePicker.SelectedStringFormat)

        End If
    End Sub

    ''' <summary>
    ''' Wird aufgerufen, wenn die Dependeny Property EvrovanCalendarMode gesetzt werden soll.
    ''' </summary>
    Private Shared Function OnEvrovanCalendarModeValidating(ByVal value As Object) As Boolean
        ' Accepts only boxed CalendarMode values; an Integer holding the same number fails this
        ' exact type check.
        Return value.GetType Is GetType(CalendarMode)
    End Function
    ''' -------------------------------------------------------------------------------------

    ''' -------------------------------------------------------------------------------------
    ''' <summary>Zum Setzen der Forecolor der Textbox in der Klasse durch den User - unabh. vom Status Enabled </summary>
    ''' -------------------------------------------------------------------------------------
    Public Shared ReadOnly EvrovanIsEnabledForegroundStaticProperty As DependencyProperty = _
        DependencyProperty.Register( _
                                     "EvrovanIsEnabledForegroundStatic",
                                     GetType(Boolean),
                                     GetType(EvrovanDatePicker),
                                     New FrameworkPropertyMetadata(
                                        False
                                     )
                                 )

    ''' <summary>Wrapper für Zugriff auf die Dependency Property EvrovanIsEnabledForegroundStatic.</summary>
    Public Property EvrovanIsEnabledForegroundStatic() As Boolean
        Get
            ' Only stores the flag; no change callback is registered, so changing it triggers
            ' nothing in this class.
            Return DirectCast(GetValue(EvrovanIsEnabledForegroundStaticProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanIsEnabledForegroundStaticProperty, value)
        End Set
    End Property
    ''' -------------------------------------------------------------------------------------

    Private Sub txtDatum_LostFocus(sender As Object, e As RoutedEventArgs) Handles txtDatum.LostFocus
        ' Stays DateTime.MinValue unless a case assigns it, and the check below treats that value
        ' as invalid input.
        Dim dtResult As DateTime

        Select Case EvrovanCalendarMode
            Case CalendarMode.Month
                ' Month mode hands the text to UtilString.FormatAsDate as typed, together with the
                ' stored date.
                dtResult = UtilString.FormatAsDate(txtDatum.Text, EvrovanDisplayDate, True, False)
            Case CalendarMode.Year
                ' Year mode rebuilds a day-first date by removing dots, left-padding the digits to
                ' six and putting a dot after the month. For example, 3.2024 becomes 32024, then
                ' 032024, then 03.2024, and 01.03.2024 is parsed.
                Dim sDatum As String = txtDatum.Text.Replace(".", "")
                sDatum = sDatum.PadLeft(6, "0"c)
                sDatum = sDatum.Insert(2, ".")
                dtResult = UtilString.FormatAsDate(String.Format("01.{0}", sDatum), EvrovanDisplayDate, True, False)
            Case CalendarMode.Decade
                ' Decade mode keeps only the year; for example, 24 pads to 0024 and 01.01.0024 is
                ' parsed.
                Dim sDatum As String = txtDatum.Text.Replace(".", "")
                sDatum = sDatum.PadLeft(4, "0"c)
                dtResult = UtilString.FormatAsDate(String.Format("01.01.{0}", sDatum), EvrovanDisplayDate, True, False)
        End Select

        ' Accepted input is stored and the text is rewritten explicitly, because the property
        ' callback doesn't run when the parsed date equals the stored one. The event is raised in
        ' both cases. Rejected input is replaced by the stored date, which discards what was
        ' typed.
        If dtResult <> DateTime.MinValue AndAlso IsDate(dtResult) Then
            EvrovanDisplayDate = dtResult
            txtDatum.Text = EvrovanDisplayDate.ToString(SelectedStringFormat)
            RaiseEvrovanDisplayDateChangedEvent()
        Else
            txtDatum.Text = EvrovanDisplayDate.ToString(SelectedStringFormat)
        End If
    End Sub

    ''' <summary>
    ''' Drilling below the configured precision is treated as a pick. In Year mode, moving to the
    ''' month view snaps the calendar back and closes the popup; in Decade mode, leaving the decade
    ''' view does the same. In Month mode the calendar navigates freely.
    ''' </summary>
    Private Sub caDatum_DisplayModeChanged(sender As Object, e As CalendarModeChangedEventArgs)
        Select Case EvrovanCalendarMode
            Case CalendarMode.Year
                If caDatum.DisplayMode = CalendarMode.Month Then
                    caDatum.DisplayMode = CalendarMode.Year
                    popupDatum.IsOpen = False
                End If

            Case CalendarMode.Decade
                If caDatum.DisplayMode <> CalendarMode.Decade Then
                    caDatum.DisplayMode = CalendarMode.Decade
                    popupDatum.IsOpen = False
                End If
        End Select
    End Sub

    Private Sub btnDatum_Click(sender As Object, e As RoutedEventArgs)
        ' Toggles the popup, so a second click closes it.
        popupDatum.IsOpen = Not popupDatum.IsOpen
    End Sub

    Private Sub CaDatum_DisplayDateChanged(sender As Object, e As CalendarDateChangedEventArgs)
        ' Only a changed display date is written to EvrovanDisplayDate and announced. That write
        ' runs the property callback, which updates the text box and sets the calendar's
        ' DisplayDate to the same value.
        If e.RemovedDate <> e.AddedDate Then
            EvrovanDisplayDate = e.AddedDate.Value
            RaiseEvrovanDisplayDateChangedEvent()
        End If
    End Sub
End Class
