' Loads the register settings once per instance in the constructor, using reflection. Each public
' writable instance property of primitive, enum or string type is filled from the registry when
' its name is in Arbeitsplatz, and otherwise from a dictionary built from the Vorgaben rows.
' Feldname maps property names to table keys, and the BeimLesen flag keeps the backed setters from
' writing values back while the constructor assigns them. After construction, setting a backed
' property stores it at once. The rest builds display lists from enums and tables for combo boxes,
' computes VAT factors from Globals, and passes calls to the TSE client and the registry.
Imports System.Reflection
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

''' <summary>
''' The settings of the register. Values for the whole company are rows of the settings table
''' Vorgaben (Feldname "Kasse_" and the property name, or the name alone where it starts with
''' Kasse); values of this workstation (terminal, display, cash drawer) come from the registry
''' section Kasse. Every new instance reads them again. The choices of the settings window and the
''' last report filters are written back when they are set; the others are edited in the table.
''' </summary>
Public Class Vorgabewerte

#Region "Enums"
    ''' <summary>KassenBelege/KassenZahlungen.ZahlungsArt. The lists of the screens are in this order: item n+1 is value n.</summary>
    Public Enum eZahlungsArten
        ''' <summary>
        ''' Alle is the result of GetZahlungsArtFromAnzeige when a name does not match, and the list
        ''' filters drop it through z &gt;= 0.
        ''' </summary>
        Alle = -1
        Bar = 0
        Lastschrift = 1
        Kreditkarte = 2
        ''' <summary>
        ''' Kreditkarte and Kredit share the value 2, and Lieferschein and Lieferung share 8. Which
        ''' of two equal names Enum.ToString returns is not fixed, so the list text for such a value
        ''' may be either name.
        ''' </summary>
        Kredit = 2
        EC = 3
        Maestro = 4
        Gutschein = 5
        Büchercheck = 6
        Rechnung = 7
        Lieferschein = 8
        Lieferung = 8
        GirocardChip = 9
        Geldkarte = 10
        Inkasso_Bar = 11
    End Enum

    ''' <summary>KassenVorgänge.MWSt: 0 none, 1 full rate, 2 reduced rate. The screens name the rates in several ways.</summary>
    Public Enum eMwsSatz
        ''' <summary>
        ''' With VK2FeldSetzen, Unbekannt becomes the code "-1", which MwstFaktor treats as no rate.
        ''' </summary>
        Unbekannt = -1
        Satz0 = 0
        Null = 0
        KeinSatz = 0
        Keine_Mehrwertsteuer = 0
        ohnwemwst = 0
        Satz1 = 1
        Voll = 1
        Mws_Voll = 1
        Mehrwertsteuersatz_Voller = 1
        Satz2 = 2
        Halb = 2
        Mws_Erm = 2
        Mehrwertsteuersatz_Halber = 2
    End Enum

    ''' <summary>The periods of the date filters (the combo index is the value).</summary>
    Public Enum eZeitraum
        ''' <summary>
        ''' GetDatumsBereicheCollection lists all six values in this order, so combo index n is
        ''' value n.
        ''' </summary>
        Heute = 0
        Eingabe = 1
        Tag_Heute = 2
        HeuteRückwärts = 3
        Monat_Letzter = 4
        ZeitAll = 5
    End Enum

    ''' <summary>
    ''' zwischen and eVO_Zwischen both have the value 7, so GetVergleichOperatorCollection uses
    ''' Distinct and lists nine entries, 0 to 8.
    ''' </summary>
    Public Enum eVergleichsOperatoren
        undefiniert = 0
        gleich = 1
        kleiner = 2
        kleiner_gleich = 3
        größer = 4
        größer_gleich = 5
        ungleich = 6
        zwischen = 7
        eVO_Zwischen = 7
        eVO_Enthält = 8
    End Enum

    Public Enum eBelegArt
        Keine = 0
        Quittung = 1
        A4 = 2
        A5 = 3
    End Enum

    Public Enum eGeldEingabeArt
        Keine = 0
        Geldschein = 1
        ZahlenFeld = 2
    End Enum

    ''' <summary>Adressen.BonAusgabe: 1 e-mail, 2 SMS.</summary>
    Public Enum BonAusgabeArtKunde
        Null = 0
    End Enum
#End Region

    ''' <summary>
    ''' This is shared, so all instances, and callers that reach Vorgabewerte.SqlConnector directly,
    ''' use one connector. The constructor's reflection loop asks only for instance properties, so
    ''' it never touches this one.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector

    ''' <summary>Values stored per workstation in the registry section Kasse.</summary>
    Private Shared ReadOnly Arbeitsplatz As String() = {"TerminalNummer", "TerminalNrÄndernMöglich", "DisplayAn", "DisplayTyp", "DisplayText",
        "DisplayWaitMilliseconds", "SchubladeAn", "KasseschubladeFreigabePfad", "KasseÖffnenAufruf", "TextGroesse", "Kasse_SeitenLeisteAutoGroesse"}
    ''' <summary>
    ''' This flag is True only while the constructor assigns values. While it is set, Speichern
    ''' returns at once, so loading does not write every value back.
    ''' </summary>
    Private BeimLesen As Boolean

