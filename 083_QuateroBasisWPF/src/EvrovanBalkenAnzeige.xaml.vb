Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports Quatero.Basis.Datentypen

Partial Public Class EvrovanBalkenAnzeige
    Inherits UserControl

    ''' <summary>
    ''' Column 0 of the grid is the filled bar and the star column 1 takes the rest. The bar
    ''' width is only set in code, so it stays 0 until LadeBalken runs.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    'Quelle : http://www.codeproject.com/Articles/501345/Silverlight-WPF-Creating-a-custom-progress-bar-con
    ' DependencyProperty
    Public Shared ReadOnly EvrovanValueProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanValue", GetType(Double) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(0.0, AddressOf OnEvrovanValueChanged))

    'Deklariert eine standard property wrapper. 
    Public Property EvrovanValue As Double
        Get
            Return GetValue(EvrovanValueProperty)
        End Get
        Set(value As Double)
            SetValue(EvrovanValueProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnEvrovanValueChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die LadeBalken Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            ' Value, Min and Max all affect the bar width, so width, colour and text are
            ' rebuilt together.
            evrovanBalkenAnzeige.LadeBalken()
        End If
    End Sub

    ' DependencyProperty für ein möglicher min. Wert
    Private Shared ReadOnly EvrovanMinProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanMin", GetType(Double) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(0.0, AddressOf OnEvrovanMinChanged))

    'Deklariert eine standard property wrapper. 
    Public Property EvrovanMin As Double
        Get
            Return GetValue(EvrovanMinProperty)
        End Get
        Set(value As Double)
            SetValue(EvrovanMinProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnEvrovanMinChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die LadeBalken Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            evrovanBalkenAnzeige.LadeBalken()
        End If
    End Sub

    ' DependencyProperty für ein möglicher max. Wert
    Private Shared ReadOnly EvrovanMaxProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanMax", GetType(Double) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(100.0, AddressOf OnEvrovanMaxChanged))

    'Deklariert eine standard property wrapper. 
    Public Property EvrovanMax As Double
        Get
            Return GetValue(EvrovanMaxProperty)
        End Get
        Set(value As Double)
            SetValue(EvrovanMaxProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnEvrovanMaxChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die LadeBalken Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            evrovanBalkenAnzeige.LadeBalken()
        End If
    End Sub

    ' DependencyProperty für ein kritischer Wert
    Private Shared ReadOnly EvrovanCriticalValueProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanCriticalValue", GetType(Double) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(50.0, AddressOf OnEvrovanCriticalValueChanged))

    'Deklariert eine standard property wrapper. 
    Public Property EvrovanCriticalValue As Double
        Get
            Return GetValue(EvrovanCriticalValueProperty)
        End Get
        Set(value As Double)
            SetValue(EvrovanCriticalValueProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnEvrovanCriticalValueChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die SetBalkenFarbe Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            ' The threshold only affects colour and label placement, so width and text are
            ' left as they are.
            evrovanBalkenAnzeige.SetBalkenFarbe()
        End If
    End Sub

    ' DependencyProperty für eine farbe wenn den EvrovanValue größer wird als EvrovanCriticalValue
    Private Shared ReadOnly PositivColorProperty As DependencyProperty = _
            DependencyProperty.Register("PositivColor", GetType(Brush) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(Brushes.Green, AddressOf OnPositivColorChanged))

    'Deklariert eine standard property wrapper. 
    Public Property PositivColor As Brush
        Get
            Return GetValue(PositivColorProperty)
        End Get
        Set(value As Brush)
            SetValue(PositivColorProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnPositivColorChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die SetBalkenFarbe Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            ' The brushes are only read in SetBalkenFarbe, so a new brush shows at once
            ' without recomputing the width.
            evrovanBalkenAnzeige.SetBalkenFarbe()
        End If
    End Sub

    ' DependencyProperty für eine farbe wenn den EvrovanValue kleiner ist oder gleich als EvrovanCriticalValue
    Private Shared ReadOnly NegativColorProperty As DependencyProperty = _
            DependencyProperty.Register("NegativColor", GetType(Brush) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(Brushes.Red, AddressOf OnNegativColorChanged))

    'Deklariert eine standard property wrapper. 
    Public Property NegativColor As Brush
        Get
            Return GetValue(NegativColorProperty)
        End Get
        Set(value As Brush)
            SetValue(NegativColorProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnNegativColorChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die SetBalkenFarbe Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            evrovanBalkenAnzeige.SetBalkenFarbe()
        End If
    End Sub

    ' DependencyProperty für ein Textformat
    Private Shared ReadOnly EvrovanTextFormatProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanTextFormat", GetType(EvrovanBalkenAnzeigeFormat) _
            , GetType(EvrovanBalkenAnzeige), New PropertyMetadata(EvrovanBalkenAnzeigeFormat.Ganzzahl, AddressOf OnEvrovanTextFormatChanged))

    'Deklariert eine standard property wrapper. 
    Public Property EvrovanTextFormat As EvrovanBalkenAnzeigeFormat
        Get
            Return CType(GetValue(EvrovanTextFormatProperty), EvrovanBalkenAnzeigeFormat)
        End Get
        Set(value As EvrovanBalkenAnzeigeFormat)
            SetValue(EvrovanTextFormatProperty, value)
        End Set
    End Property

    'Erstellt eine Methode, um auf Wert-Änderung zu reagieren.
    Private Shared Sub OnEvrovanTextFormatChanged(ByVal source As DependencyObject, _
                    ByVal e As DependencyPropertyChangedEventArgs)
        Dim evrovanBalkenAnzeige = TryCast(source, EvrovanBalkenAnzeige)

        'Wenn der wrapper richtig eingestellt ist, soll die SetText Methode aufgerufen werden 
        'Und der Wert der neuen Eigeschaft soll gezeigt werden.
        If evrovanBalkenAnzeige IsNot Nothing Then
            ' The format only changes the label text; bar width and colour stay.
            evrovanBalkenAnzeige.SetText()
        End If
    End Sub

    ''' <summary>
    ''' Builds the text from EvrovanValue alone. The percent formats append "%" to the raw value
    ''' and do not relate it to Min or Max: 42.5 with ProzentNach shows "42.50%".
    ''' </summary>
    Public Sub SetText()
        Dim InText = ""

        Select Case EvrovanTextFormat
            Case EvrovanBalkenAnzeigeFormat.Ganzzahl
                InText = UtilInt.Convert(EvrovanValue)

            Case EvrovanBalkenAnzeigeFormat.Nachkomma
                ' "0.00" always shows two decimals, with the current culture's decimal
                ' separator.
                InText = UtilDouble.Convert(EvrovanValue).ToString("0.00")

            Case EvrovanBalkenAnzeigeFormat.ProzentNach
                InText = UtilDouble.Convert(EvrovanValue).ToString("0.00") & "%"

            ' Every format other than the three above shows the integer conversion followed by
            ' "%".
            Case Else
                InText = UtilInt.Convert(EvrovanValue) & "%"
        End Select

        Label.Content = InText
    End Sub

    Public Sub SetBalkenFarbe()
        ' A value equal to the threshold counts as negative. With CriticalValue 50, a value of
        ' 50 gets NegativColor and 50.1 gets PositivColor.
        If EvrovanValue > EvrovanCriticalValue Then
            Border.Background = PositivColor
        Else
            Border.Background = NegativColor
        End If

        ' Label placement uses half of Max only. With Max 100, values up to 50 keep the label
        ' in the empty column in black. Above 50 it moves into the bar column and turns light
        ' so it stays readable on the filled colour.
        Dim halfMax As Double = EvrovanMax / 2

        If EvrovanValue <= halfMax Then
            Grid.SetColumn(Label, 1)
            Label.Foreground = Brushes.Black
        Else
            Grid.SetColumn(Label, 0)
            Label.Foreground = Brushes.WhiteSmoke
        End If
    End Sub

    Public Sub LadeBalken()
        ' ActualWidth is divided by the span Max - Min and multiplied by Value. With
        ' ActualWidth 200, Min 0, Max 100 and Value 25, the bar is 50 px wide. Before layout
        ' ActualWidth is 0, so the bar stays empty until Loaded or SizeChanged. Max must
        ' differ from Min, otherwise the division gives a non-finite width.
        Column.Width = New GridLength(Me.ActualWidth / (EvrovanMax - EvrovanMin) * EvrovanValue)
        ' Colour and label placement depend on the current value, so they follow the width
        ' update.
        SetBalkenFarbe()
        SetText()
    End Sub

    Private Sub UserControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' ActualWidth is only known after layout, so the bar is recomputed once the control is
        ' loaded and again on every resize.
        LadeBalken()
    End Sub

    Private Sub UserControl_SizeChanged(sender As Object, e As SizeChangedEventArgs)
        LadeBalken()
    End Sub
End Class
