' Holds one number-range record as bindable properties: a Mandant key, one current number per
' document type (each string capped at ten characters) and an integer cash-voucher number. Each
' setter compares the old and new value with Object.Equals and only hands real changes to
' SetAndNotify, so assigning the same value again produces no call. The DataField names in the
' attributes match the column names of the Nummernkreise row that NummernkreiseViewModel copies
' from and writes back to. The Mandant property, marked as primary key, supplies the value that
' view model uses to find the row.
Imports Quatero.Basis.WPF
Public Class NummernkreisUIModel
    Inherits EvrovanUIModelBase

#Region "Declarations"
    Private _Mandant As Integer
    Private _Angebotsnummer As String
    Private _Rechnungsnummer As String
    Private _Gutschriftsnummer As String
    Private _Projektauftragsnummer As String
    Private _Regievorgangsnummer As String
    Private _Bestellvorgangsnummer As String
    Private _Auftragsnummer As String
    Private _Lieferscheinnummer As String
    Private _Arbeitsauftragsnummer As String
    Private _Wartungsauftragsnummer As String
    Private _Preisspiegelnummer As String
    Private _Kreditorenbelegnummer As String
    ''' <summary>
    ''' Unlike the other number fields, the cash-voucher number is kept as an Integer and carries no
    ''' string length limit.
    ''' </summary>
    Private _Kassenbelegnummer As Integer

#End Region

#Region "Constructors"
    Public Sub New()

    End Sub

#End Region

#Region "Public Functions"

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Mandant is the only key property here; NummernkreiseViewModel takes
    ''' keys.Item(0).PropertyValue and passes it to FindByMandant, so adding another PrimaryKey
    ''' property could change what that lookup receives.
    ''' </summary>
    <EvrovanUIModelAttribute(PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Mandant As Integer
        Get
            Return _Mandant
        End Get
        Set(ByVal value As Integer)
            ' Object.Equals compares the two boxed integers by value, so assigning the current
            ' Mandant again, e.g. 1 over 1, skips SetAndNotify entirely.
            If Not Object.Equals(_Mandant, value) Then
                SetAndNotify(Of Integer)(_Mandant, value, Function() Mandant)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The DataField value AngebotsNummer is the same name as the row field the view model reads,
    ''' so the property and its column stay paired when changes are written back by column name.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="AngebotsNummer",
                          MaxStringLength:=10)>
    Public Property Angebotsnummer As String
        Get
            Return _Angebotsnummer
        End Get
        Set(ByVal value As String)
            ' For strings Object.Equals compares contents and treats two Nothing values as equal,
            ' so Nothing over Nothing or "A1" over "A1" does not notify, while Nothing over an
            ' empty string does.
            If Not Object.Equals(_Angebotsnummer, value) Then
                SetAndNotify(Of String)(_Angebotsnummer, value, Function() Angebotsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="RechnungsNummer",
                          MaxStringLength:=10)>
    Public Property Rechnungsnummer As String
        Get
            Return _Rechnungsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Rechnungsnummer, value) Then
                SetAndNotify(Of String)(_Rechnungsnummer, value, Function() Rechnungsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="GutschriftsNummer",
                          MaxStringLength:=10)>
    Public Property Gutschriftsnummer As String
        Get
            Return _Gutschriftsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Gutschriftsnummer, value) Then
                SetAndNotify(Of String)(_Gutschriftsnummer, value, Function() Gutschriftsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="ProjektauftragsNummer",
                          MaxStringLength:=10)>
    Public Property Projektauftragsnummer As String
        Get
            Return _Projektauftragsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Projektauftragsnummer, value) Then
                SetAndNotify(Of String)(_Projektauftragsnummer, value, Function() Projektauftragsnummer)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property and column names differ here: Regievorgangsnummer is stored in the VorgangsNummer
    ''' column, which is also the row field the view model fills it from.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="VorgangsNummer",
                          MaxStringLength:=10)>
    Public Property Regievorgangsnummer As String
        Get
            Return _Regievorgangsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Regievorgangsnummer, value) Then
                SetAndNotify(Of String)(_Regievorgangsnummer, value, Function() Regievorgangsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="BestellVorgangsNummer",
                          MaxStringLength:=10)>
    Public Property Bestellvorgangsnummer As String
        Get
            Return _Bestellvorgangsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Bestellvorgangsnummer, value) Then
                SetAndNotify(Of String)(_Bestellvorgangsnummer, value, Function() Bestellvorgangsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="AuftragsNummer",
                          MaxStringLength:=10)>
    Public Property Auftragsnummer As String
        Get
            Return _Auftragsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Auftragsnummer, value) Then
                SetAndNotify(Of String)(_Auftragsnummer, value, Function() Auftragsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="LieferscheinNummer",
                          MaxStringLength:=10)>
    Public Property Lieferscheinnummer As String
        Get
            Return _Lieferscheinnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Lieferscheinnummer, value) Then
                SetAndNotify(Of String)(_Lieferscheinnummer, value, Function() Lieferscheinnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="ArbeitsAuftragsNummer",
                          MaxStringLength:=10)>
    Public Property Arbeitsauftragsnummer As String
        Get
            Return _Arbeitsauftragsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Arbeitsauftragsnummer, value) Then
                SetAndNotify(Of String)(_Arbeitsauftragsnummer, value, Function() Arbeitsauftragsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="WartungsAuftragsNummer",
                          MaxStringLength:=10)>
    Public Property Wartungsauftragsnummer As String
        Get
            Return _Wartungsauftragsnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Wartungsauftragsnummer, value) Then
                SetAndNotify(Of String)(_Wartungsauftragsnummer, value, Function() Wartungsauftragsnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="PreisSpiegelNummer",
                          MaxStringLength:=10)>
    Public Property Preisspiegelnummer As String
        Get
            Return _Preisspiegelnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Preisspiegelnummer, value) Then
                SetAndNotify(Of String)(_Preisspiegelnummer, value, Function() Preisspiegelnummer)
            End If
        End Set
    End Property

    <EvrovanUIModelAttribute(DataField:="KreditorenBelegNummer",
                          MaxStringLength:=10)>
    Public Property Kreditorenbelegnummer As String
        Get
            Return _Kreditorenbelegnummer
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Kreditorenbelegnummer, value) Then
                SetAndNotify(Of String)(_Kreditorenbelegnummer, value, Function() Kreditorenbelegnummer)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps to the KassenBeleg column, whose name lacks the Nummer suffix of the property; the view
    ''' model fills this property from row.KassenBeleg.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="KassenBeleg")>
    Public Property Kassenbelegnummer As Integer
        Get
            Return _Kassenbelegnummer
        End Get
        Set(ByVal value As Integer)
            ' Same value check as the other setters; assigning 0 over 0 produces no notification.
            If Not Object.Equals(_Kassenbelegnummer, value) Then
                SetAndNotify(Of Integer)(_Kassenbelegnummer, value, Function() Kassenbelegnummer)
            End If
        End Set
    End Property

#End Region

End Class