#Region "Werte"
    ''' <summary>
    ''' These are plain auto-properties. The constructor fills them, but a later assignment changes
    ''' only this instance and is not stored anywhere.
    ''' </summary>
    Public Property AbNegativemPreisKundeErzwingen As Boolean
    Public Property AbholscheinFürJedenArtikel As Boolean
    Public Property AbholscheinScannen_MengeImmerEins As Boolean
    Public Property AbschlussOhneAbschöpfung As Boolean
    Public Property Abschluss_ZweiteSeiteDrucken As Boolean
    ''' <summary>
    ''' An initializer like this one is the value kept when nothing is stored, or when the stored
    ''' text is empty or cannot be converted.
    ''' </summary>
    Public Property AdrGrenzBetrag As Double = 150
    Public Property AdressePrüfenNichtAnzeigen As Boolean
    Public Property AnzahlungBonText As String = "Anzahlung"
    Public Property ArbeitenOhneAbholschein As Boolean
    Public Property ArtikelSchnellAnzeigen As Boolean = True
    Public Property ArtikelSchnellListeNurAktuelleKasse As Boolean
    Public Property AutoStorno As Boolean
    Public Property BeiZahlungAuf As Boolean = True
    Public Property BelegSummenExportieren As Boolean
    Public Property BelegSummenExportieren_Pfad As String = ""
    Public Property BelegSummenLetzteBelegAnzeigen As Boolean
    Public Property BestandAnzeigeRot_AbBestand As Double
    Public Property BonDruckNachEC As Boolean
    Public Property BonIstPflicht As Boolean
    Public Property Bon_Email_Enabled As Boolean
    Public Property Bon_SMS_Enabled As Boolean
    Public Property ConnectionStringDb2 As String = ""
    Public Property DigitalerBon As Boolean
    ''' <summary>
    ''' DisplayAn, DisplayTyp, DisplayText and DisplayWaitMilliseconds are named in Arbeitsplatz, so
    ''' they are read from this workstation's registry section, not from the table.
    ''' </summary>
    Public Property DisplayAn As String = ""
    Public Property DisplayText As Boolean
    Public Property DisplayTyp As Integer
    Public Property DisplayWaitMilliseconds As Integer = 100
    Public Property EasyZVT_CheckKartentyp As Boolean
    Public Property EasyZVT_Installiert As Boolean
    Public Property EasyZVT_Konf_KasseDruck As Boolean
    Public Property EasyZVT_OhneWarten As Boolean
    Public Property ElektronischeUmsätzeNachMWST As Boolean
    Public Property F12_NettoBerechnungAktiviert As Boolean
    Public Property GS_Bez_BeiAnlageAendern As Boolean
    Public Property GS_Bez_InPositionÜbernehmen As Boolean
    Public Property GutscheinAuszahlungsGrenze As Double
    Public Property GutscheinDatenNichtInFormLaden As Boolean
    Public Property GutscheinNichtSofortÜbernehmen As Boolean
    Public Property Hintergrund_Tabelle As String = "White"
    Public Property Hintergrund_Tabelle_NotSelected As String = "White"
    Public Property Hintergrund_Tabelle_Selected As String = "LightBlue"
    Public Property InitialienBeiNeuemVorgangLeer As Boolean
    Public Property Is_Dalberel_Kasse As Boolean
    Public Property Kasse99Aktiv As Boolean
    Public Property Kasse99_BeiAbschluss_AuswertungenNichtStarten As Boolean
    Public Property KasseStatistikAnzeigen As Boolean
    Public Property Kasse_ArtikelVorschau_Anzeigen As Boolean
    Public Property Kasse_BonMitLangText As Boolean
    Public Property Kasse_Gutschein_StandardBetrag As Double
    ''' <summary>
    ''' Because the name already starts with Kasse, Feldname uses it unchanged as the table key. It
    ''' does not become Kasse_Kasse_KalkulationsArt.
    ''' </summary>
    Public Property Kasse_KalkulationsArt As String = "L"
    Public Property Kasse_MultiVorgabe As Double = 2
    ''' <summary>
    ''' VK2FeldSetzen reads this value from the module's shared instance.
    ''' </summary>
    Public Property Kasse_PlusMwst As Boolean
    Public Property Kasse_QuittungsText As String = ""
    Public Property Kasse_SeitenLeisteAutoGroesse As Boolean
    Public Property KassenSichV_TssID As String = ""
    Public Property KasseschubladeFreigabePfad As String = ""
    Public Property KasseÖffnenAufruf As String = ""
    Public Property Kassierer As Integer
    Public Property Kopie As Boolean
    Public Property KundenKartenNummerPrefix As String = ""
    Public Property LagerbestandZeigen As Boolean = True
    Public Property Lieferschein_MitPositionswahl As Boolean
    Public Property MitArbeiterSchalterAnzeigen As Boolean
    Public Property MitInitialien As Boolean
    Public Property MwstGutschein As Short
    Public Property NeuerGSBeiRest As Boolean = True
    Public Property NeuerPreisOhneOrgPreisAngabe As Boolean
    Public Property NurAngelegteArtikel As Boolean
    Public Property OriginalBeiStorno As Boolean
    Public Property PlausiCheckAn As Boolean
    Public Property ProtokollAn As Boolean
    Public Property QuittungKopieBeiTele As Boolean
    Public Property RechnungSchreiben_HierVerbieten As Boolean
    Public Property ResNameSpeichern As Boolean
    Public Property SchubladeAn As String = ""
    Public Property SchubladeÖffnenNurBeiBarZahlung As Boolean
    Public Property SofortNeuerBeleg As Boolean
    Public Property StaffelRabattAktiv As Boolean
    Public Property StornoMitBelegMuss As Boolean
    Public Property TerminalNrÄndernMöglich As Boolean
    ''' <summary>
    ''' TerminalNummer is read from the registry. Without a stored value each workstation starts as
    ''' terminal 1.
    ''' </summary>
    Public Property TerminalNummer As Integer = 1
    Public Property TestModus_CollapsedNotHidden As Boolean
    Public Property TestModus_OhneArtikelDetails As Boolean
    Public Property TestModus_OhneSchnelleZugriffLeiste As Boolean
    Public Property TextGroesse_Kleiner As Double = 12
    Public Property TextGroesse_Menü As Double = 14
    Public Property TextGroesse_Positionen As Double = 16
    Public Property TextGroesse_Positionen_MinusZwei As Double = 14
    Public Property TextGroesse_Positionen_Selected As Double = 18
    Public Property TextGroesse_Suchen As Double = 16
    Public Property VKPreisEingabe_Gross As Boolean
    Public Property VorgangMitEnterStarten As Boolean
    Public Property WarnungBeiArtikelNichtGefunden As Boolean = True
    ''' <summary>
    ''' These three flags decide which card payments GetZahlungsArtCollection_Kassieren offers after
    ''' cash.
    ''' </summary>
    Public Property Zahlung_EC_Zugelassen As Boolean = True
    Public Property Zahlung_Kredit_Zugelassen As Boolean = True
    Public Property Zahlung_Maestro_Zugelassen As Boolean = True
    Public Property ZeilenHöhe_Anzahlung As Double = 30
    Public Property ZeilenHöhe_ArtikelSuche As Double = 30
    Public Property ZeilenHöhe_FakturaVorgangSuchen As Double = 30
    Public Property ZeilenHöhe_Gutscheine As Double = 30
    Public Property ZeilenHöhe_ParkBelge As Double = 30
    Public Property ZeilenHöhe_Reservierung As Double = 30
    Public Property ZeilenHöhe_SchnellAuswahl As Double = 30
    Public Property telnoren_aktiv As Boolean
    Public Property telnoren_ISBNPräfix As String = ""
    Public Property telnoren_KundenRabatt As Double
    Public Property telnoren_StartKundenNr As String = ""
#End Region

#Region "Laufzeit"
    ''' <summary>Failed TSE calls since the start; the register warns when they pile up.</summary>
    Public Property KassenSichV_ErrorCounter As Integer
    ''' <summary>
    ''' These are public writable Booleans, so the constructor also looks them up under keys such as
    ''' Kasse_GoBD_Daten_Reorg_Wurde_gestartet. The same holds for KassenSichV_ErrorCounter.
    ''' </summary>
    Public Property GoBD_Daten_Reorg_Wurde_gestartet As Boolean
    Public Property GoBD_Daten_Reorg_Fix_Wurde_gestartet As Boolean
    ''' <summary>
    ''' Properties of type Object fail the type test in the constructor, so stored values never set
    ''' them.
    ''' </summary>
    Public Property objAbschlussFenster As Object
    Public Property objKassenFenster As Object
