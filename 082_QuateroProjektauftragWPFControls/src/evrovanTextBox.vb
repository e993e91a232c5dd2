' Text box that switches its background and foreground brushes among a default pair and three
' alternative pairs. Mode 1 is a dependency property whose setter applies the mode-1 brushes.
' Modes 2 and 3 have no stored flag: their getters compare the current brushes with the mode
' brushes. Turning a mode off restores the default brushes. Turning mode 3 off changes nothing.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media

Public Class evrovanTextBox
    Inherits TextBox

    ''' <summary>
    ''' Default brushes that the modes restore; they must be set before any mode is turned off.
    ''' </summary>
    Dim objBackgroundNormal As Brush
    Dim objForegroundNormal As Brush

    Property evrovanDefaultBackground As Brush
        Get
            Return objBackgroundNormal
        End Get
        Set
            objBackgroundNormal = Value
        End Set
    End Property
    Property evrovanDefaultForeground As Brush
        Get
            Return objForegroundNormal
        End Get
        Set
            objForegroundNormal = Value
        End Set
    End Property

    Property evrovanForegroundModus1 As Brush
    Property evrovanBackgroundModus1 As Brush
    Property evrovanForegroundModus2 As Brush
    Property evrovanBackgroundModus2 As Brush
    Property evrovanForegroundModus3 As Brush
    Property evrovanBackgroundModus3 As Brush

    ' eigenes Property definieren:
    Public Shared ReadOnly evrovanModus1AktivProperty As _
        DependencyProperty = DependencyProperty.Register("evrovanModus1Aktiv",
            GetType(Boolean), GetType(evrovanTextBox), New PropertyMetadata(Nothing))

    ''' <summary>
    ''' WPF bindings and styles call SetValue directly and skip this setter, so the colour switch
    ''' happens only when the property is assigned in code.
    ''' </summary>
    Public Property evrovanModus1Aktiv() As Boolean
        Get
            Return GetValue(evrovanModus1AktivProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(evrovanModus1AktivProperty, value)
            If value Then
                Me.Background = evrovanBackgroundModus1
                Me.Foreground = evrovanForegroundModus1
            ElseIf Not Me.Background.Equals(objBackgroundNormal) OrElse Not Me.Foreground.Equals(objForegroundNormal) Then
                Me.Background = objBackgroundNormal
                Me.Foreground = objForegroundNormal
            End If
        End Set
    End Property
    Public Property evrovanModus2Aktiv() As Boolean
        Get
            ' Reports True only when both current brushes match the mode-2 pair, so setting the
            ' brushes another way also changes the result.
            Return Me.Background.Equals(evrovanBackgroundModus2) AndAlso Me.Foreground.Equals(evrovanForegroundModus2)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.Background = evrovanBackgroundModus2
                Me.Foreground = evrovanForegroundModus2
            ElseIf Not Me.Background.Equals(objBackgroundNormal) OrElse Not Me.Foreground.Equals(objForegroundNormal) Then
                Me.Background = objBackgroundNormal
                Me.Foreground = objForegroundNormal
            End If
        End Set
    End Property
    Public Property evrovanModus3Aktiv() As Boolean
        Get
            Return Me.Background.Equals(evrovanBackgroundModus3) AndAlso Me.Foreground.Equals(evrovanForegroundModus3)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False leaves the current brushes as they are; only mode 1 or 2 set to False
            ' restores the defaults.
            If value Then
                Me.Background = evrovanBackgroundModus3
                Me.Foreground = evrovanForegroundModus3
            End If
        End Set
    End Property
End Class
