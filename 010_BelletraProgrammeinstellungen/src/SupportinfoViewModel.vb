' Lets the user enable and trigger the sending of support information, and shows whether sending
' is enabled. State persists in named settings through VorgabeBool and VorgabeStr: the enabled
' flag, who first enabled it and when, and the last send date and time. The constructor and every
' send call SetSupportInfoStatus. That method derives caption, status text and colour from the
' flag, then RefreshSupportInfoStatus copies the stored dates into the bindable properties.
' CmdSupportinfoAktivieren is the only path that sends.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Threading
Imports System.Windows.Input
Imports System.Windows.Media
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Service
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

Public Class SupportinfoViewModel
Inherits ViewModelNotifyPropertyChanged

#Region "Constructor"
Public Sub New()
    Me.Supportinfo = "Supportinfo aktivieren & senden"
    Me.SetSupportInfoStatus()
End Sub
#End Region

#Region "Business Methods"

''' <summary>
''' Sends first and writes settings afterwards, so if SendSupportInformation throws, none of the
''' settings below are changed.
''' </summary>
Private Sub SupportInfoSenden()
    EvrovanUIWaitService.SetBusyState()
    Dim prov As New SupportInfoProvider()
    prov.SendSupportInformation()
    ' Checked before the flag is set below. User name and activation timestamp are therefore
    ' recorded only on the first send, while the flag is still False, and later sends leave them
    ' untouched.
    If VorgabeBool.GetVorgabewert("SpInfo_SendenErlaubt", False) = False Then
        VorgabeStr.SaveVorgabewert("SpInfo_SachbearbeiterJaGedrückt", UtilString.NZ(ZugriffRecht.GetCurrentUserName()))
        ' Stored as culture-dependent text, with the short date and short time joined by a space.
        VorgabeStr.SaveVorgabewert("SpInfo_DatumJaGedrückt", DateTime.Today.ToShortDateString() + " " + DateTime.Now.ToShortTimeString())
    End If
    VorgabeBool.SaveVorgabewert("SpInfo_SendenErlaubt", True)
    ' Date and time go into separate settings, and RefreshSupportInfoStatus joins them again with
    ' a space.
    VorgabeStr.SaveVorgabewert("SpInfo_LastSendDatum", DateTime.Today.ToShortDateString())
    VorgabeStr.SaveVorgabewert("SpInfo_LastSendUhrzeit", DateTime.Now.ToShortTimeString())

    Me.SetSupportInfoStatus
End Sub

''' <summary>
''' With the flag True, the caption offers an immediate send and the status turns dark green.
''' Otherwise the caption offers activation and the status turns red.
''' </summary>
Private Sub SetSupportInfoStatus()
    If VorgabeBool.GetVorgabewert("SpInfo_SendenErlaubt", False) = True Then
        Me.Supportinfo = "Supportinfo jetzt senden"
        Me.Aktiviert = "Automatischer Supportinfo Dienst erfolgreich aktiviert"
        Me.AktiviertBrush = Brushes.DarkGreen
    Else
        Me.Supportinfo = "Supportinfo aktivieren & senden"
        Me.Aktiviert = "Supportinfo Dienst inaktiv"
        Me.AktiviertBrush = Brushes.Red
    End If
    Me.RefreshSupportInfoStatus()
End Sub

Private Sub RefreshSupportInfoStatus()
    Me.Aktivierungsdatum = VorgabeStr.GetVorgabewert("SpInfo_DatumJaGedrückt", "")
    ' Recombines the last send date and time that SupportInfoSenden saved separately.
    Me.LetztesÜbertragungsdatum = VorgabeStr.GetVorgabewert("SpInfo_LastSendDatum", "") + " " + VorgabeStr.GetVorgabewert("SpInfo_LastSendUhrzeit", "")
End Sub

#End Region


#Region "UI Commands"
Private _CmdSupportinfoAktivieren As UiDelegateCommand
Public ReadOnly Property CmdSupportinfoAktivieren As ICommand
    Get
        ' Returns Nothing in the designer, so no command is created there.
        If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then Return Nothing
        If _CmdSupportinfoAktivieren Is Nothing Then
            _CmdSupportinfoAktivieren = New UiDelegateCommand(
                Sub()
                    ' Set before sending, so it stays True even when the send throws.
                    Me.SupportInfoGesendet = True
                    Me.SupportInfoSenden()
                End Sub)
        End If
        Return _CmdSupportinfoAktivieren
    End Get

End Property

#End Region

#Region "BindingProperties"

    Private _AktiviertBrush As Brush
    Public Property AktiviertBrush As Brush
        Get
            Return Me._AktiviertBrush
        End Get

        Set(ByVal Value As Brush)
            ' Notification fires only when the assigned brush differs from the current one by
            ' Equals.
            If Not Equals(Me._AktiviertBrush, Value) Then
                Me.SetAndNotify(Of Brush)(Me._AktiviertBrush, Value, Function() AktiviertBrush)
            End If
        End Set
    End Property

    Private _Aktiviert As String
    Public Property Aktiviert As String
        Get
            Return Me._Aktiviert
        End Get

        Set(ByVal Value As String)
            If Not String.Equals(Me._Aktiviert, Value) Then
                Me.SetAndNotify(Of String)(Me._Aktiviert, Value, Function() Aktiviert)
            End If
        End Set
    End Property

    Private _Aktivierungsdatum As String
    Public Property Aktivierungsdatum As String
        Get
            Return Me._Aktivierungsdatum
        End Get

        Set(ByVal Value As String)
            If Not String.Equals(Me._Aktivierungsdatum, Value) Then
                Me.SetAndNotify(Of String)(Me._Aktivierungsdatum, Value, Function() Aktivierungsdatum)
            End If
        End Set
    End Property

    Private _LetztesÜbertragungsdatum As String
    Public Property LetztesÜbertragungsdatum As String
        Get
            Return Me._LetztesÜbertragungsdatum
        End Get

        Set(ByVal Value As String)
            If Not String.Equals(Me._LetztesÜbertragungsdatum, Value) Then
                Me.SetAndNotify(Of String)(Me._LetztesÜbertragungsdatum, Value, Function() LetztesÜbertragungsdatum)
            End If
        End Set
    End Property

    Private _Supportinfo As String
    Public Property Supportinfo As String
        Get
            Return Me._Supportinfo
        End Get

        Set(ByVal Value As String)
            If Not String.Equals(Me._Supportinfo, Value) Then
                Me.SetAndNotify(Of String)(Me._Supportinfo, Value, Function() Supportinfo)
            End If
        End Set
    End Property

    Private _SupportInfoGesendet As Boolean
    Public Property SupportInfoGesendet As Boolean
        Get
            Return _SupportInfoGesendet
        End Get

        Set(ByVal Value As Boolean)
            ' Notification is raised only when the value flips between False and True.
            If Not Equals(Me._SupportInfoGesendet, Value) Then
                Me.SetAndNotify(Of Boolean)(Me._SupportInfoGesendet, Value, Function() SupportInfoGesendet)
            End If
        End Set
    End Property

#End Region

End Class
