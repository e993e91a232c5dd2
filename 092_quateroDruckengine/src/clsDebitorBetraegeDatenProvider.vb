' Loads the booked amounts of one debtor invoice and hands them to a print form as variables or
' fields. Setting RechnungNr, or calling DebiWerteLaden, fetches every value in one call to
' DebiAllgemeinConnect and sets blnDebiGeladen. Each Debi property getter loads on first use if
' that has not happened yet, so the constructor that takes an invoice number does no database work
' by itself. The shared name list strAusgaben and the Choose calls in DruckVariablenDefinieren and
' DruckFelderDefinieren pair names and values by position.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren.Allgemein

Public Class clsDebitorBetraegeDatenProvider

    Private strRechnungNr As String = ""
    ''' <summary>
    ''' Set to True by DebiWerteLaden, including when the invoice number is empty; the getters check
    ''' it to decide whether to load lazily.
    ''' </summary>
    Private blnDebiGeladen As Boolean

    Private ZahlDatum As Date
    Private RechnungsBetragNetto As Double
    Private RechnungsBetragBrutto As Double

    Private RechnungsZahlBetragNetto As Double
    Private RechnungsZahlBetragBrutto As Double
    Private RechnungsRestBetragNetto As Double
    Private RechnungsRestBetragBrutto As Double
    Private RechnungsBetragSkontoNetto As Double
    Private RechnungsBetragSkontoBrutto As Double

    Private RechnungsMinderungNetto As Double
    Private RechnungsMinderungBrutto As Double

    Private Sicherheitseinbehalt As Double
    Private SicherheitsEinbehaltProzent As Double

    Private SkontoGebuchtNetto As Double
    Private SkontoGebuchtBrutto As Double
    Private SkontoSatzGebucht As Double

    Private RechnungsKundenNr As Integer
    Private RechnungsKonto As String = ""

    ' Einliste der Ausgabefelder
    Private Shared strAusgaben() As String = {"NettoBuchBetrag", "BruttoBuchBetrag", _
                          "NettoZahlbetrag", "BruttoZahlbetrag", _
                          "NettoSkontoGebucht", "BruttoSkontoGebucht", _
                          "NettoMinderungGebucht", "BruttoMinderungGebucht"}

    ''' <summary>
    ''' Setting a non-empty number reloads immediately. Setting an empty string only stores it and
    ''' leaves the previously loaded amounts and the loaded flag unchanged.
    ''' </summary>
    Public Property RechnungNr() As String
        Get
            Return strRechnungNr
        End Get
        Set(ByVal Value As String)
            strRechnungNr = Value
            If strRechnungNr <> "" Then
                blnDebiGeladen = False
                DebiWerteLaden()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shared so the designer can register the eight names without an invoice. Each name gets the
    ''' value 0.0; for example, prefix "Re." yields "Re.NettoBuchBetrag" and so on.
    ''' </summary>
    Public Shared Sub DruckVariablenDefinierenDesign(ByVal APrefix As String, ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)

        For Each tmpstrAusgabe As String In strAusgaben
            DatenEmpfänger.SetVariable(APrefix & tmpstrAusgabe, 0.0, "", True, False)
        Next

    End Sub

    Public Sub DruckVariablenDefinieren(ByVal APrefix As String, ByVal DatenEmpfänger As Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)

        If (DesignModus) Then

            DruckVariablenDefinierenDesign(APrefix, DatenEmpfänger, DesignModus)

        Else

            ' i starts at 1 because Choose is 1-based: pass 1 yields DebiBetragNetto for
            ' NettoBuchBetrag, and pass 8 yields DebiMinderungBetragBrutto for
            ' BruttoMinderungGebucht. Every argument of Choose is evaluated, so the first property
            ' read triggers the load if needed.
            Dim i As Integer = 1
            For Each tmpstrAusgabe As String In strAusgaben
                DatenEmpfänger.SetVariable(APrefix & tmpstrAusgabe, CDbl(Choose(i, DebiBetragNetto, DebiBetragBrutto, DebiZahlbetragNetto, DebiZahlbetragBrutto, DebiSkontoBetragNetto, DebiSkontoBetragBrutto, DebiMinderungBetragNetto, DebiMinderungBetragBrutto)), "", True, False)
                i += 1
            Next

        End If

    End Sub

    ''' <summary>
    ''' Uses the same name/value pairing as DruckVariablenDefinieren but writes fields; in design
    ''' mode each field gets the Integer 0 instead of a Double.
    ''' </summary>
    Public Sub DruckFelderDefinieren(ByVal APrefix As String, ByVal DatenEmpfänger As Interfaces.IFelderÜbergabe, ByVal DesignModus As Boolean)

        If (DesignModus) Then

            For Each tmpstrAusgabe As String In strAusgaben
                DatenEmpfänger.SetField(APrefix & tmpstrAusgabe, 0)
            Next

        Else

            Dim i As Integer = 1
            For Each tmpstrAusgabe As String In strAusgaben
                DatenEmpfänger.SetField(APrefix & tmpstrAusgabe, CDbl(Choose(i, DebiBetragNetto, DebiBetragBrutto, DebiZahlbetragNetto, DebiZahlbetragBrutto, DebiSkontoBetragNetto, DebiSkontoBetragBrutto, DebiMinderungBetragNetto, DebiMinderungBetragBrutto)))
                i += 1
            Next

        End If


    End Sub

    ''' <summary>
    ''' A new DebiAllgemeinConnect is created on every call. All amount fields, the payment date,
    ''' the customer number and the account are handed to DebiVerw_GetDebitorWerteNeu in one call,
    ''' and the getters then return whatever these fields hold.
    ''' </summary>
    Public Sub DebiWerteLaden()
        Dim DebiConnex As New DebiAllgemeinConnect()

        If strRechnungNr <> "" Then
            DebiConnex.DebiVerw_GetDebitorWerteNeu(RechnungNr.ToString, ZahlDatum, RechnungsZahlBetragNetto, RechnungsZahlBetragBrutto, RechnungsRestBetragNetto, RechnungsRestBetragBrutto, RechnungsBetragSkontoNetto, RechnungsBetragSkontoBrutto, RechnungsMinderungNetto, RechnungsMinderungBrutto, Sicherheitseinbehalt, SicherheitsEinbehaltProzent, SkontoGebuchtNetto, SkontoGebuchtBrutto, SkontoSatzGebucht, RechnungsKundenNr, RechnungsKonto, RechnungsBetragNetto, RechnungsBetragBrutto, Date.MaxValue)
        End If

        ' Set even when no invoice number is present, so the getters stop trying to load and
        ' return the fields' current values, which are zero for a fresh instance.
        blnDebiGeladen = True
    End Sub

    'Rechnungsbetrag
    Public Property DebiBetragNetto() As Double
        Get
            ' Every getter in this class follows this lazy pattern. A value assigned through a
            ' setter before the first load is replaced when the next get triggers DebiWerteLaden.
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsBetragNetto
        End Get
        Set(ByVal Value As Double)
            RechnungsBetragNetto = Value
        End Set
    End Property

    Public Property DebiBetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsBetragBrutto
        End Get
        Set(ByVal Value As Double)
            RechnungsBetragBrutto = Value
        End Set
    End Property

    'Zahlbetrag
    Public Property DebiZahlbetragNetto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsZahlBetragNetto
        End Get
        Set(ByVal Value As Double)
            RechnungsZahlBetragNetto = Value
        End Set
    End Property

    Public Property DebiZahlbetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsZahlBetragBrutto
        End Get
        Set(ByVal Value As Double)
            RechnungsZahlBetragBrutto = Value
        End Set
    End Property

    'Restbetrag
    Public Property DebiRestbetragNetto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsRestBetragNetto
        End Get
        Set(ByVal Value As Double)
            RechnungsRestBetragNetto = Value
        End Set
    End Property

    Public Property DebiRestbetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsRestBetragBrutto
        End Get
        Set(ByVal Value As Double)
            RechnungsRestBetragBrutto = Value
        End Set
    End Property

    'Skontobetrag
    Public Property DebiSkontoBetragNetto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsBetragSkontoNetto
        End Get
        Set(ByVal Value As Double)
            RechnungsBetragSkontoNetto = Value
        End Set
    End Property

    Public Property DebiSkontoBetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsBetragSkontoBrutto
        End Get
        Set(ByVal Value As Double)
            RechnungsBetragSkontoBrutto = Value
        End Set
    End Property

    'gebuchter Skonto
    Public Property DebiSkontoGebuchtBetragNetto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return SkontoGebuchtNetto
        End Get
        Set(ByVal Value As Double)
            SkontoGebuchtNetto = Value
        End Set
    End Property

    Public Property DebiSkontoGebuchtBetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return SkontoGebuchtBrutto
        End Get
        Set(ByVal Value As Double)
            SkontoGebuchtBrutto = Value
        End Set
    End Property

    'Minderungsbetrag
    Public Property DebiMinderungBetragNetto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsMinderungNetto
        End Get
        Set(ByVal Value As Double)
            RechnungsMinderungNetto = Value
        End Set
    End Property

    Public Property DebiMinderungBetragBrutto() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return RechnungsMinderungBrutto
        End Get
        Set(ByVal Value As Double)
            RechnungsMinderungBrutto = Value
        End Set
    End Property

    ' Einbehalt und Prozent
    Public Property DebiSicherheitseinbehalt() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return Sicherheitseinbehalt
        End Get
        Set(ByVal Value As Double)
            Sicherheitseinbehalt = Value
        End Set
    End Property

    Public Property DebiSicherheitseinbehaltProzent() As Double
        Get
            If Not blnDebiGeladen Then
                DebiWerteLaden()
            End If
            Return SicherheitsEinbehaltProzent
        End Get
        Set(ByVal Value As Double)
            SicherheitsEinbehaltProzent = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores the number without loading; the first getter or print call loads the values.
    ''' </summary>
    Public Sub New(ByVal RechnungNr As String)
        strRechnungNr = RechnungNr
    End Sub

    ''' <summary>
    ''' With an empty number, the first getter marks the instance as loaded without a database call,
    ''' and all amounts stay 0.
    ''' </summary>
    Public Sub New()
        strRechnungNr = ""
    End Sub

End Class
