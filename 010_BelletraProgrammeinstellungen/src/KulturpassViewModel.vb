' Holds the four culture pass settings as bindable properties whose setters pass through
' SetAndNotify. Each setter returns early when the new value equals the stored one, so no change
' notification is raised for unchanged values. The shop ID is trimmed before this comparison, so "
' ABC " and "ABC" count as the same value. SqlConnector is Shared, so every instance uses one
' connector.
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank

Public Class KulturpassViewModel
    Inherits ViewModelNotifyPropertyChanged


    Public Shared Property SqlConnector As New SQLConnector

    Private _Kulturpass As Boolean
    Private _Kulturpass_ArtikelIdent As Long
    Private _Kulturpass_KundenNummer As Long
    Private _Kulturpass_ShopID As String


    Public Sub New()
    End Sub

    Public Property Kulturpass As Boolean
        Get
            Return _Kulturpass
        End Get
        Set(value As Boolean)
            ' Equal values exit before SetAndNotify, so bound views get no notification.
            If Object.Equals(_Kulturpass, value) Then Exit Property
            SetAndNotify(_Kulturpass, value, Function() Me.Kulturpass)
        End Set
    End Property

    Public Property Kulturpass_ArtikelIdent As Long
        Get
            Return _Kulturpass_ArtikelIdent
        End Get
        Set(value As Long)
            If Object.Equals(_Kulturpass_ArtikelIdent, value) Then Exit Property
            SetAndNotify(_Kulturpass_ArtikelIdent, value, Function() Me.Kulturpass_ArtikelIdent)
        End Set
    End Property
    Public Property Kulturpass_KundenNummer As Long
        Get
            Return _Kulturpass_KundenNummer
        End Get
        Set(value As Long)
            If Object.Equals(_Kulturpass_KundenNummer, value) Then Exit Property
            SetAndNotify(_Kulturpass_KundenNummer, value, Function() Me.Kulturpass_KundenNummer)
        End Set
    End Property

    Public Property Kulturpass_ShopID As String
        Get
            Return _Kulturpass_ShopID
        End Get
        Set(value As String)
            ' Trimming before the comparison means padding alone never counts as a change.
            value = value.Trim
            If Object.Equals(_Kulturpass_ShopID, value) Then Exit Property
            SetAndNotify(_Kulturpass_ShopID, value, Function() Me.Kulturpass_ShopID)
        End Set
    End Property

    Private Sub VorgabenChecken()

    End Sub

End Class
