' Provides two WPF controls whose on/off state can persist between uses. EvrovanToggleButton reads
' IsChecked from a RegistryBool setting when loaded and writes it back on lost focus and on
' unload. When its key changes, it first saves under the old key and then loads from the new one.
' EvrovanToggleSwitch keeps its state in the An dependency property and redraws its knob and
' colours through AktiviereAn or AktiviereAus. On load and unload it reads or writes that state
' either as a Vorgabewert string or as a RegistryBool setting, depending on VorgabeTyp. Both
' controls skip persistence while their key is empty, and the switch also needs VorgabeAktivieren.
Option Compare Text
Option Explicit On

Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben.Vorgabe
Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' Toggle button whose IsChecked is stored per user under EvrovanRegistryKey in
''' EvrovanRegistrySection. While the key is empty it never touches the registry.
''' </summary>
Public Class EvrovanToggleButton

    Inherits Primitives.ToggleButton

#Region "Eigenschaften"

    'Oder nach RegistrySection kann aus dem Flipper übtragen werden
    Public Shared ReadOnly EvrovanRegistrySectionProperty As DependencyProperty = DependencyProperty.Register("EvrovanRegistrySection", GetType(RegistrySection), GetType(EvrovanToggleButton))
    ''' <summary>
    ''' The default key is "", so persistence stays off until a key is set. Changing the key
    ''' later runs evrovanRegistryKeyPropertyChanged.
    ''' </summary>
    Public Shared ReadOnly EvrovanRegistryKeyProperty As DependencyProperty = DependencyProperty.Register("EvrovanRegistryKey", GetType(String), GetType(EvrovanToggleButton), New PropertyMetadata("", New PropertyChangedCallback(AddressOf evrovanRegistryKeyPropertyChanged)))
    ''' <summary>
    ''' Fallback state used when no setting is stored; it is exposed through
    ''' QuavevelRegistryStandard and is also passed to SaveSetting as its last argument.
    ''' </summary>
    Public Shared ReadOnly EvrovanRegistryStandardProperty As DependencyProperty = DependencyProperty.Register("EvrovanRegistryStandard", GetType(Boolean), GetType(EvrovanToggleButton), New PropertyMetadata(False))

    Public Property EvrovanRegistrySection() As RegistrySection
        Get
            Return CType(GetValue(EvrovanRegistrySectionProperty), RegistrySection)
        End Get
        Set(ByVal value As RegistrySection)
            SetValue(EvrovanRegistrySectionProperty, value)
        End Set
    End Property

    Public Property EvrovanRegistryKey() As String
        Get
            Return CStr(GetValue(EvrovanRegistryKeyProperty))
        End Get
        Set(ByVal value As String)
            SetValue(EvrovanRegistryKeyProperty, value)
        End Set
    End Property

    Public Property QuavevelRegistryStandard() As Boolean
        Get
            Return CBool(GetValue(EvrovanRegistryStandardProperty))
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanRegistryStandardProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Runs on every key change, including the first assignment. The current IsChecked is saved
    ''' under the old key, so switching from key A to key B keeps A's state and then shows B's. An
    ''' empty old or new key skips its step, so the first change away from "" only loads. This path
    ''' has no Try, so a failing registry call reaches whoever set the key.
    ''' </summary>
    Private Shared Sub evrovanRegistryKeyPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim EvrovanToggle As EvrovanToggleButton = CType(source, EvrovanToggleButton)
        If e.OldValue <> "" Then RegistryBool.SaveSetting(EvrovanToggle.EvrovanRegistrySection, CStr(e.OldValue), Datentypen.UtilBool.Convert(EvrovanToggle.IsChecked))
        ' Assigning a new key replaces IsChecked with that key's stored value, or
        ' QuavevelRegistryStandard if none is stored.
        If e.NewValue <> "" Then EvrovanToggle.IsChecked = RegistryBool.GetSetting(EvrovanToggle.EvrovanRegistrySection, CStr(e.NewValue), EvrovanToggle.QuavevelRegistryStandard)
    End Sub

#End Region

