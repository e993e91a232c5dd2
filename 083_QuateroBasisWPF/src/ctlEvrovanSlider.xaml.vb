' Keeps an inner slider (slSlider) and this control's dependency properties in step in both
' directions. Outward changes arrive through the property change callbacks, which copy each new
' value into slSlider. Inward changes come through slSlider_ValueChanged, which rounds to two
' decimals, writes Value back, refreshes the percentage label and raises SliderValueChanged.
' Holding minus or plus runs a BackgroundWorker that steps the value by 0.01 every 100 ms and
' hands each step to the UI thread. The shared _btnDown flags end that loop when the button is
' released or the mouse leaves it.
Option Compare Text
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Media

''' <summary>
''' Wraps evrovanSlider with hold-to-repeat minus and plus buttons and a label showing the value as
''' a percentage of EvrovanStandardValue. Each dependency property below is forwarded to the inner
''' slider by its change callback.
''' </summary>
Public Class ctlEvrovanSlider

    ''' <summary>Dependency-Property für "evrovanStandardValue" erzeugen.</summary>
    Public Shared ReadOnly EvrovanStandardValueProperty As DependencyProperty =
                           DependencyProperty.Register("EvrovanStandardValue", GetType(Double), GetType(ctlEvrovanSlider),
                           new FrameworkPropertyMetadata(1.00, AddressOf EvrovanStandardValueChanged))

    ''' <summary>Wert des Sliders</summary>
    Public Shared ReadOnly ValueProperty As DependencyProperty = _
                           DependencyProperty.Register("Value", GetType(Double), GetType(ctlEvrovanSlider), _
                           New FrameworkPropertyMetadata(1.00, AddressOf ValueChanged))

    ''' <summary>Minimum</summary>
    Public Shared ReadOnly MinimumProperty As DependencyProperty = _
                           DependencyProperty.Register("Minimum", GetType(Double), GetType(ctlEvrovanSlider), _
                           New FrameworkPropertyMetadata(0.5, AddressOf MinumumChanged))

    ''' <summary>Maximum</summary>
    Public Shared ReadOnly MaximumProperty As DependencyProperty = _
                           DependencyProperty.Register("Maximum", GetType(Double), GetType(ctlEvrovanSlider), _
                           New FrameworkPropertyMetadata(2.0, AddressOf MaximumChanged))

    ''' <summary>Dependency-Property für "evrovanRegistryKey" erzeugen.</summary>
    Public Shared ReadOnly evrovanRegistryKeyProperty As DependencyProperty = DependencyProperty.Register("evrovanRegistryKey", GetType(String), GetType(ctlEvrovanSlider), New PropertyMetadata("", New PropertyChangedCallback(AddressOf evrovanRegistryKeyPropertyChanged)))

    ''' <summary>Dependency-Property für "evrovanRegistrySection" erzeugen.</summary>
    Public Shared ReadOnly evrovanRegistrySectionProperty As DependencyProperty = DependencyProperty.Register("evrovanRegistrySection", GetType(Basis.Registry.RegistrySection), GetType(ctlEvrovanSlider))

    ''' <summary>
    ''' Raised after each inner slider change and bubbles, so ancestors can listen without holding a
    ''' reference to this control.
    ''' </summary>
    Public Shared ReadOnly SliderValueChangedEvent As System.Windows.RoutedEvent = EventManager.RegisterRoutedEvent("SliderValueChanged", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(ctlEvrovanSlider))

    ''' <summary>
    ''' Shared between the UI thread, which sets and clears them, and the worker loops, which poll
    ''' them between 100 ms sleeps.
    ''' </summary>
    Dim _btnDownMinus As Boolean = False
    Dim _btnDownPlus As Boolean = False
    ''' <summary>
    ''' One worker per button; the IsBusy checks below keep a second run from starting while the
    ''' first is still looping.
    ''' </summary>
    Dim _BtnMinusPressedBW As New BackgroundWorker
    Dim _BtnPlusPressedBW As New BackgroundWorker

    ''' <summary>
    ''' Lets the worker threads pass a value to SetValueFromBW through Dispatcher.Invoke, because
    ''' slSlider may only be touched on the UI thread.
    ''' </summary>
    Public Delegate Sub SetSliderValue(ByVal dblValue As Double)

    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        'WertWieder setzen
        Dim dblCollection As New DoubleCollection
        ' Markup attributes on this control are applied after the constructor returns, so these
        ' reads give the registered defaults (standard 1.0, value 1.0, range 0.5 to 2.0); later
        ' assignments reach slSlider through the change callbacks.
        dblCollection.Add(EvrovanStandardValue)
        slSlider.Ticks = dblCollection

        'Value wieder setzen
        slSlider.Value = Value
        slSlider.Minimum = Minimum
        slSlider.Maximum = Maximum

        slSlider.evrovanRegistryKey = evrovanRegistryKey
        ' evrovanRegistrySection has no change callback, so this copy is the only place it reaches
        ' slSlider.
        slSlider.evrovanRegistrySection = evrovanRegistrySection

        SetProzent()

        ' Attached once here, so each later RunWorkerAsync reuses the same handler.
        AddHandler _BtnMinusPressedBW.DoWork, AddressOf BtnMinusPressedBW_DoWork
        AddHandler _BtnPlusPressedBW.DoWork, AddressOf BtnPlusPressedBW_DoWork

    End Sub

    Public Property EvrovanStandardValue() As Double
        Get
            Return CType(Me.GetValue(EvrovanStandardValueProperty), Double)
        End Get
        Set(ByVal value As Double)
            Me.SetValue(EvrovanStandardValueProperty, value)
        End Set
    End Property

    Public Property Value() As Double
        Get
            Return CType(Me.GetValue(ValueProperty), Double)
        End Get
        Set(ByVal value As Double)
            Me.SetValue(ValueProperty, value)
        End Set
    End Property

    Public Property Minimum() As Double
        Get
            Return CType(Me.GetValue(MinimumProperty), Double)
        End Get
        Set(ByVal value As Double)
            Me.SetValue(MinimumProperty, value)
        End Set
    End Property

    Public Property Maximum() As Double
        Get
            Return CType(Me.GetValue(MaximumProperty), Double)
        End Get
        Set(ByVal value As Double)
            Me.SetValue(MaximumProperty, value)
        End Set
    End Property

    ''' <summary>Registrierungsschlüssel</summary>
    Public Property evrovanRegistrySection() As Basis.Registry.RegistrySection
        Get
            Return CType(Me.GetValue(evrovanRegistrySectionProperty), Basis.Registry.RegistrySection)
        End Get
        Set(ByVal value As Basis.Registry.RegistrySection)
            Me.SetValue(evrovanRegistrySectionProperty, value)
        End Set
    End Property

    ''' <summary>Registrierungsschlüssel</summary>
    Public Property evrovanRegistryKey() As String
        Get
            Return CType(Me.GetValue(evrovanRegistryKeyProperty), String)
        End Get
        Set(ByVal value As String)
            Me.SetValue(evrovanRegistryKeyProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' WPF skips the callback when the value is unchanged, so the write back from
    ''' slSlider_ValueChanged does not loop endlessly.
    ''' </summary>
    Private Shared Sub ValueChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If (sender Is Nothing) Then
            Exit Sub
        End If

        Dim objEvrovanSlider As ctlEvrovanSlider = CType(sender, ctlEvrovanSlider)
        Dim dblNewValue As Double = CType(e.NewValue, Double)

        objEvrovanSlider.slSlider.Value = dblNewValue
    End Sub

    ''' <summary>
    ''' Changing the slider's range can make it coerce its current value, which then flows back
    ''' through slSlider_ValueChanged.
    ''' </summary>
    Private Shared Sub MinumumChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If (sender Is Nothing) Then
            Exit Sub
        End If

        Dim objEvrovanSlider As ctlEvrovanSlider = CType(sender, ctlEvrovanSlider)
        Dim dblNewValue As Double = CType(e.NewValue, Double)

        objEvrovanSlider.slSlider.Minimum = dblNewValue
    End Sub

    Private Shared Sub MaximumChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If (sender Is Nothing) Then
            Exit Sub
        End If

        Dim objEvrovanSlider As ctlEvrovanSlider = CType(sender, ctlEvrovanSlider)
        Dim dblNewValue As Double = CType(e.NewValue, Double)

        objEvrovanSlider.slSlider.Maximum = dblNewValue
    End Sub

    ''' <summary>
    ''' Replaces the tick collection with a single tick, so only the standard value is marked on the
    ''' track.
    ''' </summary>
    Private Shared Sub EvrovanStandardValueChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If (sender Is Nothing) Then
            Exit Sub
        End If

        Dim dblNewValue As Double = CType(e.NewValue, Double)
        Dim objEvrovanSlider As ctlEvrovanSlider = CType(sender, ctlEvrovanSlider)
        'WertWieder setzen
        Dim dblCollection As New DoubleCollection
        dblCollection.Add(dblNewValue)
        objEvrovanSlider.slSlider.Ticks = dblCollection
    End Sub

    Private Shared Sub evrovanRegistryKeyPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim myEvrovanSlider As ctlEvrovanSlider = DirectCast(source, ctlEvrovanSlider)
        ' Writes the old key first and then the new one, each only if non-empty; old "A" and new
        ' "" leaves slSlider on "A", old "" and new "B" sets "B".
        If e.OldValue <> "" Then
            myEvrovanSlider.slSlider.evrovanRegistryKey = e.OldValue
        End If
        If e.NewValue <> "" Then
            myEvrovanSlider.slSlider.evrovanRegistryKey = e.NewValue
        End If
    End Sub

    ''' <summary>
    ''' Stores handlers in the routed event system, so handlers added in markup and in code both
    ''' receive the bubbling event.
    ''' </summary>
    Public Custom Event SliderValueChanged As RoutedEventHandler
        AddHandler(ByVal value As RoutedEventHandler)
            Me.AddHandler(SliderValueChangedEvent, value)
        End AddHandler
        RemoveHandler(ByVal value As RoutedEventHandler)
            Me.RemoveHandler(SliderValueChangedEvent, value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
            Me.RaiseEvent(e)
        End RaiseEvent
    End Event

    ''' <summary>
    ''' The current slider value seeds the worker; if the previous run is still inside its last
    ''' sleep, only the flag is set and that run keeps looping.
    ''' </summary>
    Private Sub BtnMinus_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        _btnDownMinus = True
        If _BtnMinusPressedBW.IsBusy = False Then
            _BtnMinusPressedBW.RunWorkerAsync(CType(slSlider.Value, Double))
        End If
    End Sub

    Private Sub BtnPlus_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        _btnDownPlus = True
        If _BtnPlusPressedBW.IsBusy = False Then
            _BtnPlusPressedBW.RunWorkerAsync(CType(slSlider.Value, Double))
        End If

    End Sub

    ''' <summary>
    ''' The rounding write re-enters this handler once; the second pass finds the value already
    ''' rounded and stops. A drag to 1.23456 becomes 1.23, and SliderValueChanged is raised once by
    ''' the nested pass and once here.
    ''' </summary>
    Private Sub slSlider_ValueChanged(sender As Object, e As System.Windows.RoutedPropertyChangedEventArgs(Of Double))
        slSlider.Value = Math.Round(slSlider.Value, 2)
        Value = slSlider.Value

        'Prozent neu setzen
        SetProzent()

        'Ändern des DoubleWertes weitergeben
        Me.RaiseEvent(New RoutedEventArgs(ctlEvrovanSlider.SliderValueChangedEvent))
    End Sub

    ''' <summary>
    ''' The worker sees the cleared flag at its next check, at most about 100 ms later.
    ''' </summary>
    Private Sub BtnPlus_MouseLeftButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        _btnDownPlus = False
    End Sub

    Private Sub BtnMinus_MouseLeftButtonUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        _btnDownMinus = False
    End Sub

    ''' <summary>
    ''' Works on a local copy seeded from the argument rather than re-reading the slider. Starting
    ''' at 1.00, it sends 0.99, 0.98 and 0.97 over three ticks. Dispatcher.Invoke blocks until the
    ''' UI thread has applied each step.
    ''' </summary>
    Private Sub BtnMinusPressedBW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'muss sich so lange drehen wie die Taste gedrückt ist
        Dim dblValue As Double = CType(e.Argument, Double)
        Dim deleg As New SetSliderValue(AddressOf SetValueFromBW)

        System.Windows.Forms.Application.DoEvents()
        Do While _btnDownMinus = True
            ' Repeated subtraction of 0.01 drifts in binary floating point; SetValueFromBW rounds
            ' each step to two places, so the drift never reaches the slider.
            dblValue -= 0.01
            Me.Dispatcher.Invoke(deleg, New Object() {dblValue})
            System.Threading.Thread.Sleep(100)
        Loop

    End Sub

    Private Sub BtnPlusPressedBW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'muss sich so lange drehen wie die Taste gedrückt ist
        Dim dblValue As Double = CType(e.Argument, Double)
        Dim deleg As New SetSliderValue(AddressOf SetValueFromBW)

        System.Windows.Forms.Application.DoEvents()
        Do While _btnDownPlus = True
            dblValue += 0.01
            Me.Dispatcher.Invoke(deleg, New Object() {dblValue})
            System.Threading.Thread.Sleep(100)
        Loop

    End Sub

    ''' <summary>
    ''' Runs on the UI thread; slSlider keeps the value inside its Minimum and Maximum, and its
    ''' ValueChanged then updates Value, the label and listeners.
    ''' </summary>
    Private Sub SetValueFromBW(ByVal dblValue As Double)
        slSlider.Value = Math.Round(dblValue, 2)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Leaving counts as a release, so the loop also stops when the button is released outside it,
    ''' and the highlight is reset.
    ''' </summary>
    Private Sub BtnMinus_MouseLeave(sender As Object, e As System.Windows.Input.MouseEventArgs)
        _btnDownMinus = False
        gMinus.Fill = Brushes.DimGray
    End Sub

    Private Sub BtnPlus_MouseLeave(sender As Object, e As System.Windows.Input.MouseEventArgs)
        _btnDownPlus = False
        gPlus.Fill = Brushes.DimGray
    End Sub

    Private Sub BtnMinus_MouseEnter(sender As Object, e As System.Windows.Input.MouseEventArgs)
        gMinus.Fill = Brushes.DodgerBlue
    End Sub

    Private Sub BtnPlus_MouseEnter(sender As Object, e As System.Windows.Input.MouseEventArgs)
        gPlus.Fill = Brushes.DodgerBlue
    End Sub

    Private Sub SetProzent()
        Try
            ' The guard keeps the divisor positive, since the standard value is at least a
            ' positive Minimum; when it fails, the label keeps its previous text.
            If Minimum > 0 AndAlso Maximum > 0 AndAlso EvrovanStandardValue - Minimum >= 0 Then
                ' Percentage is the slider value over the standard value times 100, so 1.25 over
                ' 1.00 shows "125%".
                Dim dblProzent As Double = slSlider.Value / Me.EvrovanStandardValue
                lblProzent.Content = Datentypen.UtilString.Convert(Datentypen.UtilInt.Convert(dblProzent * 100), "Fehler") & "%"
            End If
        Catch ex As Exception
            ' Any exception in the conversion shows "Fehler" instead of a percentage.
            lblProzent.Content = "Fehler"
        End Try
    End Sub

    ''' <summary>
    ''' Resetting the slider runs through slSlider_ValueChanged, so Value, the label and
    ''' SliderValueChanged all follow.
    ''' </summary>
    Private Sub lblProzent_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        'Standardwert wieder einstellen
        slSlider.Value = EvrovanStandardValue
    End Sub
End Class
