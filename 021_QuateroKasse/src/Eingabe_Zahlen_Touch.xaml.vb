' A touch keypad control: each digit, comma and clear key edits the text held in a string
' dependency property. The setter of that property copies the text into a Double amount property
' and raises PropertyChanged. A Boolean flag is set to true at construction, so the first key
' press wipes any preset text before its character is appended, and a value shown in advance is
' replaced rather than extended. On render tiers 0 and 1 the constructor lowers bitmap scaling
' quality on the keypad buttons.
Imports System.ComponentModel
Imports System.Windows.Controls.Primitives
Imports System.Windows
Imports System.Windows.Media
Imports Quatero.Basis.Datentypen

Partial Public Class Eingabe_Zahlen_Touch
    Inherits System.Windows.Controls.UserControl
    Implements INotifyPropertyChanged


#Region "Dependency Property"

    ''' <summary>
    ''' Double amount derived from the typed text, defaulting to 0.0. Its change callback does
    ''' nothing, so it follows the text only when the text is assigned through the
    ''' Eingabe_Zahlen_Touch_Feld wrapper, as the key handlers do.
    ''' </summary>
    Public Shared ReadOnly KundeBetrag_EingabeProperty As DependencyProperty =
                            DependencyProperty.Register("KundeBetrag_Eingabe",
                                                        GetType(Double),
                                                        GetType(Eingabe_Zahlen_Touch),
                                                        New PropertyMetadata(0.0R,
                                                                             New PropertyChangedCallback(AddressOf KundeBetragChanged)))

    ''' <summary>
    ''' Holds the typed characters, defaulting to the empty string. It is registered under the
    ''' wrapper's name Eingabe_Zahlen_Touch_Feld, not under this field's name.
    ''' </summary>
    Public Shared ReadOnly MengeTextFeld_TouchProperty As DependencyProperty =
                            DependencyProperty.Register("Eingabe_Zahlen_Touch_Feld",
                                                        GetType(String),
                                                        GetType(Eingabe_Zahlen_Touch),
                                                        New PropertyMetadata(String.Empty,
                                                                             New PropertyChangedCallback(AddressOf Eingabe_Zahlen_TouchChanged)))

    ''' <summary>
    ''' Only casts the sender and changes nothing, so a value written straight to the dependency
    ''' property leaves KundeBetrag_Eingabe as it was.
    ''' </summary>
    Private Shared Sub Eingabe_Zahlen_TouchChanged(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim ctrEingabeZahlen = DirectCast(inDependencyObject, Eingabe_Zahlen_Touch)
    End Sub

    Private Shared Sub KundeBetragChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
        ' NIX
    End Sub

    Public Property KundeBetrag_Eingabe As Double
        Get
            Return GetValue(KundeBetrag_EingabeProperty)
        End Get
        Set(value As Double)
            SetValue(KundeBetrag_EingabeProperty, value)
            Debug.Print("Kundebetrag = " & CStr(value))
        End Set
    End Property

    ''' <summary>
    ''' Every key handler goes through this setter, so the text, the amount and the change
    ''' notification are updated together.
    ''' </summary>
    Public Property Eingabe_Zahlen_Touch_Feld As String
        Get
            Return GetValue(MengeTextFeld_TouchProperty)
        End Get
        Set(value As String)
            SetValue(MengeTextFeld_TouchProperty, value)
            ' Empty text resets the amount to 0 instead of being converted. This covers the clear
            ' key and the first-input check.
            If UtilString.IsStringLeer(value) Then
                KundeBetrag_Eingabe = 0
            Else
                ' Visual Basic's implicit conversion to Double runs under the current culture; for
                ' example, pressing 1 then 2 gives the text "12" and the amount 12. Text that
                ' cannot be converted throws here, after the text has already been stored.
                KundeBetrag_Eingabe = value
            End If
            ' Raised after both properties are set, so listeners see the text and the amount in
            ' step.
            Me.PropertyChanged("Eingabe_Zahlen_Touch_Feld")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to true. While it is true, the next digit or comma key clears the text before
    ''' appending its character.
    ''' </summary>
    Public Shared ReadOnly ErsteEingabe_DannFeldLöschenProperty As DependencyProperty =
                    DependencyProperty.Register("ErsteEingabe_DannFeldLöschen",
                                                GetType(Boolean),
                                                GetType(Eingabe_Zahlen_Touch),
                                                New PropertyMetadata(
                                                True,
                                                 New PropertyChangedCallback(AddressOf ErsteEingabe_DannFeldLöschenChanged)))

    Private Shared Sub ErsteEingabe_DannFeldLöschenChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)

    End Sub

    Public Property ErsteEingabe_DannFeldLöschen As Boolean
        Get
            Return GetValue(ErsteEingabe_DannFeldLöschenProperty)
        End Get
        Set(value As Boolean)
            SetValue(ErsteEingabe_DannFeldLöschenProperty, value)
            Debug.Print("ErsteEingabe_DannFeldLöschen = " & CStr(value))
        End Set
    End Property

#End Region ' Dependency Property

#Region "New Klassen Handling"

    ''' <summary>
    ''' Called from the constructor after InitializeComponent, since the button fields it touches
    ''' exist only from then on.
    ''' </summary>
    Private Sub Init()
        Try
            ErsteEingabe_DannFeldLöschen = True

            ' Damit BitmapEffect und OpacityMask funktionieren, muss der Tier-Wert der Renderlevels 2 sein.
            ' Renderlevel entspricht mind 2 inkl. OpacityMask und BitmapEffect
            ' Tier 0 = Windowssoftwaregerendert => LowQuality 
            ' Tier 1 = Hardware kann übernehmen => BiLinear oder NearestNeigbhor
            ' Doch dann ist das ganz langsam => vor allem wenn in XAML der XXX-Maximum auch LowQualit gesetzt wurde
            Select Case RenderCapability.Tier >> 16
                ' The tier sits in the high word, so shifting right by 16 yields 0, 1 or 2. Only
                ' tiers 0 and 1 get LowQuality scaling on the buttons; tier 2 keeps the default.
                Case 0, 1
                    RenderOptions.SetBitmapScalingMode(btnTaste_1, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_2, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_3, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_4, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_5, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_6, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_1, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_1, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_7, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_8, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_9, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_0, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_Komma, BitmapScalingMode.LowQuality)
                    RenderOptions.SetBitmapScalingMode(btnTaste_Loeschen, BitmapScalingMode.LowQuality)
            End Select

        Catch ex As Exception
            ' A failure during setup is shown in a message box, and construction still completes.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    ''' <summary>
    ''' Runs before each digit and the comma key. Example: with the flag true and preset text "50",
    ''' pressing 7 empties the text (amount 0) and clears the flag, then the handler appends "7",
    ''' giving "7" instead of "507".
    ''' </summary>
    Private Sub ErsteEingabeChecken()
        If ErsteEingabe_DannFeldLöschen Then
            Me.Eingabe_Zahlen_Touch_Feld = ""
            ErsteEingabe_DannFeldLöschen = False
        End If
    End Sub