#End Region

#Region "Gespeicherte Werte"
    ''' <summary>
    ''' Each field's initializer is its default. The constructor sets these fields through the
    ''' public setters while BeimLesen is True.
    ''' </summary>
    Private m_KassenSichV_Aktiv As Boolean
    Private m_DefaultBeleg As eBelegArt = eBelegArt.Quittung
    Private m_DefaultDruckArt As eBelegArt = eBelegArt.Quittung
    Private m_DefaultZahlart As eZahlungsArten = eZahlungsArten.Bar
    Private m_KassierenEingabeArt As eGeldEingabeArt = eGeldEingabeArt.Keine
    Private m_AusparkenÜberKassenHinweg As Boolean
    Private m_ArtikelSchnellAnzeigen_Volltext As Boolean
    Private m_VolltextSuche_SuchFeld As String = ""
    Private m_TextGroesse As Double = 16
    Private m_FinanzBericht_Zeitraum_Vorgabe As Integer
    Private m_FinanzBericht_VonTerminal_Vorgabe As Integer = 1
    Private m_FinanzBericht_BisTerminal_Vorgabe As Integer = 99
    Private m_Abschluss_Berechnung_Woche_Gesamt As Boolean
    Private m_Abschluss_Berechnung_Monat_Gesamt As Boolean
    Private m_Abschluss_Berechnung_Jahr_Gesamt As Boolean

    ''' <summary>
    ''' Every Set stores the value immediately. For example, KassenSichV_Aktiv is written to the
    ''' table key Kasse_KassenSichV_Aktiv.
    ''' </summary>
    Public Property KassenSichV_Aktiv As Boolean
        Get
            Return m_KassenSichV_Aktiv
        End Get
        Set(value As Boolean)
            m_KassenSichV_Aktiv = value : Speichern("KassenSichV_Aktiv", value)
        End Set
    End Property
    Public Property DefaultBeleg As eBelegArt
        Get
            Return m_DefaultBeleg
        End Get
        Set(value As eBelegArt)
            m_DefaultBeleg = value : Speichern("DefaultBeleg", value)
        End Set
    End Property
    Public Property DefaultDruckArt As eBelegArt
        Get
            Return m_DefaultDruckArt
        End Get
        Set(value As eBelegArt)
            m_DefaultDruckArt = value : Speichern("DefaultDruckArt", value)
        End Set
    End Property
    Public Property DefaultZahlart As eZahlungsArten
        Get
            Return m_DefaultZahlart
        End Get
        Set(value As eZahlungsArten)
            m_DefaultZahlart = value : Speichern("DefaultZahlart", value)
        End Set
    End Property
    Public Property KassierenEingabeArt As eGeldEingabeArt
        Get
            Return m_KassierenEingabeArt
        End Get
        Set(value As eGeldEingabeArt)
            m_KassierenEingabeArt = value : Speichern("KassierenEingabeArt", value)
        End Set
    End Property
    Public Property AusparkenÜberKassenHinweg As Boolean
        Get
            Return m_AusparkenÜberKassenHinweg
        End Get
        Set(value As Boolean)
            m_AusparkenÜberKassenHinweg = value : Speichern("AusparkenÜberKassenHinweg", value)
        End Set
    End Property
    Public Property ArtikelSchnellAnzeigen_Volltext As Boolean
        Get
            Return m_ArtikelSchnellAnzeigen_Volltext
        End Get
        Set(value As Boolean)
            m_ArtikelSchnellAnzeigen_Volltext = value : Speichern("ArtikelSchnellAnzeigen_Volltext", value)
        End Set
    End Property
    Public Property VolltextSuche_SuchFeld As String
        Get
            Return m_VolltextSuche_SuchFeld
        End Get
        Set(value As String)
            m_VolltextSuche_SuchFeld = value : Speichern("VolltextSuche_SuchFeld", value)
        End Set
    End Property
    ''' <summary>
    ''' TextGroesse is named in Arbeitsplatz, so both Speichern and the constructor keep it in the
    ''' registry per workstation. A value of 16.5 is stored as "16.5".
    ''' </summary>
    Public Property TextGroesse As Double
        Get
            Return m_TextGroesse
        End Get
        Set(value As Double)
            m_TextGroesse = value : Speichern("TextGroesse", value)
        End Set
    End Property
    Public Property FinanzBericht_Zeitraum_Vorgabe As Integer
        Get
            Return m_FinanzBericht_Zeitraum_Vorgabe
        End Get
        Set(value As Integer)
            m_FinanzBericht_Zeitraum_Vorgabe = value : Speichern("FinanzBericht_Zeitraum_Vorgabe", value)
        End Set
    End Property
    Public Property FinanzBericht_VonTerminal_Vorgabe As Integer
        Get
            Return m_FinanzBericht_VonTerminal_Vorgabe
        End Get
        Set(value As Integer)
            m_FinanzBericht_VonTerminal_Vorgabe = value : Speichern("FinanzBericht_VonTerminal_Vorgabe", value)
        End Set
    End Property
    Public Property FinanzBericht_BisTerminal_Vorgabe As Integer
        Get
            Return m_FinanzBericht_BisTerminal_Vorgabe
        End Get
        Set(value As Integer)
            m_FinanzBericht_BisTerminal_Vorgabe = value : Speichern("FinanzBericht_BisTerminal_Vorgabe", value)
        End Set
    End Property
    Public Property Abschluss_Berechnung_Woche_Gesamt As Boolean
        Get
            Return m_Abschluss_Berechnung_Woche_Gesamt
        End Get
        Set(value As Boolean)
            m_Abschluss_Berechnung_Woche_Gesamt = value : Speichern("Abschluss_Berechnung_Woche_Gesamt", value)
        End Set
    End Property
    Public Property Abschluss_Berechnung_Monat_Gesamt As Boolean
        Get
            Return m_Abschluss_Berechnung_Monat_Gesamt
        End Get
        Set(value As Boolean)
            m_Abschluss_Berechnung_Monat_Gesamt = value : Speichern("Abschluss_Berechnung_Monat_Gesamt", value)
        End Set
    End Property
    Public Property Abschluss_Berechnung_Jahr_Gesamt As Boolean
        Get
            Return m_Abschluss_Berechnung_Jahr_Gesamt
        End Get
        Set(value As Boolean)
            m_Abschluss_Berechnung_Jahr_Gesamt = value : Speichern("Abschluss_Berechnung_Jahr_Gesamt", value)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The comparison ignores case. For example, "DefaultBeleg" becomes "Kasse_DefaultBeleg", while
    ''' "KasseÖffnenAufruf" and "Kasse99Aktiv" stay unchanged. Every key produced therefore starts
    ''' with Kasse, which the constructor's LIKE 'Kasse%' query relies on.
    ''' </summary>
    Private Shared Function Feldname(Name As String) As String
        Return If(Name.StartsWith("Kasse", StringComparison.OrdinalIgnoreCase), Name, "Kasse_" & Name)
    End Function

    ''' <summary>Writes one value to the registry (workstation values) or the settings table; nothing while the values are read.</summary>
    Private Sub Speichern(Name As String, Value As Object)
        If BeimLesen Then Exit Sub
        ' An enum is stored as its number, so DefaultZahlart = EC gives "3". Other values use
        ' invariant culture, so 16.5 gives "16.5" and a Boolean gives "True" or "False".
        Dim wert As String = If(TypeOf Value Is [Enum], CInt(Value).ToString, System.Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture))
        ' The registry is chosen only when the name matches an entry of Arbeitsplatz exactly, the
        ' same test the constructor uses when reading.
        If Array.IndexOf(Arbeitsplatz, Name) >= 0 Then
            RegistryStr.SaveSetting(RegistrySection.Kasse, Name, wert)
        Else
            VorgabeStr.SaveVorgabewert(Feldname(Name), wert)
        End If
    End Sub

    ''' <summary>Reads every stored value into the property of the same name; what is not stored keeps its default.</summary>
    Public Sub New()
        ' Keys are matched without regard to case. If two rows differ only in case, the later row
        ' overwrites the earlier one.
        Dim werte As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ' If the table cannot be read, the error is logged and the dictionary stays empty.
        ' Table-backed properties then keep their defaults, but registry values are still read.
        Try
            For Each r As DataRow In SqlConnector.GetData("SELECT Feldname, Wert FROM Vorgaben WHERE Feldname LIKE 'Kasse%'").Rows
                werte(UtilString.NZ(r("Feldname"))) = UtilString.NZ(r("Wert"))
            Next
        Catch ex As Exception
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kassenvorgaben nicht gelesen: " & ex.Message)
        End Try
        BeimLesen = True
        ' Only public instance properties are visited, so the shared SqlConnector is skipped.
        For Each p As PropertyInfo In GetType(Vorgabewerte).GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            Dim t As Type = p.PropertyType
            ' This keeps Boolean, the numeric types, enums and String. Object-typed and read-only
            ' properties are passed over.
            If Not p.CanWrite OrElse Not (t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String)) Then Continue For
            Dim wert As String = Nothing
            If Array.IndexOf(Arbeitsplatz, p.Name) >= 0 Then
                wert = RegistryStr.GetSetting(RegistrySection.Kasse, p.Name)
            Else
                ' When the key is missing, TryGetValue sets wert to Nothing, so the next check
                ' keeps the default.
                werte.TryGetValue(Feldname(p.Name), wert)
            End If
            ' A stored empty text is treated like a missing one. It therefore cannot replace a
            ' non-empty default such as "Anzahlung" with an empty string.
            If String.IsNullOrEmpty(wert) Then Continue For
            Try
                If t Is GetType(Boolean) Then
                    p.SetValue(Me, UtilBool.NZ(wert))
                ElseIf t Is GetType(String) Then
                    p.SetValue(Me, wert)
                ElseIf t.IsEnum Then
                    ' Val reads the leading number, so "3" gives EC, and text without a leading
                    ' digit gives 0, which is Bar for payment types.
                    p.SetValue(Me, [Enum].ToObject(t, CInt(Val(wert))))
                Else
                    ' The comma is replaced first, so "16,5" is read as 16.5. Val stops at the
                    ' first non-numeric character, so "12px" gives 12. ChangeType to Integer
                    ' rounds half to even, so 2.5 becomes 2. A number out of range for the target
                    ' type, such as 70000 for a Short, throws and is caught below.
                    p.SetValue(Me, System.Convert.ChangeType(Val(wert.Replace(",", ".")), t))
                End If
            Catch ex As Exception
                ProgLog.Anlegen(ProgLog.EvrovanModul.Kasse, "Kassenvorgabe " & p.Name & " ungültig: " & wert)
            End Try
        Next
        ' From here on, assigning a backed property writes it through Speichern.
        BeimLesen = False
    End Sub

#Region "MwSt"
    ''' <summary>
    ''' The rate of the VAT code ("1"/"voll" full, "2"/"halb" reduced, else none) as a factor (0.19),
    ''' plus 1 for the sale price (1.19), times 100 for display (19). A deviating period of the
    ''' settings (Globals) counts.
    ''' </summary>
    Public Function GetMwstFaktor(Art As String, Optional MwStFaktorFürVKBerechnung As Boolean = False, Optional MwStFaktorFürAnzeige As Boolean = False) As Double
        ' A new Globals object is created on every call to supply the current full and reduced
        ' rates.
        Dim Glob As New Globals
        Return MwstFaktor(Art, Glob.MwstVollSatz, Glob.MwstHalbSatz, MwStFaktorFürVKBerechnung, MwStFaktorFürAnzeige)
    End Function

    ''' <summary>As GetMwstFaktor, with the regular rates whatever deviating period is set.</summary>
    Public Function GetMwstFaktor_NotTemp(Art As String, Optional MwStFaktorFürVKBerechnung As Boolean = False, Optional MwStFaktorFürAnzeige As Boolean = False) As Double
        Dim Glob As New Globals
        Return MwstFaktor(Art, Glob.MwstVollSatz_Normal, Glob.MwstHalbSatz_Normal, MwStFaktorFürVKBerechnung, MwStFaktorFürAnzeige)
    End Function

    Private Shared Function MwstFaktor(Art As String, Voll As Double, Halb As Double, VK As Boolean, Anzeige As Boolean) As Double
        Dim MwSt As Double
        ' The code is trimmed and lowercased, so " Voll " and "1" give the same result. Any other
        ' code, including "0" and "-1", leaves MwSt at 0.
        Select Case LCase(Trim(UtilString.NZ(Art)))
            Case "voll", "1" : MwSt = Voll / 100
            Case "halb", "2" : MwSt = Halb / 100
        End Select
        ' The +1 is applied before the ×100. With a full rate of 19, code "1" gives 0.19, 1.19
        ' with VK, 19 with Anzeige only, and 119 with both.
        If VK Then MwSt = MwSt + 1
        If Anzeige Then MwSt = MwSt * 100
        Return MwSt
    End Function

    ''' <summary>The second price of a line: the price as given, plus VAT where the register takes net prices (Kasse_PlusMwst).</summary>
    Public Shared Function VK2FeldSetzen(VK As Double, MwstSatz As eMwsSatz) As Double
        ' Because this is shared, it reads the module's instance from globalVorgaben, not the
        ' caller's. Example: VK 10, Satz1, full rate 19 gives 10 × 1.19 = 11.9. Math.Round then
        ' uses its default round-half-to-even at two decimals.
        If globalVorgaben.Kasse_PlusMwst Then VK = VK * globalVorgaben.GetMwstFaktor(CInt(MwstSatz).ToString, True)
        Return Math.Round(VK, 2)
    End Function
