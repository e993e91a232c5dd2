' Bindable model for one currency entry, filled by WährungViewModel from the Währungen table and
' mirrored back through that view model's list events. Setters skip SetAndNotify when
' Object.Equals finds the value unchanged.
Imports Quatero.Basis.WPF
Public Class WährungUIModel
    Inherits EvrovanUIModelBase

#Region "Declarations"
    Private _WKZID As Byte
    Private _WKZ As String
    Private _Umrechnungsfaktor As Decimal
    Private _DINWKZ As String
    Private _InfoInHauswährung As String

#End Region

#Region "Constructors"
    Public Sub New()

    End Sub

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' WKZID is unique but not the key; WährungViewModel refuses to delete the entry whose WKZID is
    ''' 1 and gives new entries an ID from GetNeueID.
    ''' </summary>
    <EvrovanUIModelAttribute(UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property WKZID As Byte
        Get
            Return _WKZID
        End Get
        Set(ByVal value As Byte)
            If Not Object.Equals(_WKZID, value) Then
                SetAndNotify(Of Byte)(_WKZID, value, Function() WKZID)
            End If
        End Set
    End Property

    ''' <summary>
    ''' WKZ is the primary key, at most three characters, and is the value the view model passes to
    ''' FindByWKZ for both changes and deletions.
    ''' </summary>
    <EvrovanUIModelAttribute(PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=3)>
    Public Property WKZ As String
        Get
            Return _WKZ
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_WKZ, value) Then
                SetAndNotify(Of String)(_WKZ, value, Function() WKZ)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored in the FaktorEUR column; entries created by the add command start at 1.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="FaktorEUR")>
    Public Property Umrechnungsfaktor As Decimal
        Get
            Return _Umrechnungsfaktor
        End Get
        Set(ByVal value As Decimal)
            If Not Object.Equals(_Umrechnungsfaktor, value) Then
                SetAndNotify(Of Decimal)(_Umrechnungsfaktor, value, Function() Umrechnungsfaktor)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(NullAllowed:=False, MaxStringLength:=5)>
    Public Property DINWKZ As String
        Get
            Return _DINWKZ
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_DINWKZ, value) Then
                SetAndNotify(Of String)(_DINWKZ, value, Function() DINWKZ)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Display text only: it has no attribute, is filled from the view model's shared formatted
    ''' string and is not copied into the table row when items are added.
    ''' </summary>
    Public Property InfoInHauswährung As String
        Get
            Return _InfoInHauswährung
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_InfoInHauswährung, value) Then
                SetAndNotify(Of String)(_InfoInHauswährung, value, Function() InfoInHauswährung)
            End If
        End Set
    End Property

#End Region

End Class