#End Region ' New Klassen Handling

#Region "Raise EventToWatch"

    Private Sub btnTaste_0_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "0"
    End Sub

    Private Sub btnTaste_1_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "1"
    End Sub

    Private Sub btnTaste_2_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "2"
    End Sub

    Private Sub btnTaste_3_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "3"
    End Sub

    Private Sub btnTaste_4_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "4"
    End Sub

    Private Sub btnTaste_5_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "5"
    End Sub

    Private Sub btnTaste_6_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "6"
    End Sub

    Private Sub btnTaste_7_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "7"
    End Sub

    Private Sub btnTaste_8_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "8"
    End Sub

    Private Sub btnTaste_9_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += "9"
    End Sub

    ''' <summary>
    ''' Empties the text and so sets the amount to 0, but leaves ErsteEingabe_DannFeldLöschen
    ''' unchanged. Once a first key has been pressed the flag stays false, and later keys append to
    ''' the empty text.
    ''' </summary>
    Private Sub btnTaste_Loeschen_CLick()
        ' Löschen löst keine Eingabe aus und ist gedacht, um wieder von vorne zu starten
        Me.Eingabe_Zahlen_Touch_Feld = ""
    End Sub

    ''' <summary>
    ''' Handled like the digit keys, so a first press also clears preset text. The comma then
    ''' becomes part of the setter's culture-dependent conversion to Double.
    ''' </summary>
    Private Sub btnTaste_Komma_CLick()
        ErsteEingabeChecken()
        Me.Eingabe_Zahlen_Touch_Feld += ","
    End Sub

#End Region ' Raise EventToWatch

#Region "PropertyChanged"

    ''' <summary>
    ''' The interface event is private and is raised only through the public PropertyChanged method.
    ''' That method lets callers announce any property name.
    ''' </summary>
    Private Event CallPropertyChanged(sender As Object,
                                      e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region ' PropertyChanged

    ''' <summary>
    ''' Loaded and Unloaded only write a trace line to the debug output.
    ''' </summary>
    Private Sub Eingabe_Zahlen_Touch_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Debug.Print("Eingabe_Zahlen_Touch_Loaded")
    End Sub

    Private Sub Eingabe_Zahlen_Touch_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        Debug.Print("Eingabe_Zahlen_Touch_Unloaded")
    End Sub

End Class