#Region "Ereignisse"

    ''' <summary>
    ''' Reads again on every Loaded, so a control that is re-parented rereads its stored state; a
    ''' failing read leaves it unchecked rather than at QuavevelRegistryStandard.
    ''' </summary>
    Private Sub EvrovanToggleButton_Loaded(sender As Object, e As RoutedEventArgs) Handles MyClass.Loaded
        If EvrovanRegistryKey = "" Then Exit Sub
        Try
            IsChecked = RegistryBool.GetSetting(EvrovanRegistrySection, EvrovanRegistryKey, QuavevelRegistryStandard)
        Catch ex As Exception
            IsChecked = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves each time focus leaves the button, so the stored value follows changes without waiting
    ''' for unload; any exception is swallowed.
    ''' </summary>
    Private Sub EvrovanToggleButton_LostFocus(sender As Object, e As RoutedEventArgs) Handles MyClass.LostFocus
        If EvrovanRegistryKey = "" Then Exit Sub
        Try
            RegistryBool.SaveSetting(EvrovanRegistrySection, EvrovanRegistryKey, CBool(IsChecked), QuavevelRegistryStandard)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same save as on lost focus, covering a change that was never followed by a focus loss.
    ''' </summary>
    Private Sub EvrovanToggleButton_Unloaded(sender As Object, e As RoutedEventArgs) Handles MyClass.Unloaded
        If EvrovanRegistryKey = "" Then Exit Sub
        Try
            RegistryBool.SaveSetting(EvrovanRegistrySection, EvrovanRegistryKey, CBool(IsChecked), QuavevelRegistryStandard)
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class

''' <summary>
''' Switch made of a button that moves between two grid columns and two colour settings. An holds
''' the state, and clicks, arrow keys and the load and unload handlers all change it through the An
''' setter.
''' </summary>
Public Class EvrovanToggleSwitch

    Inherits UserControl

#Region "Eigenschaften"

    ''' <summary>
    ''' Chooses the storage used by Me_Loaded and Me_Unloaded: GlobalValue goes through
    ''' GetVorgabewert and SaveVorgabewert with "1"/"0" strings, and LocalValue goes through
    ''' RegistryBool in VorgabeRegistrySection.
    ''' </summary>
    Public Enum Typ
        GlobalValue
        LocalValue
    End Enum

    ''' <summary>
    ''' Defaults to False; the callback repaints on each real value change, including changes made
    ''' by bindings or SetValue that bypass the An wrapper.
    ''' </summary>
    Public Shared ReadOnly AnProperty As DependencyProperty = DependencyProperty.Register("An", GetType(Boolean), GetType(EvrovanToggleSwitch), New PropertyMetadata(False, New PropertyChangedCallback(AddressOf AnPropertyChanged)))
    Private Shared Sub AnPropertyChanged(ByVal sender As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim Toggleswitch As EvrovanToggleSwitch = CType(sender, EvrovanToggleSwitch)
        If CBool(e.NewValue) Then Toggleswitch.AktiviereAn() Else Toggleswitch.AktiviereAus()
    End Sub
    ''' <summary>
    ''' Raised only from the An setter, so changes that reach AnProperty another way repaint the
    ''' control but do not raise it.
    ''' </summary>
    Public Event ToggleSwitchValueChanged As EventHandler

    Private strColor As String
    Private dblwhiteOffset As String
    Private dblcolorOffset As String
    Private intBtnColumnPos As Integer
    Private blnVorgabeWert As Boolean = False
    Private blnDefaultValue As Boolean = False
    Private strInfoText As String = ""
    'Vorgabekey
    Private strVorgabeKey As String = ""
    'Section aus Registry.vb
    Private typRegSection As Registry.RegistrySection = 0
    ''' <summary>
    ''' LocalValue by default, so unless VorgabeTyp is set the switch uses the RegistryBool path.
    ''' </summary>
    Private typTyp As Typ = Typ.LocalValue

    ''' <summary>
    ''' These colours and offsets are applied by AktiviereAn and AktiviereAus; changing them through
    ''' their properties shows only on the next call to one of those methods.
    ''' </summary>
    Private coColorAn As System.Windows.Media.Color = System.Windows.Media.Color.FromRgb(58, 0, 255)
    Private coColor2An As System.Windows.Media.Color = System.Windows.Media.Color.FromRgb(255, 255, 255)
    Private dblOffsetAn As Double = "0,119"
    Private dblOffset2An As Double = "1"

    Private coColorAus As System.Windows.Media.Color = System.Windows.Media.Color.FromRgb(240, 240, 240)
    Private coColor2Aus As System.Windows.Media.Color = System.Windows.Media.Color.FromRgb(255, 255, 255)
    Private dblOffsetAus As Double = "1"
    Private dblOffset2Aus As Double = "0,011"

    Private strAnText As String = "An"
    Private strAusText As String = "Aus"

