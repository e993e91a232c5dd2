' Turns a scanned search key into reservation, school-book and deposit lookups against the
' database, and turns a reserved article into a till position. SuchBegriff holds the key, and the
' read-only properties cut it into a process number and a running number that the queries use.
' ReserviertenArtikelSuchen loads the reserved line and any bundle parts, weighs the reservation
' price against catalog, tier and customer prices, and passes the chosen amounts to the position
' list. AnzahlungBetragErmitteln and LehrmittelBetragErmitteln split the reservation total into
' teaching-material and deposit amounts. KassenNr and BelegNr must be set before the total is
' summed from the current receipt.
Option Explicit On

Imports Quatero.Stil
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports BelleTra.Artikel.Allgemein

Public Class Reservierungen

    ''' <summary>
    ''' Values match the InfoFlag column of the reservation header, which ReserviertenArtikelSuchen
    ''' casts straight into this enum.
    ''' </summary>
    Public Enum eTypResVerarbeitung
        NormaleReservierung = 0
        AboReservierung = 1
    End Enum

#Region "Properties"

    Private m_SuchBegriff As String
    Public Property SuchBegriff() As String
        Get
            Return m_SuchBegriff
        End Get
        Set(ByVal Value As String)
            ' A Nothing value is stored as an empty string, so the derived properties below can
            ' call Length without a null check.
            m_SuchBegriff = UtilString.NZ(Value, "")
        End Set
    End Property

    Public ReadOnly Property SchulbuchVorgang() As String
        Get
            ' The first character is skipped and the next eight form the process number. For
            ' example, "R12345678001" yields "12345678". Keys shorter than nine characters are
            ' used whole, trimmed.
            If SuchBegriff.Length >= 9 Then
                Return SuchBegriff.Substring(1, 8).Trim
            Else
                Return SuchBegriff.Trim
            End If

        End Get
    End Property

    Public ReadOnly Property AnzahlungVorgang() As String
        Get
            ' Three cases by length. Twelve or more characters gives characters 2 to 12 untrimmed,
            ' for example "12345678001". Exactly nine gives the eight-character number. Any other
            ' length gives the whole key, trimmed.
            If SuchBegriff.Length >= 12 Then
                Return SuchBegriff.Substring(1, 11)
            ElseIf SuchBegriff.Length = 9 Then
                Return SuchBegriff.Substring(1, 8)
            Else
                Return SuchBegriff.Trim
            End If
        End Get
    End Property

    Public ReadOnly Property ReservierungsNummer() As String
        Get
            If SuchBegriff.Length >= 9 Then
                Return SuchBegriff.Substring(1, 8).Trim
            Else
                Return SuchBegriff.Trim
            End If
        End Get
    End Property

    ''' <summary>
    ''' Characters 10 to 12 hold the running number of the reservation line. For "R12345678001" this
    ''' is "001", which callers turn into 1 with Val. Shorter keys return the whole key, so Val of
    ''' that key becomes the line filter.
    ''' </summary>
    Public ReadOnly Property LfdNr() As String
        Get
            If SuchBegriff.Length >= 12 Then
                Return SuchBegriff.Substring(9, 3).Trim
            Else
                Return SuchBegriff.Trim
            End If
        End Get
    End Property


    Public Property AdrNummer As Integer
    Public Property Lehrmitteltext As String
    Public Property LehrmittelMwst As Integer
    Public Property LehrmittelBetrag As Double
    Public Property AnzahlungText As String
    Public Property AnzahlungMWST As Integer
    Public Property AnzahlungBetrag As Double
    ''' <summary>
    ''' Holds the reservation total, which AnzahlungBetragErmitteln sets and
    ''' LehrmittelBetragErmitteln may reduce by the teaching-material amount.
    ''' </summary>
    Public Property GesamtBetrag As Double = 0
    Public Property TypResVerarbeitung As eTypResVerarbeitung
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer

    Private Property MerkeVorgang As String

    ''' <summary>
    ''' True when AnzahlungVorgang has exactly eight characters. That happens for a nine-character
    ''' key, or for a shorter key whose trimmed form has eight characters; twelve-character keys
    ''' give eleven.
    ''' </summary>
    Public ReadOnly Property ISSchulBuchAnzahlung() As Boolean
        Get
            Dim ISSchulBuch As String = Me.AnzahlungVorgang
            Return (ISSchulBuch.Length = 8)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal built by string
    ''' concatenation.
    ''' </summary>
    Private Shared Function SqlText(ByVal Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Returns True only when an allocated reservation line exists and its article can be read; in
    ''' every such case exactly one position is added to objPositionen. It returns False otherwise,
    ''' with nothing added.
    ''' </summary>
    Public Function ReserviertenArtikelSuchen(ByRef objBeleg As clsDaten_Belege, ByRef objPositionen As clsDaten_Vorgänge, ByVal KundenRabatt As Double) As Boolean

        Dim dt As System.Data.DataTable
        ' Only lines with MengeZugewiesen above zero count, so a reservation without an allocated
        ' quantity is treated as not found.
        dt = SqlConnector.GetData("SELECT * FROM Artikel_KundenReservierung_Details LEFT JOIN Artikel_KundenReservierung ON Artikel_KundenReservierung_Details.VorgangNr = Artikel_KundenReservierung.VorgangNr WHERE Artikel_KundenReservierung_Details.VorgangNr='" & SqlText(Me.ReservierungsNummer) & "' AND Artikel_KundenReservierung_Details.LfdNr=" & Val(Me.LfdNr) & " AND MengeZugewiesen>0")
        Dim dtbundle As System.Data.DataTable
        ' Loads the bundle parts stored for the same reservation line; when this returns rows, the
        ' reservation price is split into an article part and a second part.
        dtbundle = SqlConnector.GetData("SELECT Artikel_KundenReservierung_Details_Bundle.* FROM Artikel_KundenReservierung_Details_Bundle INNER JOIN Artikel_KundenReservierung_Details ON (Artikel_KundenReservierung_Details_Bundle.VorgangNr = Artikel_KundenReservierung_Details.VorgangNr 
                                                                                                                        AND Artikel_KundenReservierung_Details_Bundle.LfdNr = Artikel_KundenReservierung_Details.LfdNr)  
                                                  WHERE Artikel_KundenReservierung_Details_Bundle.VorgangNr='" & SqlText(Me.ReservierungsNummer) & "' AND Artikel_KundenReservierung_Details_Bundle.LfdNr=" & Val(Me.LfdNr) & " AND Artikel_KundenReservierung_Details.MengeZugewiesen>0")
        Dim retB As Boolean = False


        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            TypResVerarbeitung = CType(UtilInt.NZ(dt.Rows(0)("InfoFlag"), 0), Reservierungen.eTypResVerarbeitung)
            Me.AdrNummer = UtilInt.NZ(dt.Rows(0)("KundenNr"), 0)

            Dim objArt As New clsArtikelHandling_DORDEREL(UtilInt.NZ(dt.Rows(0)("ArtikelIdent"), 0))
            If objArt.Nachlesen() = True Then

                ' When both settings are on, each scan books at most one piece, even if more were
                ' allocated.
                If VorgabenVerwalten.globalVorgaben.AbholscheinFürJedenArtikel AndAlso VorgabenVerwalten.globalVorgaben.AbholscheinScannen_MengeImmerEins Then
                    objArt.Menge = UtilDouble.NZ(dt.Rows(0)("MengeZugewiesen"), 1)
                    If objArt.Menge > 1 Then
                        objArt.Menge = 1
                    End If
                Else
                    objArt.Menge = UtilDouble.NZ(dt.Rows(0)("MengeZugewiesen"), 1)
                End If

                Dim StaffelrabattErlaubt As Boolean = True
                objArt.AdrNummer = Me.AdrNummer

                ' VKRabattiert is the catalog-side price and VKNormal the undiscounted price. Both
                ' start at the article's Vk1 and are replaced only when a customer number is
                ' present.
                Dim VKRabattiert As Double = objArt.Vk1
                Dim VKNormal As Double = objArt.Vk1
                Dim StaffelRabatt As Double = 0
                Dim VK_PreisGruppe_Alles As Double = 0
                Dim RabattBereitsBerechnet As Boolean = False

                ' With tier discounts active, PriceInfo already includes the customer's discount.
                ' RabattBereitsBerechnet then stops KundenRabatt from being applied a second time.
                ' The tier rate is scaled by 100, so 0.05 becomes 5.
                If Not UtilInt.NumLeer(Me.AdrNummer) Then

                    Dim musterart As New ArtikelBase(UtilInt.NZ(dt.Rows(0)("ArtikelIdent"), 0))
                    Dim PreisInfo As BelleTra.Artikel.Allgemein.PriceInfo = musterart.getPriceInfo(objArt.Menge, Me.AdrNummer)

                    If VorgabenVerwalten.globalVorgaben.StaffelRabattAktiv Then
                        VKRabattiert = PreisInfo.VK_Rabattiert
                        StaffelRabatt = PreisInfo.StaffelRabatt_Kunde * 100
                        RabattBereitsBerechnet = True
                        VK_PreisGruppe_Alles = PreisInfo.VK_Preisgruppe_Alles
                    Else
                        VK_PreisGruppe_Alles = PreisInfo.VK_Preisgruppe_Alles
                        VKNormal = VK_PreisGruppe_Alles
                    End If
                End If

                ' The VK stored on the reservation line is the reservation price. It is kept twice
                ' so the value before any customer discount survives.
                Dim VKArtikel As Double = UtilDouble.NZ(dt.Rows(0)("VK"), 0)
                Dim VkArtikelVorjeglicherKundenrabatt As Double = UtilDouble.NZ(dt.Rows(0)("VK"), 0)
                Dim MwstArtikel As String = ""
                Dim VkSchool As Double = 0
                Dim VKArtikelNoTax As Double = 0
                Dim MwstSchool As String = ""
                Dim Reservierungsauprgelöst As Boolean = (Not IsNothing(dtbundle)) AndAlso dtbundle.Rows.Count > 0
                ' With bundle parts, the reservation price is rebuilt from those parts. The
                ' catalog-side price is replaced by the sum of the article's bundle component
                ' prices whenever the two differ.
                If Not IsNothing(dtbundle) AndAlso dtbundle.Rows.Count > 0 Then
                    VKArtikel = 0

                    Dim dblBundleVk As Double = UtilDouble.NZ(SqlConnector.DSum("VK", "Artikel_Bundle", ("KopfArtikelident=" & dt.Rows(0)("ArtikelIdent"))))
                    ' der bundlepreis kann manipuliert sein, --  deswegen überprüfen, ob es einen abweichenden preis gibt
                    If VKRabattiert > 0 AndAlso dblBundleVk <> VKRabattiert Then
                        VKRabattiert = dblBundleVk
                    End If

                    'Eingrenzung Spezialfall für Schule
                    If dtbundle.Rows.Count = 2 AndAlso UtilInt.NZ(dtbundle.Rows(0)("Leistungsart")) = UtilInt.NZ(dtbundle.Rows(1)("Leistungsart")) Then
                        If UtilString.NZ(dtbundle.Rows(0)("Mwst")) = UtilString.NZ(dtbundle.Rows(1)("Mwst")) Then
                            MwstArtikel = UtilString.NZ(dtbundle.Rows(0)("Mwst"))
                            MwstSchool = UtilString.NZ(dtbundle.Rows(1)("Mwst"))
                            VKArtikel += UtilDouble.NZ(dtbundle.Rows(0)("VK"), 0)
                            VkSchool += UtilDouble.NZ(dtbundle.Rows(1)("VK"), 0)
                        Else
                            For Each dtRowBundle As System.Data.DataRow In dtbundle.Rows
                                If UtilInt.NZ(dtRowBundle("Mwst"), 2) = 2 Then
                                    MwstArtikel = UtilString.NZ(dtRowBundle("Mwst"))
                                    VKArtikel += UtilDouble.NZ(dtRowBundle("VK"), 0)
                                Else
                                    VkSchool += UtilDouble.NZ(dtRowBundle("VK"), 0)
                                    MwstSchool = UtilString.NZ(dtRowBundle("Mwst"))
                                End If
                            Next
                        End If
                    Else
                        ' In every other bundle shape, Leistungsart 0 goes to the article part and
                        ' everything else to the second part. Amounts are summed and the last VAT
                        ' code seen is kept.
                        For Each dtRowBundle As System.Data.DataRow In dtbundle.Rows
                            If UtilInt.NZ(dtRowBundle("Leistungsart")) = 0 Then
                                MwstArtikel = UtilString.NZ(dtRowBundle("Mwst"))
                                VKArtikel += UtilDouble.NZ(dtRowBundle("VK"), 0)
                            Else
                                VkSchool += UtilDouble.NZ(dtRowBundle("VK"), 0)
                                MwstSchool = UtilString.NZ(dtRowBundle("Mwst"))
                            End If
                        Next
                    End If

                    ' The undiscounted reference covers only the article part; the second part is
                    ' tracked separately in VKArtikelNoTax.
                    VkArtikelVorjeglicherKundenrabatt = VKArtikel

                ElseIf Reservierungsauprgelöst = False Then
                    ' Reached without reservation bundle rows. If the article itself has bundle
                    ' components with a non-zero price sum, the reservation prices are zeroed.
                    Reservierungsauprgelöst = (Not UtilDouble.NumLeer(SqlConnector.DSum("VK", "Artikel_Bundle", ("KopfArtikelident=" & dt.Rows(0)("ArtikelIdent")))))
                    If Reservierungsauprgelöst Then
                        'Da es sich um eine Aupreagung handelt - der Reservierungspreis aus dem Bundle ist für Artikel 0 //Verhindert doppelpreis im Verkauf
                        VKArtikel = 0
                        VkSchool = 0
                    End If
                End If

                ' The customer discount applies only when no tier price was computed. Example:
                ' VKArtikel 20 and KundenRabatt 10 gives 20 × 0.9 = 18.00, rounded to two
                ' decimals. VKRabattiert is then cleared, so the branches below take the
                ' reservation price without asking.
                If RabattBereitsBerechnet = False AndAlso Not UtilDouble.NumLeer(KundenRabatt) Then
                    VkArtikelVorjeglicherKundenrabatt = VKArtikel
                    VKArtikelNoTax = VkSchool
                    If Not UtilDouble.NumLeer(VKArtikel) Then VKArtikel = UtilDouble.SetNachkomma(UtilDouble.NZ(VKArtikel * (1 - KundenRabatt / 100), 0), 2)
                    If Not UtilDouble.NumLeer(VkSchool) Then VkSchool = UtilDouble.SetNachkomma(UtilDouble.NZ(VkSchool * (1 - KundenRabatt / 100), 0), 2)
                    VKRabattiert = 0
                End If

                ' Four cases, by whether the catalog price and the reservation sum are zero: both
                ' zero, catalog only zero, reservation only zero, or both set.
                If VKRabattiert = 0 And ((VKArtikel + VkSchool) = 0) Then
                    objArt.Vk1 = 0
                    objArt.Vk2 = 0
                    objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, 0, 0, "", 0, 0)
                ElseIf VKRabattiert = 0 And Not ((VKArtikel + VkSchool) = 0) Then
                    objArt.Vk1 = VKArtikel
                    If Not UtilDouble.NumLeer(VkArtikelVorjeglicherKundenrabatt) Then
                        objArt.Vk2 = VkArtikelVorjeglicherKundenrabatt
                    Else
                        objArt.Vk2 = VKArtikel
                    End If

                    objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, VKArtikel, VkSchool, MwstSchool, VkArtikelVorjeglicherKundenrabatt, VKArtikelNoTax)
                ElseIf Not (VKRabattiert = 0) And ((VKArtikel + VkSchool) = 0) Then
                    objArt.Vk1 = VKRabattiert
                    objArt.Vk2 = VKNormal
                    objArt.Rabatt = StaffelRabatt
                    If Reservierungsauprgelöst Then
                        objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, 0, 0, "", 0, 0)
                    Else
                        objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, VKRabattiert, 0, "", VKNormal, 0)
                    End If

                Else
                    Dim UnterschiedImPreis As Boolean = False

                    ' Both prices exist. If the price-group price equals the reservation sum, it
                    ' counts as a match and no dialog appears. Example: catalog 25, reservation 20
                    ' + 0, group price 20 gives no difference.
                    If VKRabattiert <> (VKArtikel + VkSchool) Then UnterschiedImPreis = True

                    If VK_PreisGruppe_Alles > 0 AndAlso VK_PreisGruppe_Alles = (VKArtikel + VkSchool) Then
                        UnterschiedImPreis = False
                    End If

                    If UnterschiedImPreis Then
                        ' The dialog shows the group price as the catalog price when one exists. A
                        ' No answer takes the reservation price; any other answer takes the
                        ' catalog price.
                        If VK_PreisGruppe_Alles > 0 Then VKRabattiert = VK_PreisGruppe_Alles
                        Dim RetVal As Integer = EvrovanWpfMsgBox.Show("Reservierungen", "Preis unterschiedlich", "Achtung, der Preis der Reservierung (" & VKArtikel + VkSchool & "€) stimmt nicht mit dem Preis im Sortiment (" & VKRabattiert & "€) überein." & vbCrLf &
                                                 " Welcher Preis soll übernommen werden?",
                                                 "Preis unterschiedlich", "Sortimentpreis übernehmen", "Reservierungspreis übernehmen")
                        If RetVal = MsgBoxResult.No Then
                            'Reservierungspreis übernehmen
                            objArt.Vk1 = VKArtikel
                            If Not UtilDouble.NumLeer(VkArtikelVorjeglicherKundenrabatt) Then
                                objArt.Vk2 = VkArtikelVorjeglicherKundenrabatt
                            Else
                                objArt.Vk2 = VKArtikel
                            End If
                            objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, VKArtikel, VkSchool, MwstSchool, VkArtikelVorjeglicherKundenrabatt, VKArtikelNoTax)
                        Else
                            objArt.Vk1 = VKRabattiert
                            objArt.Vk2 = VKNormal
                            objArt.Rabatt = StaffelRabatt
                            If Reservierungsauprgelöst Then
                                objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, 0, 0, "", 0, 0)
                            Else
                                objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, VKRabattiert, 0, "", VKNormal, 0)
                            End If
                        End If

                    Else
                        objArt.Vk1 = VKArtikel
                        If Not UtilDouble.NumLeer(VkArtikelVorjeglicherKundenrabatt) Then
                            objArt.Vk2 = VkArtikelVorjeglicherKundenrabatt
                        Else
                            objArt.Vk2 = VKArtikel
                        End If
                        objPositionen.NeuerVorgang_ReservierungsArtikel(objArt, Me.TypResVerarbeitung, Me.SuchBegriff, VKArtikel, VkSchool, MwstSchool, VkArtikelVorjeglicherKundenrabatt, VKArtikelNoTax)
                    End If

                End If

                retB = True
            Else
                retB = False
            End If
        End If

        Return retB

    End Function

    ''' <summary>
    ''' An argument above zero is taken as the total. Otherwise the total is the sum of this
    ''' receipt's lines for the reservation, so KassenNr and BelegNr must be set first.
    ''' </summary>
    Public Sub AnzahlungBetragErmitteln(Optional ByVal GesamtBetragSchulbücher As Double = 0)


        Dim dt As System.Data.DataTable

        Me.AnzahlungText = ""
        Me.AnzahlungMWST = 0

        'wenn der Kunde noch ein Schulbuch hat, dann kommt hier der $Betrag rein
        If GesamtBetragSchulbücher > 0 Then
            Me.GesamtBetrag = UtilDouble.SetNachkomma(GesamtBetragSchulbücher, 2)
        Else
            Me.GesamtBetrag = UtilDouble.SetNachkomma(Me.SummeDerReserviertenArtikelInVorgang(Me.ReservierungsNummer), 2)
        End If

        ' LehrmittelBetragErmitteln caps or subtracts before this comparison. A total of 30 with
        ' teaching material of 40 is capped to 30 and exits. A total of 50 with 20 continues with
        ' a total of 30.
        If Me.ISSchulBuchAnzahlung Then 'Der Vorgang soll aus einer Anzahlung bestehen
            Me.LehrmittelBetragErmitteln()
            If Me.LehrmittelBetrag = Me.GesamtBetrag Then Exit Sub ' Ist kein Restposten - daher die Anzahlung nicht berechnen
        End If

        ' Takes the first open deposit whose reservation number starts with this number. The
        ' amount is capped at the total, so a deposit of 100 against a total of 80 becomes 80.
        ' AnzahlungBetrag is assigned only when such a row is found.
        dt = SqlConnector.GetData("Select * FROM Kasse_Anzahlungen WHERE Erledigt = 0 And Reservierungsnummer Like '" & SqlText(Me.ReservierungsNummer) & "%'")
        If Not IsNothing(dt) And dt.Rows.Count > 0 Then
            Me.AnzahlungText = CType(dt.Rows(0)("Bemerkung"), String)
            Me.AnzahlungBetrag = UtilDouble.NZ(dt.Rows(0)("Betrag"), 0)
            If Me.AnzahlungBetrag > Me.GesamtBetrag Then
                Me.AnzahlungBetrag = Me.GesamtBetrag
            Else
                Me.AnzahlungBetrag = UtilDouble.NZ(dt.Rows(0)("Betrag"), 0)
            End If

            Me.AnzahlungMWST = UtilInt.NZ(dt.Rows(0)("Mwst"), 0)
        End If

    End Sub

    Private Function SummeDerReserviertenArtikelInVorgang(ByVal ReservierungNr As String) As Double

        ' Sums Gesamt over this till and receipt where the stored reservation number is "R"
        ' followed by this number. For example, "12345678" matches "R12345678001".
        Dim dblSumme As Double = SqlConnector.DSum("Gesamt", "KassenVorgänge", "KassenNr=" & Me.KassenNr & " AND BelegNr=" & Me.BelegNr & " AND Reservierungsnummer LIKE 'R" & SqlText(ReservierungNr) & "%'")
        Return dblSumme

    End Function

    Private Function SummeDerLehrmittelGutscheineInVorgang(ByVal ReservierungNr As String) As Double

        ' Same till and receipt filter, but it matches ISBN exactly to the number and only
        ' VorgangsArt 10 lines.
        Dim dblSumme As Double = SqlConnector.DSum("Gesamt", "KassenVorgänge", "KassenNr=" & Me.KassenNr & " AND BelegNr=" & Me.BelegNr & " AND ISBN='" & SqlText(ReservierungNr) & "' AND VorgangsArt=" & 10)
        Return dblSumme

    End Function

    ''' <summary>
    ''' Changes GesamtBetrag as a side effect, so the total must already be set. Each call subtracts
    ''' again unless the amount is capped.
    ''' </summary>
    Public Sub LehrmittelBetragErmitteln()

        Dim dt As System.Data.DataTable

        Me.Lehrmitteltext = ""
        Me.LehrmittelMwst = 0
        Me.LehrmittelBetrag = 0

        ' Only the first open teaching-material row for this number counts; with none, all three
        ' values stay reset to zero or empty.
        dt = SqlConnector.GetData("SELECT * FROM Schulbuch_Lehrmittel WHERE Schulbuchnummer='" & SqlText(Me.ReservierungsNummer) & "' AND Erledigt=0")

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Me.Lehrmitteltext = UtilString.NZ(dt.Rows(0)("Bemerkung"))
            Me.LehrmittelBetrag = UtilDouble.NZ(dt.Rows(0)("Betrag"), 0)
            Me.LehrmittelMwst = UtilInt.NZ(dt.Rows(0)("Mwst"))
        End If

        ' An amount above the total is lowered to the total and the total stays. Otherwise the
        ' amount is taken off the total, leaving the rest for the deposit calculation.
        If UtilDouble.NZ(Me.LehrmittelBetrag, 0) > UtilDouble.NZ(Me.GesamtBetrag, 0) Then
            Me.LehrmittelBetrag = Me.GesamtBetrag
        Else
            Me.GesamtBetrag = UtilDouble.NZ(Me.GesamtBetrag, 0) - UtilDouble.NZ(Me.LehrmittelBetrag, 0)
        End If

    End Sub

    Public Function GetSchulBuch_DT() As System.Data.DataTable

        Dim dt As System.Data.DataTable
        ' Joins every element of the school-book head so each row also carries the head's customer
        ' number and group.
        dt = SqlConnector.GetData("SELECT Schulbuch_Elemente.*, Schulbuch_Kopf.KundenNummer,Schulbuch_Kopf.Gruppe FROM Schulbuch_Elemente INNER JOIN Schulbuch_Kopf ON (Schulbuch_Elemente.KopfNummer=Schulbuch_kopf.Nummer) WHERE KopfNummer='" & SqlText(Me.SchulbuchVorgang) & "'")
        Return dt

    End Function

    Public Sub SchulBuchVorgangAufAbgeholt()
        ' Marks the whole head as collected with the current time; its elements are not touched.
        SqlConnector.RunSql("UPDATE Schulbuch_Kopf SET AbgeholtAm='" & UtilDate.DateToSQLFormat(Now) & "' WHERE Nummer='" & SqlText(Me.SchulbuchVorgang) & "'")
    End Sub

    ''' <summary>
    ''' Menge is reset first so callers see 0 when no allocated line exists. The second lookup
    ''' repeats the same filter to read the allocated quantity.
    ''' </summary>
    Public Function Schulbuch_ReservierungDa(ByVal LfdNr As Integer, ByRef Menge As Double) As Boolean
        Menge = 0
        Schulbuch_ReservierungDa = Not IsStringLeer(SqlConnector.DLookUp("Vorgangnr", "Artikel_KundenReservierung_Details", "MengeZugewiesen >0 AND VorgangNr='" & SqlText(Me.SchulbuchVorgang) & "' AND Lfdnr=" & Val(LfdNr)))

        If Schulbuch_ReservierungDa Then
            Menge = UtilDouble.NZ(SqlConnector.DLookUp("MengeZugewiesen", "Artikel_KundenReservierung_Details", "MengeZugewiesen >0 AND VorgangNr='" & SqlText(Me.SchulbuchVorgang) & "' AND Lfdnr=" & Val(LfdNr)), 0)
        End If

    End Function

    ''' <summary>
    ''' Assigns through the property, so a Nothing key is stored as an empty string.
    ''' </summary>
    Public Sub New(ByVal SuchBegriff As String)

        Me.SuchBegriff = SuchBegriff

    End Sub

    ''' <summary>
    ''' Leaves SuchBegriff unassigned; it must be set before the derived key properties or any
    ''' lookup is used.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
