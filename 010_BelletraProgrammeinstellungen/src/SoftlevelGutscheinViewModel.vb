' Switches between a masked password box and a plain text field that both show the password.
' Setting PasswortSichtbar always sets the two visibility properties to opposite values, and the
' starting values match PasswortSichtbar being False.
Imports Quatero.Basis.WPF
Imports System.Windows

Public Class SoftlevelGutscheinViewModel
    Inherits ViewModelNotifyPropertyChanged

    Dim _PasswortSichtbar As Boolean = False
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set
            _PasswortSichtbar = Value

            SetAndNotify(_PasswortSichtbar, Value, Function() PasswortSichtbar)
            ' After each assignment exactly one of the two fields is Visible; Hidden keeps the
            ' other field's layout space, so nothing shifts on toggle.
            If Value = True Then
                PasswordBoxVisible = Visibility.Hidden
                PasswordTextBoxVisible = Visibility.Visible
            Else
                PasswordBoxVisible = Visibility.Visible
                PasswordTextBoxVisible = Visibility.Hidden
            End If
        End Set
    End Property


    ''' <summary>
    ''' This starts Visible, matching the False default of PasswortSichtbar.
    ''' </summary>
    Dim _PasswordBoxVisible As Visibility = Visibility.Visible
    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set
            _PasswordBoxVisible = Value

            SetAndNotify(_PasswordBoxVisible, Value, Function() PasswordBoxVisible)
        End Set
    End Property


    ''' <summary>
    ''' This starts Hidden, the opposite of PasswordBoxVisible.
    ''' </summary>
    Dim _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set
            _PasswordTextBoxVisible = Value

            SetAndNotify(_PasswordTextBoxVisible, Value, Function() PasswordTextBoxVisible)
        End Set
    End Property


    Dim _Passwort As String
    Public Property Passwort As String
        Get
            Return _Passwort
        End Get
        Set(value As String)
            ' Assigning an equal value, including Nothing over Nothing, raises no notification.
            If Not Equals(_Passwort, Value) Then
                SetAndNotify(_Passwort, Value, Function() Passwort)
            End If
        End Set
    End Property
End Class
