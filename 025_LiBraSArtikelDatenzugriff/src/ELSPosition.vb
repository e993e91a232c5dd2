Option Compare Text
''' <summary>
''' One line of a delivery file: a delivery record (L101) or a report record (M101), read by fixed
''' columns. Both start with the sender's and receiver's traffic numbers; the order reference is
''' the ten characters FormatVorgang_LfdNr wrote (six for the order, four for its line).
''' L101: 29-36 date, 37-46 delivery note, 47-50 its line, 51-60 order reference, 61-73 article
''' number, 76-79 quantity, 80-94 price (4 decimals), 100-107 discount (4 decimals), 108 VAT type
''' (1 reduced, 2 full), then the optional values ("*" key value).
''' M101: 29-38 reply reference, 39-48 order reference, 49-61 article number, 64-66 report number,
''' 76-79 quantity, then the optional values.
''' </summary>
Public Class ELSPosition
    Public Property Satz As String
    Public Property VKNAbsender As String
    Public Property Lieferscheinnummer As String = ""
    Public Property LieferscheinPosNr As Integer
    Public Property ReferenzNummerBestellung As String
    Public Property ReferenzNummerRueckmeldung As String = ""
    Public Property Artikelnummer As String
    Public Property MengeGeliefert As Integer
    Public Property Preis As Double
    Public Property Rabatt As Double
    Public Property MWST As Byte
    Public Property Rueckmeldung As String = ""
    Public Property OptionaleWerte As clsBWAOptionaleWerteCollection
    ''' <summary>The pickup name of a shop order, sent as the order marker (1003).</summary>
    Public Property Abholername As String = ""
    ''' <summary>
    ''' Batch quantity and return right (quantity, last date): the record layout holds no place
    ''' for them, so they stay empty (0, and 1/1/1900 as the order rows write "no date").
    ''' </summary>
    Public Property MengePartie As Double
    Public Property Remittierbar As Double
    Public Property RemittierbarBis As Date = #1/1/1900#

    ''' <summary>The report number (64-66); an optional value 1023 overrides it, as in the ELS import.</summary>
    Public ReadOnly Property Meldenummer As String
        Get
            If OptionaleWerte.Contains("K1023") Then Return OptionaleWerte.Item("1023").Wert
            Return Rueckmeldung
        End Get
    End Property

    Public ReadOnly Property IsLieferSatz As Boolean
        Get
            Return Left(Satz, 4) = "L101"
        End Get
    End Property
    Public ReadOnly Property IsMeldeSatz As Boolean
        Get
            Return Left(Satz, 4) = "M101"
        End Get
    End Property
    Public ReadOnly Property BestellNr As String
        Get
            Return Trim(Artikelnummer)
        End Get
    End Property
    Public ReadOnly Property EAN As String
        Get
            Return BestellNr
        End Get
    End Property
    Public ReadOnly Property Einzelpreis As Double
        Get
            Return Preis
        End Get
    End Property
    Public ReadOnly Property BestellVorgangNr As Integer
        Get
            Return CInt(Val(Left(ReferenzNummerBestellung, 6)))
        End Get
    End Property
    Public ReadOnly Property BestellLfdNr As Integer
        Get
            Return CInt(Val(Mid(ReferenzNummerBestellung, 7, 4)))
        End Get
    End Property
    ''' <summary>The VAT rate as a fraction (0.19), 0 when the record names none.</summary>
    Public ReadOnly Property MWSTFaktor As Double
        Get
            Return Belletra.Basis.Variables.GlobalVar.GetMWSTFaktor(MWST, False)
        End Get
    End Property
    Public ReadOnly Property MWSTSatz As Double
        Get
            Return MWSTFaktor
        End Get
    End Property

    Public Sub New(Zeile As String)
        Satz = Left(Zeile, 4)
        VKNAbsender = Trim(Mid(Zeile, 5, 10))
        Dim OptTeil As String
        If IsMeldeSatz Then
            ReferenzNummerRueckmeldung = Trim(Mid(Zeile, 29, 10))
            ReferenzNummerBestellung = Trim(Mid(Zeile, 39, 10))
            Artikelnummer = Mid(Zeile, 49, 13)
            Rueckmeldung = Trim(Mid(Zeile, 64, 3))
            OptTeil = Mid(Zeile, 80)
        Else
            Lieferscheinnummer = Trim(Mid(Zeile, 37, 10))
            LieferscheinPosNr = CInt(Val(Mid(Zeile, 47, 4)))
            ReferenzNummerBestellung = Trim(Mid(Zeile, 51, 10))
            Artikelnummer = Mid(Zeile, 61, 13)
            Preis = Val(Mid(Zeile, 80, 15)) / 10000
            Rabatt = Val(Mid(Zeile, 100, 8)) / 10000
            MWST = If(Mid(Zeile, 108, 1) = "2", CByte(1), If(Mid(Zeile, 108, 1) = "1", CByte(2), CByte(0)))
            OptTeil = Mid(Zeile, 109)
        End If
        MengeGeliefert = CInt(Val(Mid(Zeile, 76, 4)))
        OptionaleWerte = New clsBWAOptionaleWerteCollection(OptTeil)
        If OptionaleWerte.Contains("K1003") Then Abholername = OptionaleWerte.Item("1003").Wert
    End Sub
End Class
