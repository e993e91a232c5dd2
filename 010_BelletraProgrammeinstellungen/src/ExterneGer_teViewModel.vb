' Supplies a WPF view with the settings for an external card-terminal link. The constructor loads
' a display collection once from Vorgabewerte. The setters raise change notifications through the
' base class's SetAndNotify, after an equality check that skips unchanged values. EasyZVTSetupReg
' reads the current user's registry each time it is read. EasyZVT_Installiert uses it, so that
' switching the installed flag on while the registry key is missing opens a setup web page.
Imports Quatero.Kasse.Daten
Imports Quatero.Basis

Public Class ExterneGeräteViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    Public Sub New()
        Dim vdaten As New Vorgabewerte
        colDisplay = vdaten.GetDisplayCollection
    End Sub

    Private m_colDisplay As Microsoft.VisualBasic.Collection
    Public Property colDisplay As Microsoft.VisualBasic.Collection
        Get
            Return m_colDisplay
        End Get
        Set(value As Microsoft.VisualBasic.Collection)
            ' Assigning the same collection instance, or Nothing while the field is already
            ' Nothing, returns without raising a notification.
            If EqualityComparer(Of Microsoft.VisualBasic.Collection).[Default].Equals(m_colDisplay, value) Then Return
            SetAndNotify(m_colDisplay, value, Function() colDisplay)
        End Set
    End Property

    ''' <summary>
    ''' Has no backing cache and is computed on every read, so it always reflects the registry as it
    ''' is at that moment.
    ''' </summary>
    Public ReadOnly Property EasyZVTSetupReg As Boolean
        Get
            ' True only when the key exists under HKEY_CURRENT_USER; the key is opened with write
            ' access and then discarded.
            If Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GUB\ZVT", True) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Private _EasyZVTSetupReg As Boolean

    Private _EasyZVT_Installiert As Boolean
    Public Property EasyZVT_Installiert As Boolean
        Get
            Return _EasyZVT_Installiert
        End Get
        Set(value As Boolean)
            If EqualityComparer(Of Boolean).Default.Equals(_EasyZVT_Installiert, value) Then Return
            SetAndNotify(_EasyZVT_Installiert, value, Function() EasyZVT_Installiert)
            ' With non-short-circuit And, the registry is read even when value is False. The web
            ' page opens only for the True-and-no-key case, and switching off does nothing beyond
            ' the notification.
            If value And EasyZVTSetupReg = False Then
                System.Diagnostics.Process.Start("http://www.easyzvt.de/publish31")
            End If
        End Set
    End Property

    Private _EasyZVT_Konf_KasseDruck As Boolean
    Public Property EasyZVT_Konf_KasseDruck As Boolean
        Get
            Return _EasyZVT_Konf_KasseDruck
        End Get
        Set(value As Boolean)
            If EqualityComparer(Of Boolean).Default.Equals(_EasyZVT_Konf_KasseDruck, value) Then Return
            _EasyZVT_Konf_KasseDruck = value
            SetAndNotify(_EasyZVT_Konf_KasseDruck, value, Function() EasyZVT_Konf_KasseDruck)
        End Set
    End Property

    Private _EasyZVT_Konf_Lizenz As String
    Public Property EasyZVT_Konf_Lizenz As String
        Get
            Return _EasyZVT_Konf_Lizenz
        End Get
        Set(value As String)
            If EqualityComparer(Of String).Default.Equals(_EasyZVT_Konf_Lizenz, value) Then Return
            SetAndNotify(_EasyZVT_Konf_Lizenz, value, Function() EasyZVT_Konf_Lizenz)
        End Set
    End Property

End Class
