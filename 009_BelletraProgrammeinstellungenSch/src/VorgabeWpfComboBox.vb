' A ComboBox that keeps either its typed text or its selected value as a string setting.
' LoadVorgabewert fills the default value and info text from the definition where they are Nothing
' and formats the info text. It then reads the string from the global store or the registry
' section and applies it to Text or SelectedValue, depending on VorgabeComboBoxValue.
' SaveVorgabewert reads the same member back and writes it to the matching store. The search
' marker is handed to the helper completely.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports System.Windows.Controls
Imports System.Windows
Imports System.Windows.Input
Imports System.Runtime.CompilerServices

Public Class VorgabeWpfComboBox
    Inherits WPF.EvrovanComboBox
    Implements IVorgabeWpfControl

    Public Property VorgabeLoadAndSaveValues As Boolean = True
    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp
    ''' <summary>
    ''' Decides which member carries the stored string. Load and save both follow it, so changing it
    ''' between the two calls saves a different member than was loaded.
    ''' </summary>
    Public Property VorgabeComboBoxValue As VorgabeWpfComboBoxValue

    Private _VorgabeControlHelper As VorgabeWpfControlHelper = New VorgabeWpfControlHelper(Me)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeControlHelper.VorgabeSearchMarkerVisible
        End Get
        Set
            ' Only the helper's state is set here; this class changes no brush itself.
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
            If VorgabeLoadAndSaveValues Then

                Dim SaveValue As String
                ' Every type other than GlobalValue reads from the registry section, including
                ' BELLETRA_GlobalLocalValue.
                If VorgabeTyp = VorgabeType.GlobalValue Then
                    SaveValue = VorgabeStr.GetVorgabewert(VorgabeKey, VorgabeDefaultValue)
                Else
                    SaveValue = RegistryStr.GetSetting(VorgabeRegistrySection, VorgabeKey, VorgabeDefaultValue)
                End If

                ' With VorgabeInText the raw string becomes the editable text, including any
                ' surrounding spaces.
                If VorgabeComboBoxValue = VorgabeWpfComboBoxValue.VorgabeInText Then
                    Text = SaveValue
                Else
                    ' The stored string is trimmed before matching, e.g. " 3 " selects the item
                    ' whose value is "3". A FormatException is swallowed, so loading goes on with
                    ' the selection unchanged.
                    Try
                        SelectedValue = SaveValue.Trim
                    Catch ex As FormatException
                    End Try
                End If
            End If
        End If

        AddHandler MouseEnter, MouseEnterEvent
        AddHandler MouseLeave, MouseLeaveEvent
    End Sub

    ''' <summary>
    ''' Not gated by VorgabeLoadAndSaveValues; a control that skipped loading still writes when a
    ''' key is set.
    ''' </summary>
    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            Dim SaveValue As String
            If VorgabeComboBoxValue = VorgabeWpfComboBoxValue.VorgabeInText Then
                SaveValue = Text
            Else
                ' SelectedValue is an Object and is converted to String here.
                SaveValue = SelectedValue
            End If

            If VorgabeTyp = VorgabeType.GlobalValue Then
                VorgabeStr.SaveVorgabewert(VorgabeKey, SaveValue, VorgabeDefaultValue)
            Else
                RegistryStr.SaveSetting(VorgabeRegistrySection, VorgabeKey, SaveValue, VorgabeDefaultValue)
            End If
        End If
    End Sub

End Class