#End Region

#Region "Listen"
    ''' <summary>
    ''' Underscores become spaces, so Inkasso_Bar is listed as "Inkasso Bar";
    ''' GetZahlungsArtFromAnzeige reverses this. VB's Collection is 1-based, which is why item n+1
    ''' is value n in the value-ordered lists.
    ''' </summary>
    Private Shared Function Namen(Of T)(Werte As IEnumerable(Of T)) As Collection
        Dim Ret As New Collection
        For Each w In Werte
            Ret.Add(w.ToString.Replace("_", " "))
        Next
        Return Ret
    End Function

    ''' <summary>All payment types from Bar on, in value order (item n+1 is value n).</summary>
    Public Function GetZahlungsArtCollection_Tabelle() As Collection
        ' Distinct removes the second copy of the duplicated values 2 and 8 that GetValues
        ' returns. That leaves the twelve values 0 to 11 with no gaps, so the list position
        ' matches the value.
        Return Namen([Enum].GetValues(GetType(eZahlungsArten)).Cast(Of eZahlungsArten).Where(Function(z) z >= 0).Distinct)
    End Function

    ''' <summary>As the table, up to the vouchers: no book cheques, invoices or delivery notes.</summary>
    Public Function GetZahlungsArtCollection_OhneFaktura_OhneBüScheck() As Collection
        ' The filter keeps the values 0 to 5, that is Bar through Gutschein.
        Return Namen([Enum].GetValues(GetType(eZahlungsArten)).Cast(Of eZahlungsArten).Where(Function(z) z >= 0 AndAlso z < eZahlungsArten.Büchercheck).Distinct)
    End Function

    ''' <summary>Cash and the card payments, in value order.</summary>
    Public Function GetZahlungsArtCollection_BarundElektro() As Collection
        Return Namen({eZahlungsArten.Bar, eZahlungsArten.Lastschrift, eZahlungsArten.Kreditkarte, eZahlungsArten.EC, eZahlungsArten.Maestro})
    End Function

    ''' <summary>The payment types offered at the till: cash and the card payments the settings allow.</summary>
    Public Function GetZahlungsArtCollection_Kassieren() As Collection
        ' The order here is Bar, EC, Kreditkarte, Maestro, not value order, and entries may be
        ' missing. So a list position is not the payment value, and callers map a selection back
        ' with GetZahlungsArtFromAnzeige.
        Dim Arten As New List(Of eZahlungsArten) From {eZahlungsArten.Bar}
        If Zahlung_EC_Zugelassen Then Arten.Add(eZahlungsArten.EC)
        If Zahlung_Kredit_Zugelassen Then Arten.Add(eZahlungsArten.Kreditkarte)
        If Zahlung_Maestro_Zugelassen Then Arten.Add(eZahlungsArten.Maestro)
        Return Namen(Arten)
    End Function

    ''' <summary>The payment type of a list entry (its name); -1 (Alle) when there is none.</summary>
    Public Function GetZahlungsArtFromAnzeige(Anzeige As String) As Integer
        Dim z As eZahlungsArten
        ' Parsing ignores case. Enum.TryParse also accepts numeric text, so "3" returns EC, and a
        ' number with no named member, such as "99", is returned as 99.
        If [Enum].TryParse(UtilString.NZ(Anzeige).Replace(" ", "_"), True, z) Then Return z
        Return eZahlungsArten.Alle
    End Function

    Public Function GetVergleichOperatorCollection() As Collection
        Return Namen([Enum].GetValues(GetType(eVergleichsOperatoren)).Cast(Of eVergleichsOperatoren).Distinct)
    End Function

    Public Function GetDatumsBereicheCollection() As Collection
        Return Namen([Enum].GetValues(GetType(eZeitraum)).Cast(Of eZeitraum))
    End Function

    ''' <summary>The fields of a receipt a list can be narrowed by.</summary>
    Public Function GetAbschlussFelderCollection() As Collection
        Return Namen({"BelegNr", "KassenNr", "Datum", "Betrag", "ZahlungsArt", "KassiererNummer", "AdrNummer"})
    End Function

    Public Function GetAbschlussBemerkungenCollection() As Collection
        Dim Ret As New Collection
        For Each r As DataRow In SqlConnector.GetData("SELECT Text FROM Kasse_AbschlussBemerkung ORDER BY Text").Rows
            Ret.Add(UtilString.NZ(r("Text")))
        Next
        Return Ret
    End Function

    Public Function GetKassenCollection() As Collection
        Dim Ret As New Collection
        For Each r As DataRow In SqlConnector.GetData("SELECT KassenNr, KassenName, AnfangsBestand FROM Kassen ORDER BY KassenNr").Rows
            Ret.Add(New Kassen_Struct_cbo With {.KassenNr = UtilInt.NZ(r("KassenNr")), .KassenName = UtilString.NZ(r("KassenName")), .AnfangsBestand = UtilDouble.NZ(r("AnfangsBestand"))})
        Next
        Return Ret
    End Function

    ''' <summary>The staff (addresses of group 4), with a first "Bitte wählen" entry of number 0.</summary>
    Public Function GetPersonalCollection() As Collection
        Dim Ret As New Collection
        ' ORDER BY applies to the whole UNION, so the placeholder 0 comes first only while every
        ' staff number is above 0.
        For Each r As DataRow In SqlConnector.GetData("SELECT 0 AS Nummer, 'Bitte wählen' AS Suchname UNION ALL SELECT Nummer, Suchname FROM Adressen WHERE Gruppe=4 ORDER BY Nummer").Rows
            Ret.Add(New Personal_Struct_cbo With {.Nummer = UtilInt.NZ(r("Nummer")), .SuchName = UtilString.NZ(r("Suchname"))})
        Next
        Return Ret
    End Function

    Public Function GetTitelCollection() As Collection
        Dim Ret As New Collection
        For Each r As DataRow In SqlConnector.GetData("SELECT DISTINCT Titel FROM Adressen WHERE Titel IS NOT NULL AND Titel <> '' ORDER BY Titel").Rows
            Ret.Add(UtilString.NZ(r("Titel")))
        Next
        Return Ret
    End Function

    ''' <summary>The customer displays the register drives (DisplayTyp is the index).</summary>
    Public Function GetDisplayCollection() As Collection
        ' GetNames returns each name once, in value order, with underscores shown as spaces.
        Return Namen([Enum].GetNames(GetType(Belletra.POS.SerialPortClient.KassenDisplayConfig)))
    End Function

    Public Function getInstalledPrinters() As Collection
        Dim Ret As New Collection
        For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Ret.Add(p)
        Next
        Return Ret
    End Function

    ''' <summary>The window state of the closing screen on this workstation.</summary>
    Public Function GetFensterGroesse_Abschluss() As String
        ' Without a stored value the closing screen opens as "Maximized".
        Return RegistryStr.GetSetting(RegistrySection.Kasse, "FensterGroesse_Abschluss", "Maximized")
    End Function

    ''' <summary>Takes the register's TSE (KassenSichV_TssID) out of service at the signing service; False when that fails.</summary>
    Public Function DeactivateTss(Grund As String) As Boolean
        Return Belletra.POS.KassenSichV.getClient().DisableTss(KassenSichV_TssID, Grund)
    End Function

    ''' <summary>The initials of a cashier (the start key of the staff member).</summary>
    Public Sub Get_KassiererDaten(ByRef PersonalNr As Integer, ByRef Initialien As String)
        ' Only Initialien is assigned here. PersonalNr is passed ByRef but left unchanged.
        Initialien = New Kasse_StartTastenTableAdapters.Kasse_StartTastenTableAdapter().GetInitialienNy_Personal(PersonalNr)
    End Sub
#End Region

End Class
