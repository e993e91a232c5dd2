' A group box whose selected radio-button value is kept as a setting. LoadVorgabewert fills the
' default value and info text from the definition where they are Nothing, formats the info text,
' and reads the stored string into EvrovanSelectedRadioButtonsValue. SaveVorgabewert writes that
' value back through the integer variants of the same two stores. There is no flag to skip
' loading: with a key set, the stored value is always applied.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports System.Windows
Imports System.Windows.Input
Imports System.Runtime.CompilerServices

Public Class VorgabeWpfRadioButtonsGroup
    Inherits WPF.EvrovanGroupBox
    Implements IVorgabeWpfControl

    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp

    Private _VorgabeControlHelper As VorgabeWpfControlHelper = New VorgabeWpfControlHelper(Me)

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set
            ' Only the helper's state is set; no brush is changed in this class.
            _VorgabeControlHelper.VorgabeSearchMarkerVisible = Value
        End Set
    End Property

    Public Sub LoadVorgabewert(MouseEnterEvent As MouseEventHandler, MouseLeaveEvent As MouseEventHandler) Implements IVorgabeWpfControl.LoadVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            With VorgabeDefinition.GetDefinition(VorgabeKey, VorgabeTyp, VorgabeRegistrySection)
                If VorgabeDefaultValue Is Nothing Then
                    VorgabeDefaultValue = .VorgabeDefaultValue
                End If
                If VorgabeInfoText Is Nothing Then
                    VorgabeInfoText = .VorgabeInfoText
                End If
            End With

            VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)
            ' Only GlobalValue uses the global store. Every other type, including
            ' BELLETRA_GlobalLocalValue, reads from the registry section.
            If VorgabeTyp = VorgabeType.GlobalValue Then
                EvrovanSelectedRadioButtonsValue = VorgabeStr.GetVorgabewert(VorgabeKey, VorgabeDefaultValue)
            Else
                EvrovanSelectedRadioButtonsValue = RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKey, VorgabeDefaultValue)
            End If
        End If

        AddHandler MouseEnter, MouseEnterEvent
        AddHandler MouseLeave, MouseLeaveEvent
    End Sub

    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            If VorgabeTyp = VorgabeType.GlobalValue Then
                ' Saving goes through the Int variants while loading used the Str variants, so the
                ' selected value passes through as a string on load and as an integer on save.
                VorgabeInt.SaveVorgabewert(VorgabeKey, EvrovanSelectedRadioButtonsValue, VorgabeDefaultValue)
            Else
                RegistryInt.SaveSetting(VorgabeRegistrySection, VorgabeKey, EvrovanSelectedRadioButtonsValue, VorgabeDefaultValue)
            End If

        End If
    End Sub
End Class
