' View model behind the online statistics settings. It exposes the live statistics flags, a
' purchase-hint visibility derived from the registration, and a Loading switch that the view sets
' around its initial load. Turning LiveStatistik_Aktiv on outside loading asks the user first. If
' the user agrees, it runs the data build through an Access call before storing the flag.
Imports System.Windows
Imports Quatero.Basis.WPF
Imports Belletra.Basis.Variables

Public Class OnlineStatistikViewModel
    Inherits ViewModelNotifyPropertyChanged
    Private _LiveStatistik_Aktiv As Boolean
    Private _OnlineStatistik_Aktiv As Boolean
    ''' <summary>
    ''' Starts as True, so values pushed before the view's Loaded handler clears it never open the
    ''' data-build prompt.
    ''' </summary>
    Private _loading As Boolean = True

    Public Sub New()
        ' Read only here, so later registration changes are not picked up.
        Me.LiveStatistik = GlobalVar.LiBraSRegistierung.LiveStatistik
    End Sub

    Public Property LiveStatistik() As Boolean

    Private Sub ToggleFaktorVisibility()
        ' KaufhinweisVisible has no backing field, so bindings refresh it only when this
        ' notification is raised.
        Notify(Function() KaufhinweisVisible)
    End Sub

    Public ReadOnly Property KaufhinweisVisible As Visibility
        Get
            ' Example: a registration with LiveStatistik True hides the hint, and False shows it.
            If LiveStatistik Then Return Visibility.Hidden
            Return Visibility.Visible
        End Get
    End Property

    Public Property LiveStatistik_Aktiv() As Boolean
        Get
            Return _LiveStatistik_Aktiv
        End Get
        Set
            ' While Loading is set, the value is stored without any prompt.
            If Not Loading Then
                If Value Then
                    Dim x As Integer
                    x = EvrovanWpfMsgBox.Show("Form_Vorgabewerte_OnlineStatistik", "Daten aufbereiten",
                                              "Möchten Sie die Daten jetzt aufbereiten lassen. " &
                                              "Dieser Vorgang kann bis zu 45 Minuten dauern",
                                             "Daten aufbereiten", "Datei aufbauen", "Nicht aufbauen")
                    If x = MsgBoxModel.EvrovanMsgBoxResult.EvrovanYes Then
                        Dim AccessAufruf = New EvrovanWpfAccessAufruf
                        ' Passes the function name followed by thirty identical string arguments.
                        ' The success message and the reactivation of the main window run right
                        ' after the call returns.
                        AccessAufruf.RunFunctionWithArgs("LiveDatenErzeugen", "╚", "╚", "╚", "╚", "╚",
                                                         "╚", "╚", "╚", "╚", "╚",
                                                         "╚", "╚", "╚", "╚", "╚",
                                                         "╚", "╚", "╚", "╚", "╚",
                                                         "╚", "╚", "╚", "╚", "╚",
                                                         "╚", "╚", "╚", "╚", "╚")
                        EvrovanWpfMsgBox.Show("Form_Vorgabewerte_OnlineStatistik",
                                              "Fertig", "Die Daten wurden erzeugt", "Fertig", "OK")
                        ObjectHandler.Hauptfenster.Activate()
                    Else
                        ' If the user declines, the incoming value is overwritten so the flag is
                        ' stored as off instead of on.
                        Value = False
                    End If
                End If
            End If
            If Equals(_LiveStatistik_Aktiv, Value) Then Return
            Me.SetAndNotify(_LiveStatistik_Aktiv, Value, Function() LiveStatistik_Aktiv)
        End Set
    End Property

    Public Property OnlineStatistik_Aktiv() As Boolean
        Get
            Return _OnlineStatistik_Aktiv
        End Get
        Set
            If Equals(_OnlineStatistik_Aktiv, Value) Then Return
            Me.SetAndNotify(_OnlineStatistik_Aktiv, Value, Function() OnlineStatistik_Aktiv)
        End Set
    End Property

    Public Property Loading() As Boolean
        Get
            Return _loading
        End Get
        Set(value As Boolean)
            _loading = value
        End Set
    End Property


End Class
