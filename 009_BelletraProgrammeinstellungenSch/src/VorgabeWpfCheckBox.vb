' A CheckBox that keeps its checked state as a stored setting. LoadVorgabewert fills the default
' value and info text from the definition only where they are still Nothing, formats the info
' text, and reads the boolean from one of three stores chosen by VorgabeTyp. SaveVorgabewert
' writes the state back to the matching store as "-1" or "0". The search marker state lives in a
' shared helper. This class swaps the border brush itself and keeps the original brush for
' restoring.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Controls
Imports System.ComponentModel
Imports System.Windows.Media
Imports System.Windows
Imports System.Windows.Input
Imports System.Runtime.CompilerServices

Public Class VorgabeWpfCheckBox
    Inherits WPF.EvrovanCheckBox
    Implements IVorgabeWpfControl

    Private _DefaultBorder As Brush

    ''' <summary>
    ''' Created at field initialisation with a reference to this control, so it exists before the
    ''' constructor body runs.
    ''' </summary>
    Private _VorgabeControlHelper As VorgabeWpfControlHelper = New VorgabeWpfControlHelper(Me)

    Public Sub New()
        MyBase.New()

        VerticalAlignment = VerticalAlignment.Center
        HorizontalAlignment = HorizontalAlignment.Left
    End Sub

    ''' <summary>
    ''' Gates only the reading of the stored value in LoadVorgabewert. SaveVorgabewert does not
    ''' check it and still writes when a key is set.
    ''' </summary>
    Public Property VorgabeLoadAndSaveValues As Boolean = True
    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set

            _VorgabeControlHelper.VorgabeSearchMarkerVisible = Value
            ' Keeps the current brush before applying the helper's marker brush, so turning the
            ' marker off can restore it.
            If _VorgabeControlHelper.VorgabeSearchMarkerVisible Then
                _DefaultBorder = BorderBrush
                BorderBrush = _VorgabeControlHelper.MarkerBrush
            Else
                If _DefaultBorder IsNot Nothing Then
                    BorderBrush = _DefaultBorder
                    _DefaultBorder = Nothing
                End If
            End If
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

            ' Unlike the border, formatting runs even when the info text stayed empty after the
            ' definition lookup.
            VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)
            If VorgabeLoadAndSaveValues Then
                ' Three stores: the global setting, a store addressed by program ID and section
                ' name as a string, and the registry section. In each, the default string is
                ' turned into a boolean by UtilBool.NZ.
                If VorgabeTyp = VorgabeType.GlobalValue Then
                    IsChecked = VorgabeBool.GetVorgabewert(VorgabeKey, UtilBool.NZ(VorgabeDefaultValue))
                ElseIf VorgabeTyp = VorgabeType.BELLETRA_GlobalLocalValue Then
                    IsChecked = CBool(GlobalLocalVorgabe.GetSetting(GlobalVar.ProgID, VorgabeRegistrySection.ToString(), VorgabeKey, UtilBool.NZ(VorgabeDefaultValue)))
                Else
                    IsChecked = RegistryBool.GetSetting(VorgabeRegistrySection, VorgabeKey, UtilBool.NZ(VorgabeDefaultValue))
                End If
            End If
        End If

        AddHandler MouseEnter, MouseEnterEvent
        AddHandler MouseLeave, MouseLeaveEvent
    End Sub

    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            ' Values are written as "-1" for true and "0" for false. For example, a checked box
            ' whose default is false saves ValueText "-1" with DefaultValue "0".
            Dim DefaultValue As String = IIf(UtilBool.NZ(VorgabeDefaultValue), -1, 0)
            Dim ValueText As String = IIf(IsChecked, -1, 0)
            If VorgabeTyp = VorgabeType.GlobalValue Then
                Vorgabe.SaveVorgabewert(VorgabeKey, ValueText, DefaultValue)
            ElseIf VorgabeTyp = VorgabeType.BELLETRA_GlobalLocalValue Then
                ' This store receives no default value, unlike the other two branches.
                GlobalLocalVorgabe.SubSaveSetting(GlobalVar.ProgID, VorgabeRegistrySection.ToString(), VorgabeKey, ValueText)
            Else
                Call RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKey, ValueText, DefaultValue)
            End If
        End If
    End Sub
End Class