#End Region

#Region "Events"

    ''' <summary>
    ''' Button click and label mouse-down both go to Exec_SteurknopfClick, so either part of the
    ''' control flips the state.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Exec_SteurknopfClick()
    End Sub

    Private Sub Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        Exec_SteurknopfClick()
    End Sub

    ''' <summary>
    ''' Public, so code can flip the switch as a click would; it goes through the An setter, which
    ''' repaints and raises ToggleSwitchValueChanged.
    ''' </summary>
    Public Sub Exec_SteurknopfClick()
        Select Case An
            Case True
                An = False
            Case Else
                An = True
        End Select
    End Sub

    ''' <summary>
    ''' Writes only when a key is set and VorgabeAktivieren is True; for GlobalValue, both the state
    ''' and the default are passed as "1" or "0".
    ''' </summary>
    Private Sub Me_Unloaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Unloaded
        If Not strVorgabeKey.Equals("") And blnVorgabeWert = True Then
            If typTyp = Typ.GlobalValue Then
                SaveVorgabewert(strVorgabeKey, CStr(IIf(An, "1", "0")), CStr(IIf(blnDefaultValue, "1", "0")))
            Else
                RegistryBool.SaveSetting(typRegSection, strVorgabeKey, An, blnDefaultValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Example: with GlobalValue and VorgabeDefaultValue True, "1" is passed as the default, and An
    ''' becomes True only if the returned text is "1"; any other text gives False. Setting An here
    ''' also raises ToggleSwitchValueChanged during loading.
    ''' </summary>
    Private Sub Me_Loaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Loaded
        If Not strVorgabeKey.Equals("") And blnVorgabeWert = True Then
            If typTyp = Typ.GlobalValue Then
                An = CBool(IIf(GetVorgabewert(strVorgabeKey, CStr(IIf(blnDefaultValue, 1, 0))) = "1", True, False))
            Else
                An = RegistryBool.GetSetting(typRegSection, strVorgabeKey, blnDefaultValue)
            End If
        End If
    End Sub

#End Region

