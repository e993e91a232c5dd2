' Holds the user name, password and account ID for the self-service account settings, each as a
' bindable property. Every setter first compares the new value with the stored one and calls
' SetAndNotify only on a change, so assigning the same value raises no change notification. The
' database connector is shared by all instances.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF

Public Class SelfServiceModel
    Inherits ViewModelNotifyPropertyChanged
    ''' <summary>
    ''' Shared, so a single SQLConnector is created for the type and used by every SelfServiceModel
    ''' instance.
    ''' </summary>
    Public Shared Property SqlConnector As New Quatero.Basis.Datenbank.SQLConnector


    'Globale Accounts-Einstellungen
    '-----------------------------------------------
    '-----------------------------------------------
    Dim _Benutzer As String
    Public Property Benutzer As String
        Get
            Return _Benutzer
        End Get
        Set(value As String)
            ' The two-argument Equals treats two Nothing values as equal, so setting Nothing over
            ' Nothing is skipped as well.
            If Not Equals(_Benutzer, value) Then
                ' The lambda names the property that SetAndNotify reports as changed.
                SetAndNotify(_Benutzer, value, Function() Benutzer)
            End If
        End Set
    End Property


    Dim _Passwort As String
    Public Property Passwort As String
        Get
            Return _Passwort
        End Get
        Set(value As String)
            If Not Equals(_Passwort, value) Then
                SetAndNotify(_Passwort, value, Function() Passwort)
            End If
        End Set
    End Property


    Dim _AccountID As String
    Public Property AccountId As String
        Get
            Return _AccountID
        End Get
        Set(value As String)
            If Not Equals(_AccountID, value) Then
                SetAndNotify(_AccountID, value, Function() AccountId)

            End If
        End Set
    End Property

End Class
