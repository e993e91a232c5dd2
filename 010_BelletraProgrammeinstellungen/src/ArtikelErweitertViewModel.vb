' Backs a settings view with bindable values: a selected system number that drives the visibility
' of a related default option, two checkboxes whose changes can pass through a confirmation
' dialog, and two visibility values read from global registration data. Each setter compares
' before acting, so a binding that re-sends the current value raises no dialog. When the user
' rejects a change, the field keeps its old value. A deferred call then hands that old value back
' through SetAndNotify, so the bound checkbox can show it again.
Imports System.ComponentModel
Imports Quatero.Basis.WPF
Imports Belletra.Basis.Variables
Imports System.Windows

Public Class ArtikelErweitertViewModel
    Inherits ViewModelNotifyPropertyChanged
    Private _WarGrSystemSelectedValue As Integer

    Public Property WarGrSystemSelectedValue() As Integer
        Get
            Return _WarGrSystemSelectedValue
        End Get
        Set(ByVal value As Integer)
            If Not Object.Equals(_WarGrSystemSelectedValue, value) Then
                SetAndNotify(_WarGrSystemSelectedValue, value, Function() WarGrSystemSelectedValue)
                ' Runs after the field is set, so WarGrDefaultVisble already sees the new
                ' selection when its notification is raised.
                ToggleWarGrDefaultVisible()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starts as True, so the CheckInBestellstapel setter applies changes without asking until
    ''' something sets this to False.
    ''' </summary>
    Private _Loading As Boolean = True
    Public Property Loading() As Boolean
        Get
            Return _Loading
        End Get
        Set(value As Boolean)
            _Loading = value
        End Set
    End Property

    Private _CheckInBestellstapel As Boolean
    Public Property CheckInBestellstapel() As Boolean
        Get
            Return _CheckInBestellstapel
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_CheckInBestellstapel, value) Then
                ' While Loading is True, any new value is stored directly with no dialog.
                If Not Loading Then
                    ' Only the Yes result stores the new value; any other result takes the Else
                    ' branch and keeps the old one.
                    If Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll dieser Wert wirklich geändert werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Wert ändern", "Wert nicht ändern", "ArtikelErweitertView", "Wert ändern") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                        SetAndNotify(_CheckInBestellstapel, value, Function() CheckInBestellstapel)
                    Else
                        ' Deferred through the dispatcher so it runs after the binding that
                        ' delivered the rejected value has finished. The field is never given the
                        ' rejected value; its old value is passed back so the checkbox can return
                        ' to it.
                        Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                       SetAndNotify(_CheckInBestellstapel, _CheckInBestellstapel, Function() CheckInBestellstapel)
                                                                   End Sub)
                    End If
                Else
                    SetAndNotify(_CheckInBestellstapel, value, Function() CheckInBestellstapel)
                End If

            End If
        End Set


    End Property

    Private _CheckBundleVerarbeitungAktiv As Boolean
    Public Property CheckBundleVerarbeitungAktiv() As Boolean
        Get
            Return _CheckBundleVerarbeitungAktiv
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_CheckBundleVerarbeitungAktiv, value) Then
                ' Only switching off is checked; switching on is applied at once.
                If Not value Then
                    ' A Yes result rejects the change and leaves the setting on; any other result
                    ' applies the switch-off.
                    If EvrovanWpfMsgBox.Show(String.Empty,
                                                     String.Empty,
                                                     "Achtung: Sie beabsichtigen die Bundle-Verarbeitung zu unterdrücken.
                                        Diese Vorgabe dürfen nur Auslandskunden deaktivieren. 
                                        Buchhandlungen in Deutschland sind zum Mehrwertsteuer-Splitting verpflichtet!!",
                                                     "Hinweis",
                                                     "Mehrwertsteuer-Splitting aktiviert lassen(empfohlen)",
                                                     "Mehrwertsteuer-Splitting deaktivieren") = MessageBoxResult.Yes Then
                        ' The same deferred revert as in CheckInBestellstapel, so the field never
                        ' receives False on this path.
                        Application.Current.Dispatcher.BeginInvoke(Sub()
                                                                       SetAndNotify(_CheckBundleVerarbeitungAktiv, _CheckBundleVerarbeitungAktiv, Function() CheckBundleVerarbeitungAktiv)
                                                                   End Sub)
                    Else
                        SetAndNotify(_CheckBundleVerarbeitungAktiv, value, Function() CheckBundleVerarbeitungAktiv)

                    End If
                Else
                    SetAndNotify(_CheckBundleVerarbeitungAktiv, value, Function() CheckBundleVerarbeitungAktiv)
                End If

            End If
        End Set


    End Property


    ''' <summary>
    ''' Read from GlobalVar.LiBraSRegistierung on every get. Nothing in this class raises a
    ''' notification for it, so a binding sees the flag as it was when evaluated. Hidden, unlike
    ''' Collapsed, keeps the control's layout space.
    ''' </summary>
    Public ReadOnly Property VKAufrundenVisible() As Visibility
        Get
            If GlobalVar.LiBraSRegistierung.VKKalkulieren Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same pattern as VKAufrundenVisible, driven by a different registration flag.
    ''' </summary>
    Public ReadOnly Property KönemannNichtAlsDefaultVisible() As Visibility
        Get
            If GlobalVar.LiBraSRegistierung.KönemannKunde Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property

    ''' <summary>
    ''' Raises only the change notification for WarGrDefaultVisble, whose value is computed from
    ''' WarGrSystemSelectedValue rather than stored.
    ''' </summary>
    Public Sub ToggleWarGrDefaultVisible()

        Notify(Function() WarGrDefaultVisble)

    End Sub

    Public ReadOnly Property WarGrDefaultVisble() As Visibility
        Get
            ' Visible for exactly two Enums.WarGr_System members; any other selected number gives
            ' Hidden.
            If WarGrSystemSelectedValue = Enums.WarGr_System.Könemann Or WarGrSystemSelectedValue = Enums.WarGr_System.Schachtel Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property


End Class
