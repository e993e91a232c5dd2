' A font picker whose setting spans three keys (font name, size and style) rather than VorgabeKey.
' LoadVorgabewert fills missing defaults and the info text from each key's VorgabeDefinition, then
' reads the stored values into the inherited SelectedFont properties. SaveVorgabewert writes those
' properties back. VorgabeTyp picks the store for both: global Vorgabe values for GlobalValue,
' otherwise the VorgabeRegistrySection. The keys and defaults are dependency properties, so markup
' can set them before LoadVorgabewert runs.
Imports System.Windows
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Public Class VorgabeWpfFontSelector
    Inherits EvrovanFontSelector
    Implements IVorgabeWpfControl

    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp
    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey

    ''' <summary>
    ''' Created together with this control; it holds the search marker state, and
    ''' VorgabeSearchMarkerVisible only forwards to it.
    ''' </summary>
    Private _VorgabeControlHelper As New VorgabeWpfControlHelper(Me)

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set(value As Boolean)
            _VorgabeControlHelper.VorgabeSearchMarkerVisible = value
        End Set
    End Property

    Sub LoadVorgabewert(MouseEnterEvent As Windows.Input.MouseEventHandler, MouseLeaveEvent As Windows.Input.MouseEventHandler) Implements IVorgabeWpfControl.LoadVorgabewert
        ' Loading runs only when IsStringLeer is False for all three keys. Otherwise the inherited
        ' selections stay unchanged, though the mouse handlers below are still attached.
        If UtilString.IsStringLeer(VorgabeKeySchriftName) = False AndAlso UtilString.IsStringLeer(VorgabeKeySchriftSize) = False AndAlso UtilString.IsStringLeer(VorgabeKeySchriftStyle) = False Then
            ' Each key gets its own definition, looked up with the same VorgabeTyp and registry
            ' section.
            Dim VorgabeDefinitionSchriftName As VorgabeDefinition = VorgabeDefinition.GetDefinition(VorgabeKeySchriftName, VorgabeTyp, VorgabeRegistrySection)
            Dim VorgabeDefinitionSchriftSize As VorgabeDefinition = VorgabeDefinition.GetDefinition(VorgabeKeySchriftSize, VorgabeTyp, VorgabeRegistrySection)
            Dim VorgabeDefinitionSchriftStyle As VorgabeDefinition = VorgabeDefinition.GetDefinition(VorgabeKeySchriftStyle, VorgabeTyp, VorgabeRegistrySection)

            ' Defaults set beforehand, for example in XAML, win. Only Nothing is replaced, so an
            ' explicitly empty default is kept.
            If VorgabeDefaultValueSchriftName Is Nothing Then VorgabeDefaultValueSchriftName = VorgabeDefinitionSchriftName.VorgabeDefaultValue
            If VorgabeDefaultValueSchriftSize Is Nothing Then VorgabeDefaultValueSchriftSize = VorgabeDefinitionSchriftSize.VorgabeDefaultValue
            If VorgabeDefaultValueSchriftStyle Is Nothing Then VorgabeDefaultValueSchriftStyle = VorgabeDefinitionSchriftStyle.VorgabeDefaultValue
            ' Without a preset info text, the texts of the three definitions are joined with ", ",
            ' and empty size or style texts are skipped. A name text "Font", size "" and style
            ' "Bold" give "Font, Bold".
            If VorgabeInfoText Is Nothing Then
                VorgabeInfoText = VorgabeDefinitionSchriftName.VorgabeInfoText
                If UtilString.IsStringLeer(VorgabeDefinitionSchriftSize.VorgabeInfoText) = False Then VorgabeInfoText += ", " & VorgabeDefinitionSchriftSize.VorgabeInfoText
                If UtilString.IsStringLeer(VorgabeDefinitionSchriftStyle.VorgabeInfoText) = False Then VorgabeInfoText += ", " & VorgabeDefinitionSchriftStyle.VorgabeInfoText
            End If

            ' This runs on every call, even when VorgabeInfoText was preset, so the helper formats
            ' whatever text is current for the given VorgabeTyp.
            VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)

            ' GlobalValue reads through the Vorgabe stores; any other type reads the registry
            ' section. The style is stored as an integer, so its string default passes through
            ' UtilInt.NZ first.
            If VorgabeTyp = VorgabeType.GlobalValue Then
                Me.SelectedFontName = VorgabeStr.GetVorgabewert(VorgabeKeySchriftName, VorgabeDefaultValueSchriftName)
                Me.SelectedFontSize = VorgabeStr.GetVorgabewert(VorgabeKeySchriftSize, VorgabeDefaultValueSchriftSize)
                Me.SelectedFontStyle = VorgabeInt.GetVorgabewert(VorgabeKeySchriftStyle, UtilInt.NZ(VorgabeDefaultValueSchriftStyle))
            Else
                Me.SelectedFontName = RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKeySchriftName, VorgabeDefaultValueSchriftName)
                Me.SelectedFontSize = RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKeySchriftSize, VorgabeDefaultValueSchriftSize)
                Me.SelectedFontStyle = RegistryInt.GetSetting(VorgabeRegistrySection, VorgabeKeySchriftStyle, UtilInt.NZ(VorgabeDefaultValueSchriftStyle))
            End If
        End If
        ' Each call adds the handlers again, so calling LoadVorgabewert twice makes every mouse
        ' event fire them twice.
        AddHandler Me.MouseEnter, MouseEnterEvent
        AddHandler Me.MouseLeave, MouseLeaveEvent
    End Sub

    ''' <summary>
    ''' Mirrors LoadVorgabewert with the same three-key guard and the same store choice by
    ''' VorgabeTyp. VorgabeTyp and the keys must stay unchanged between loading and saving, or the
    ''' values are written somewhere other than where they were read.
    ''' </summary>
    Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        If UtilString.IsStringLeer(VorgabeKeySchriftName) = False AndAlso UtilString.IsStringLeer(VorgabeKeySchriftSize) = False AndAlso UtilString.IsStringLeer(VorgabeKeySchriftStyle) = False Then
            If VorgabeTyp = VorgabeType.GlobalValue Then
                VorgabeStr.SaveVorgabewert(VorgabeKeySchriftName, Me.SelectedFontName, VorgabeDefaultValueSchriftName)
                VorgabeStr.SaveVorgabewert(VorgabeKeySchriftSize, Me.SelectedFontSize, VorgabeDefaultValueSchriftSize)
                ' The style is converted with UtilInt.NZ before it goes to the integer store,
                ' matching how it was read.
                VorgabeInt.SaveVorgabewert(VorgabeKeySchriftStyle, UtilInt.NZ(Me.SelectedFontStyle), UtilInt.NZ(VorgabeDefaultValueSchriftStyle))
            Else
                RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKeySchriftName, Me.SelectedFontName, VorgabeDefaultValueSchriftName)
                RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKeySchriftSize, Me.SelectedFontSize, VorgabeDefaultValueSchriftSize)
                RegistryInt.SaveSetting(VorgabeRegistrySection, VorgabeKeySchriftStyle, UtilInt.NZ(Me.SelectedFontStyle), UtilInt.NZ(VorgabeDefaultValueSchriftStyle))
            End If
        End If
    End Sub

#Region "Schriftart Font"
    ''' <summary>
    ''' Registered with default Nothing, which is the value the Nothing checks in LoadVorgabewert
    ''' test for.
    ''' </summary>
    Public Shared ReadOnly VorgabeKeySchriftNameProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeKeySchriftName", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeKeySchriftName As String
        Get
            ' GetValue returns Object, which is converted implicitly to String.
            Return GetValue(VorgabeKeySchriftNameProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeKeySchriftNameProperty, objValue)
            ' Raised only when code sets the property through this wrapper. XAML and bindings set
            ' the dependency property directly through SetValue and skip it.
            PropertyChanged("VorgabeKeySchriftName")
        End Set
    End Property

    ''' <summary>
    ''' Default for the font name key; it stays Nothing until set, and then LoadVorgabewert fills it
    ''' from the definition.
    ''' </summary>
    Public Shared ReadOnly VorgabeDefaultValueSchriftNameProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeDefaultValueSchriftName", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeDefaultValueSchriftName As String
        Get
            Return GetValue(VorgabeDefaultValueSchriftNameProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeDefaultValueSchriftNameProperty, objValue)
            PropertyChanged("VorgabeDefaultValueSchriftName")
        End Set
    End Property

    ''' <summary>
    ''' Key of the font size setting; the size is read and saved as a string.
    ''' </summary>
    Public Shared ReadOnly VorgabeKeySchriftSizeProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeKeySchriftSize", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeKeySchriftSize As String
        Get
            Return GetValue(VorgabeKeySchriftSizeProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeKeySchriftSizeProperty, objValue)
            PropertyChanged("VorgabeKeySchriftSize")
        End Set
    End Property

    ''' <summary>
    ''' Default for the size key; the same Nothing rule applies as for the name default.
    ''' </summary>
    Public Shared ReadOnly VorgabeDefaultValueSchriftSizeProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeDefaultValueSchriftSize", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeDefaultValueSchriftSize As String
        Get
            Return GetValue(VorgabeDefaultValueSchriftSizeProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeDefaultValueSchriftSizeProperty, objValue)
            PropertyChanged("VorgabeDefaultValueSchriftSize")
        End Set
    End Property

    ''' <summary>
    ''' Key of the font style setting; the style is stored as an integer, although the key and its
    ''' default are strings.
    ''' </summary>
    Public Shared ReadOnly VorgabeKeySchriftStyleProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeKeySchriftStyle", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeKeySchriftStyle As String
        Get
            Return GetValue(VorgabeKeySchriftStyleProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeKeySchriftStyleProperty, objValue)
            PropertyChanged("VorgabeKeySchriftStyle")
        End Set
    End Property

    ''' <summary>
    ''' Default style as a string; it is converted with UtilInt.NZ whenever it is passed to the
    ''' integer stores.
    ''' </summary>
    Public Shared ReadOnly VorgabeDefaultValueSchriftStyleProperty As DependencyProperty = DependencyProperty.Register(
        "VorgabeDefaultValueSchriftStyle", GetType(String), GetType(VorgabeWpfFontSelector), New PropertyMetadata(Nothing))
    Public Property VorgabeDefaultValueSchriftStyle As String
        Get
            Return GetValue(VorgabeDefaultValueSchriftStyleProperty)
        End Get
        Set(ByVal objValue As String)
            SetValue(VorgabeDefaultValueSchriftStyleProperty, objValue)
            PropertyChanged("VorgabeDefaultValueSchriftStyle")
        End Set
    End Property
#End Region
End Class