#Region "Funktionen"

    ''' <summary>
    ''' Moves btnButton to column 1 with the RightButton style and applies the on colours and
    ''' offsets to Color1 and Color2; FindResource throws if that style is not found.
    ''' </summary>
    Public Sub AktiviereAn()
        btnButton.SetValue(Grid.ColumnProperty, 1)
        btnButton.Style = CType(FindResource("RightButton"), Style)
        Me.Color1.Color = ColorAn
        Me.Color1.Offset = OffsetAn
        Me.Color2.Color = Color2An
        Me.Color2.Offset = Offset2An
    End Sub

    ''' <summary>
    ''' Mirror of AktiviereAn: column 0, the LeftButton style and the off colours.
    ''' </summary>
    Public Sub AktiviereAus()
        btnButton.SetValue(Grid.ColumnProperty, 0)
        btnButton.Style = CType(FindResource("LeftButton"), Style)
        Me.Color1.Color = ColorAus
        Me.Color1.Offset = OffsetAus
        Me.Color2.Color = Color2Aus
        Me.Color2.Offset = Offset2Aus
    End Sub

#End Region

#Region "Properties"

    Public Property An() As Boolean
        Get
            Return CBool(GetValue(AnProperty))
        End Get
        Set(ByVal value As Boolean)
            SetValue(AnProperty, value)

            ' When the value changes, the AnProperty callback has already repainted; this line
            ' repaints again and also covers setting the same value, which triggers no callback.
            If An = True Then AktiviereAn() Else AktiviereAus()

            ' Raised on every set, even when the value did not change.
            RaiseEvent ToggleSwitchValueChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' The label text updates immediately, unlike the colour and offset properties.
    ''' </summary>
    Public Property AnText() As String
        Get
            Return strAnText
        End Get
        Set(ByVal value As String)
            strAnText = value
            txtAn.Content = strAnText
        End Set
    End Property

    Public Property AusText() As String
        Get
            Return strAusText
        End Get
        Set(ByVal value As String)
            strAusText = value
            txtAus.Content = strAusText
        End Set
    End Property

    Public Property ColorAn() As System.Windows.Media.Color
        Get
            Return coColorAn
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            coColorAn = value
        End Set
    End Property

    Public Property Color2An() As System.Windows.Media.Color
        Get
            Return coColor2An
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            coColor2An = value
        End Set
    End Property

    Public Property OffsetAn() As Double
        Get
            Return dblOffsetAn
        End Get
        Set(ByVal value As Double)
            dblOffsetAn = value
        End Set
    End Property

    Public Property Offset2An() As Double
        Get
            Return dblOffset2An
        End Get
        Set(ByVal value As Double)
            dblOffset2An = value
        End Set
    End Property

    Public Property ColorAus() As System.Windows.Media.Color
        Get
            Return coColorAus
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            coColorAus = value
        End Set
    End Property

    Public Property Color2Aus() As System.Windows.Media.Color
        Get
            Return coColor2Aus
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            coColor2Aus = value
        End Set
    End Property

    Public Property OffsetAus() As Double
        Get
            Return dblOffsetAus
        End Get
        Set(ByVal value As Double)
            dblOffsetAus = value
        End Set
    End Property

    Public Property Offset2Aus() As Double
        Get
            Return dblOffset2Aus
        End Get
        Set(ByVal value As Double)
            dblOffset2Aus = value
        End Set
    End Property

    ''' <summary>
    ''' Must be True, together with a non-empty VorgabeKey, for Me_Loaded and Me_Unloaded to read or
    ''' write the state.
    ''' </summary>
    Public Property VorgabeAktivieren As Boolean
        Get
            Return blnVorgabeWert
        End Get
        Set(ByVal value As Boolean)
            blnVorgabeWert = value
        End Set
    End Property

    ''' <summary>
    ''' Fallback used on load when nothing is stored, and passed along when saving.
    ''' </summary>
    Public Property VorgabeDefaultValue As Boolean
        Get
            Return blnDefaultValue
        End Get
        Set(ByVal value As Boolean)
            blnDefaultValue = value
        End Set
    End Property

    ''' <summary>
    ''' Also sets the control's ToolTip to the same text.
    ''' </summary>
    Public Property VorgabeInfoText As String
        Get
            Return strInfoText
        End Get
        Set(ByVal value As String)
            strInfoText = value
            MyBase.ToolTip = strInfoText
        End Set
    End Property

    Public Property VorgabeKey As String
        Get
            Return strVorgabeKey
        End Get
        Set(ByVal value As String)
            strVorgabeKey = value
        End Set
    End Property

    ''' <summary>
    ''' Used only when VorgabeTyp is LocalValue; the field starts at the enum's zero value.
    ''' </summary>
    Public Property VorgabeRegistrySection As Registry.RegistrySection
        Get
            Return typRegSection
        End Get
        Set(ByVal value As Registry.RegistrySection)
            typRegSection = value
        End Set
    End Property

    Public Property VorgabeTyp As Typ
        Get
            Return typTyp
        End Get
        Set(ByVal value As Typ)
            typTyp = value
        End Set
    End Property

    ''' <summary>
    ''' Arrows act only toward the other side: Left turns an on switch off, and Right turns an off
    ''' switch on. Other keys, and an arrow toward the current side, do nothing.
    ''' </summary>
    Private Sub btnButton_KeyDown(sender As Object, e As Input.KeyEventArgs)
        If Me.An Then
            If e.Key = System.Windows.Input.Key.Left Then
                Me.An = False
            End If
        Else
            If e.Key = System.Windows.Input.Key.Right Then
                Me.An = True
            End If
        End If
    End Sub

#End Region

End Class
