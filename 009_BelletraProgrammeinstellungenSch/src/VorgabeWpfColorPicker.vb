' Binds a color picker to a stored setting. LoadVorgabewert reads the value by key, taking it
' either from the global settings or from the registry section chosen by VorgabeTyp, and turns it
' into SelectedColor and DefaultColor. SaveVorgabewert writes SelectedColor back to the same
' store. VorgabeColorFormat decides whether the stored string is a WPF color string or a Win32
' color integer, and loading and saving must use the same format for a saved value to load again.
' A default or info text not set on the control is filled from the VorgabeDefinition for the key,
' and the search marker is handled by a VorgabeWpfControlHelper.
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry


''' <summary>
'''  WPF ColorPicker mit integrierter Schnittstelle für die Vorgabe-Logik
''' </summary>
Public Class VorgabeWpfColorPicker
    Inherits EvrovanColorPicker
    Implements IVorgabeWpfControl

    ''' <summary>
    ''' Created in the constructor with this control as its target, so VorgabeSearchMarkerVisible
    ''' works as soon as the control exists.
    ''' </summary>
    Private _VorgabeControlHelper As VorgabeWpfControlHelper

    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp

    ''' <summary>
    ''' Steuert, wie die Farbe als String serialisiert und gelesen wird
    ''' </summary>
    Public Property VorgabeColorFormat As VorgabeWpfColorPickerValueFormat

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set(value As Boolean)
            _VorgabeControlHelper.VorgabeSearchMarkerVisible = value
        End Set
    End Property

    Public Sub New()
        _VorgabeControlHelper = New VorgabeWpfControlHelper(Me)
    End Sub

    ''' <summary>
    ''' With an empty VorgabeKey nothing is read, but the mouse handlers are still attached. Each
    ''' call attaches them again, so call it once per control.
    ''' </summary>
    Public Sub LoadVorgabewert(MouseEnterEvent As Input.MouseEventHandler, MouseLeaveEvent As Input.MouseEventHandler) Implements IVorgabeWpfControl.LoadVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            Dim VorgabeDefinition = Quatero.Basis.Vorgaben.VorgabeDefinition.GetDefinition(VorgabeKey, VorgabeTyp, VorgabeRegistrySection)

            ' Values already set on the control win; only Nothing is replaced, so an explicit
            ' empty string stays empty.
            If VorgabeDefaultValue Is Nothing Then VorgabeDefaultValue = VorgabeDefinition.VorgabeDefaultValue
            If VorgabeInfoText Is Nothing Then VorgabeInfoText = VorgabeDefinition.VorgabeInfoText

            VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)

            Dim Value As String
            If VorgabeTyp = VorgabeType.GlobalValue Then
                Value = VorgabeStr.GetVorgabewert(VorgabeKey, VorgabeDefaultValue)
            Else
                Value = RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKey, VorgabeDefaultValue)
            End If

            ' An empty stored value leaves the picker's current colors as they are.
            If UtilString.IsStringLeer(Value) = False Then
                Select Case Me.VorgabeColorFormat
                    Case VorgabeWpfColorPickerValueFormat.HexColorFormat
                        ' ConvertFromString accepts the '#AARRGGBB' text that SaveVorgabewert
                        ' writes, so a saved color loads back; DefaultColor is set only when a
                        ' default exists.
                        Me.SelectedColor = Media.ColorConverter.ConvertFromString(Value)

                        If UtilString.IsStringLeer(VorgabeDefaultValue) = False Then
                            Me.DefaultColor = Media.ColorConverter.ConvertFromString(VorgabeDefaultValue)
                        End If

                    Case VorgabeWpfColorPickerValueFormat.Win32ColorFormat
                        ' Only positive integers are converted, so a stored 0 leaves SelectedColor
                        ' unchanged. FromWin32 reads the number as 0x00BBGGRR and returns an
                        ' opaque color, so 255 gives R=255, G=0, B=0.
                        If UtilInt.NZ(Value) > 0 Then
                            Dim color = System.Drawing.ColorTranslator.FromWin32(Value)
                            Me.SelectedColor = System.Windows.Media.Color.FromArgb(color.A, color.R, color.G, color.B)

                            If UtilInt.NZ(VorgabeDefaultValue) > 0 Then
                                color = System.Drawing.ColorTranslator.FromWin32(VorgabeDefaultValue)
                                Me.DefaultColor = System.Windows.Media.Color.FromArgb(color.A, color.R, color.G, color.B)
                            End If
                        End If
                End Select
            End If
        End If

        AddHandler Me.MouseEnter, MouseEnterEvent
        AddHandler Me.MouseLeave, MouseLeaveEvent
    End Sub

    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            Dim Value As String = ""

            Select Case Me.VorgabeColorFormat
                Case VorgabeWpfColorPickerValueFormat.HexColorFormat
                    ' Color.ToString gives the hex form with alpha, for example '#FFFF0000' for
                    ' opaque red.
                    Value = Me.SelectedColor.ToString

                Case VorgabeWpfColorPickerValueFormat.Win32ColorFormat
                    Dim color As System.Drawing.Color = System.Drawing.Color.FromArgb(Me.SelectedColor.A, Me.SelectedColor.R, Me.SelectedColor.G, Me.SelectedColor.B)
                    ' ToWin32 packs only R + G*256 + B*65536 and drops alpha. Opaque red is stored
                    ' as 255, and a semi-transparent color loads back opaque.
                    Value = System.Drawing.ColorTranslator.ToWin32(color)
            End Select

            If VorgabeTyp = VorgabeType.GlobalValue Then
                ' The default is passed along with the value on both paths, the same default used
                ' when loading.
                VorgabeStr.SaveVorgabewert(VorgabeKey, Value, VorgabeDefaultValue)
            Else
                RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKey, Value, VorgabeDefaultValue)
            End If
        End If
    End Sub

End Class
