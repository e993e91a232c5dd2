' Models a cash-register receipt (clsKassenBeleg) and its line items (clsKassePosition). The
' receipt owns a list of positions. Each added position gets a running number from the current
' list length. The total is not stored but recomputed on every read from each position's price
' times quantity. Saving, parking and reading the highest receipt number go through the clsKasseDB
' handed to the receipt's constructor. A position is either built empty and filled through its
' properties, or converted from an article, taking the article's first original price.
Option Explicit On
Option Strict On
Imports System.Data.SQLite

''' <summary>
''' Klasse für Kassenbelege die gespeichert werden.
'''Ein Beleg ist analog einem Einkauf zu betrachten. D.H. es kann mehrere Artikel(Postition) beinhalten und ist nur im Privatverkauf das was geparkt wird.
'''Ist kein Kundendatensatz hinterlegt, so ist der AdrNummer =0
'''Sobald eine Adressnummer vorliegt, kann ein Kundendatensatz geladen werden.
'''Diese Klasse kann mit dem Speicher synchronisiert werden.
''' </summary>
Public Class clsKassenBeleg

    ''' <summary>
    ''' Set only by the constructor. Save, Einparken and getVorgangNummer all call through it, so it
    ''' must not be Nothing when any of them runs.
    ''' </summary>
    Private objDB As clsKasseDB

#Region "Felder"
    Private m_isFromDB As Boolean = False

    ''' <summary>
    ''' Defaults to 1, the same default each clsKassePosition uses for its own KassenNr.
    ''' </summary>
    Private m_KassenNr As Integer = 1
    ''' <summary>
    ''' A Long here, while clsKassePosition.BelegNr is an Integer. Under Option Strict On, copying
    ''' this value into a position needs an explicit conversion, which overflows above
    ''' Integer.MaxValue.
    ''' </summary>
    Private m_BelegNr As Long = 0
    Private m_KassiererNummer As Integer = 0
    Private m_Bemerkung As String = ""
    Private m_RechnungNr As String = ""

    ''' <summary>
    ''' Starts at 1, not 0, unlike AdrNummer.
    ''' </summary>
    Private m_AdrGruppe As Integer = 1

    ''' <summary>
    ''' Created with the object and exposed live through Positionen. setListPositionen can swap it
    ''' for another list.
    ''' </summary>
    Private m_KassePositionen As New List(Of clsKassePosition)

    Private m_AdrNummer As Integer = 0
    Private m_Kundensuchname As String = ""


    'Vergangene Zeit seit der letzten Zahlung bis zum Anmelden
    Private m_Zahungszeit As DateTime = Now
    ''' <summary>
    ''' Each of these Now initializers is evaluated separately at construction. Datum, Zahlungszeit,
    ''' LetzterAbgleich and Buchungsdatum can therefore differ by a few ticks until they are set
    ''' explicitly.
    ''' </summary>
    Private m_Datum As DateTime = Now
    Private m_Geparkt As Boolean = False
    Private m_Storniert As Boolean = False
    Private m_Storno As Boolean = False

    ''' <summary>
    ''' No member of this class reads either discount. Gesamtpreis sums the positions without
    ''' applying them.
    ''' </summary>
    Private m_Nachlass_Proz As Double = 0
    Private m_Nachlass_EUR As Double = 0


    Private m_StornoBemerkung As String = ""
    Private m_Initialien As String = ""
    Private m_LetzterAbgleich As DateTime = Now
    Private m_Gebucht As Boolean = False
    Private m_Buchungsdatum As DateTime = Now

    ''' <summary>
    ''' The class does not derive any of these amounts from each other. A caller that records 20
    ''' handed over for 10 paid must set Rückgabebetrag to 10 itself.
    ''' </summary>
    Private m_ZahlungsBetrag As Double = 0
    Private m_ÜbergabeBetrag As Double = 0
    Private m_Rückgabebetrag As Double = 0
    Private m_Skonto As Double = 0

    ''' <summary>
    ''' Neither enum field has an initializer, so both start at the enum's underlying value 0 until
    ''' assigned.
    ''' </summary>
    Private m_Zahlungsart As KasseZahlart
    Private m_BelegArt As KasseBelegArt

    'Daten bei Lastschrift
    Private m_GiroKontoNr As String = ""
    ''' <summary>
    ''' Direct-debit data is held as plain strings with no format check. The account number with
    ''' bank code and the IBAN with BIC are kept side by side, and nothing here requires either pair
    ''' to be filled.
    ''' </summary>
    Private m_BLZ As String = ""
    Private m_Konto_Inhaber As String = ""
    Private m_Gesellschaft As String = ""
    Private m_IBAN As String = ""
    Private m_BIC As String = ""

#End Region

#Region "Eigenschaften"

    Public Property isFromDB As Boolean
        Get
            Return m_isFromDB
        End Get
        Set(value As Boolean)
            m_isFromDB = True
        End Set
    End Property


    ''' <summary>
    ''' Primary aus DB'mehr als max Wert prüfen.
    ''' und dann synchronisieren aus dem Damaligen DropDown.
    ''' I.d.R. 1 für Buchladen
    ''' </summary>
    Public Property KassenNr As Integer
        Get
            Return m_KassenNr
        End Get
        Set(value As Integer)
            m_KassenNr = value
        End Set
    End Property

    Public Property BelegNr As Long
        Get
            Return m_BelegNr
        End Get
        Set(value As Long)
            m_BelegNr = value
        End Set
    End Property


    Public Property KassiererNummer As Integer
        Get
            Return m_KassiererNummer
        End Get
        Set(value As Integer)
            m_KassiererNummer = value
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            Return m_Bemerkung
        End Get
        Set(value As String)
            m_Bemerkung = value
        End Set
    End Property

    Public Property RechnungNr As String
        Get
            Return m_RechnungNr
        End Get
        Set(value As String)
            m_RechnungNr = value
        End Set
    End Property


    Public Property AdrGruppe As Integer
        Get
            Return m_AdrGruppe
        End Get
        Set(value As Integer)
            m_AdrGruppe = value
        End Set
    End Property

    ''' <summary>
    ''' Array mit den zu bearbeitenden Artikeln.
    ''' Eigenschaft ist readonly und es können nur aktuell im Anzeigewagen befindliche Produckte bearbeitet werden.
    ''' => m_KassePosition.Add zum hinzufügen. wird als lfdnr automatisch festgelegt.
    ''' </summary>
    Public ReadOnly Property Positionen As List(Of clsKassePosition)
        Get
            ' Returns the list itself, not a copy. A caller that adds through this list directly
            ' skips addPosition, so LfdNr is not assigned.
            Return m_KassePositionen
        End Get
    End Property

    Public ReadOnly Property Gesamtpreis As Double
        Get
            ' Sums Gesamt, which is VK times Menge, over all positions. An empty list gives 0.
            ' Example: one position 12.50 x 2 and one 5.00 x 1 give 25.00 + 5.00 = 30.00. The
            ' result is an unrounded Double.
            Dim erg As Double = 0
            For i = 0 To Positionen.Count - 1
                erg = erg + Positionen.Item(i).Gesamt
            Next
            Return erg
        End Get
    End Property

    Public Property AdrNummer As Integer
        Get
            Return m_AdrNummer
        End Get
        Set(value As Integer)
            m_AdrNummer = value
        End Set
    End Property

    Public Property Kundensuchname As String
        Get
            Return m_Kundensuchname
        End Get
        Set(value As String)
            m_Kundensuchname = value
        End Set
    End Property

    Public Property Zahlungszeit As DateTime
        Get
            Return m_Zahungszeit
        End Get
        Set(value As DateTime)
            m_Zahungszeit = value
        End Set
    End Property

    Public Property Datum As DateTime
        Get
            Return m_Datum
        End Get
        Set(value As DateTime)
            m_Datum = value
        End Set
    End Property

    Public Property Geparkt As Boolean
        Get
            Return m_Geparkt
        End Get
        Set(value As Boolean)
            m_Geparkt = value
        End Set
    End Property

    Public Property Storniert As Boolean
        Get
            Return m_Storniert
        End Get
        Set(value As Boolean)
            m_Storniert = value
        End Set
    End Property

    Public Property Storno As Boolean
        Get
            Return m_Storno
        End Get
        Set(value As Boolean)
            m_Storno = value
        End Set
    End Property

    Public Property Nachlass_Proz As Double
        Get
            Return m_Nachlass_Proz
        End Get
        Set(value As Double)
            m_Nachlass_Proz = value
        End Set
    End Property

    Public Property Nachlass_EUR As Double
        Get
            Return m_Nachlass_EUR
        End Get
        Set(value As Double)
            m_Nachlass_EUR = value
        End Set
    End Property

    Public Property StornoBemerkung As String
        Get
            Return m_StornoBemerkung
        End Get
        Set(value As String)
            m_StornoBemerkung = value
        End Set
    End Property

    Public Property Initialien As String
        Get
            Return m_Initialien
        End Get
        Set(value As String)
            m_Initialien = value
        End Set
    End Property

    Public Property LetzterAbgleich As DateTime
        Get
            Return m_LetzterAbgleich
        End Get
        Set(value As DateTime)
            m_LetzterAbgleich = value
        End Set
    End Property

    Public Property Gebucht As Boolean
        Get
            Return m_Gebucht
        End Get
        Set(value As Boolean)
            m_Gebucht = value
        End Set
    End Property

    Public Property Buchungsdatum As DateTime
        Get
            Return m_Buchungsdatum
        End Get
        Set(value As DateTime)
            m_Buchungsdatum = value
        End Set
    End Property


    ''' <summary>
    ''' Wieviel wurde bezahlt (bei mehr Zahlungsarten z.B. die erste Zahlungsart)
    ''' </summary>
    Public Property ZahlungsBetrag As Double
        Get
            Return m_ZahlungsBetrag
        End Get
        Set(value As Double)
            m_ZahlungsBetrag = value
        End Set
    End Property

    ''' <summary>
    ''' Wieviel hat der Kunde zum bezahlen überreicht.
    ''' </summary>
    Public Property ÜbergabeBetrag As Double
        Get
            Return m_ÜbergabeBetrag
        End Get
        Set(value As Double)
            m_ÜbergabeBetrag = value
        End Set
    End Property

    ''' <summary>
    ''' Rückgabegeld, falls mal ein Kunde 20 € mehr als 10€ reicht.
    ''' Sind geschätzt eh nur 10% der Fälle.
    ''' </summary>
    Public Property Rückgabebetrag As Double
        Get
            Return m_Rückgabebetrag
        End Get
        Set(value As Double)
            m_Rückgabebetrag = value
        End Set
    End Property

    Public Property Skonto As Double
        Get
            Return m_Skonto
        End Get
        Set(value As Double)
            m_Skonto = value
        End Set
    End Property

    Public Property ZahlungsArt As KasseZahlart
        Get
            Return m_Zahlungsart
        End Get
        Set(value As KasseZahlart)
            m_Zahlungsart = value
        End Set
    End Property

    Public Property BelegArt As KasseBelegArt
        Get
            Return m_BelegArt
        End Get
        Set(value As KasseBelegArt)
            m_BelegArt = value
        End Set
    End Property

    Public Property GiroKontoNr As String
        Get
            Return m_GiroKontoNr
        End Get
        Set(value As String)
            m_GiroKontoNr = value
        End Set
    End Property

    Public Property BLZ As String
        Get
            Return m_BLZ
        End Get
        Set(value As String)
            m_BLZ = value
        End Set
    End Property

    Public Property Konto_Inhaber As String
        Get
            Return m_Konto_Inhaber
        End Get
        Set(value As String)
            m_Konto_Inhaber = value
        End Set
    End Property

    Public Property Gesellschaft As String
        Get
            Return m_Gesellschaft
        End Get
        Set(value As String)
            m_Gesellschaft = value
        End Set
    End Property

    Public Property IBAN As String
        Get
            Return m_IBAN
        End Get
        Set(value As String)
            m_IBAN = value
        End Set
    End Property

    Public Property BIC As String
        Get
            Return m_BIC
        End Get
        Set(value As String)
            m_BIC = value
        End Set
    End Property

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Only keeps the database reference. Positions, customer and payment data are all filled in
    ''' afterwards through properties or addPosition.
    ''' </summary>
    Public Sub New(ByRef DB As clsKasseDB)
        objDB = DB
    End Sub

    ''' <summary>
    ''' Sichert die Daten.
    ''' wenn PK > 0 dann update sonst neu.
    ''' </summary>
    Public Sub Save()
        ' Passes the whole receipt to the database object, including the current Positionen list.
        objDB.SaveKassenBeleg(Me)
    End Sub

    ''' <summary>
    ''' Parkt den aktuell geöffneten Beleg ein.
    ''' </summary>
    Public Sub Einparken()
        ' Delegates to the database object. The Geparkt flag is not changed here.
        objDB.Einparken(Me)
    End Sub

    ''' <summary>
    ''' Übernimmt das geladene und hinzugefügte Objekt.
    ''' Setzt die laufende Nummer.
    ''' </summary>
    Public Sub addPosition(ByVal objKassePosition As clsKassePosition)
        ' The running number is taken before the Add, so numbering is zero-based. The first
        ' position gets 0, the second 1, and so on.
        objKassePosition.LfdNr = getLaufendeNummer()
        Positionen.Add(objKassePosition)
    End Sub

    ''' <summary>
    ''' Setzt eine neue Liste von KassePositionen. Bsp beim Laden aus der Datenbank
    ''' </summary>
    Public Sub setListPositionen(ByVal lstPositionen As List(Of clsKassePosition))
        ' Adopts the given list as is, without copying. Later changes to that list show up in
        ' Positionen, Gesamtpreis and Save. If Nothing is passed, Gesamtpreis and addPosition
        ' throw on their next use.
        m_KassePositionen = lstPositionen
    End Sub

    ''' <summary>
    ''' Konvertiert das Artikelobjekt in das Sonst Objekt um.
    ''' </summary>
    Public Sub addPosition(ByVal objKassePosition As clsBaseArtikel)
        ' Builds the position through the article-converting constructor, then reuses the other
        ' overload so it also receives a running number.
        Dim Position As New clsKassePosition(objKassePosition)
        addPosition(Position)
    End Sub

    ''' <summary>
    ''' Array länge aus Sonst ermitteln.
    ''' </summary>
    ''' <remarks>Das wäre nur per Anwendung lösbar</remarks>
    Private Function getLaufendeNummer() As Integer
        ' The number is simply the current count. After a loaded list from setListPositionen with
        ' 3 entries, the next added position gets 3. If a middle entry was removed before adding,
        ' the new number can equal one still in use.
        Return Positionen.Count
    End Function

    ''' <summary>
    ''' Höchste Nr von DB übernehmen und 1 hochzählen
    ''' </summary>
    Private Function getVorgangNummer() As Long
        ' Asks the database for the highest BelegNr in the KassenBelege table over the Kasse
        ' connection. The single result row is read below.
        Dim tmp As DataTable = objDB.executeQueryDataTable("SELECT MAX(BelegNr) as BelegNr FROM KassenBelege", objDB.CONNECTION_KASSE)

        ' Converts the maximum through its text form and adds 1, so a stored maximum of 41 yields
        ' 42. When the table has no rows, MAX returns NULL, whose text is empty, and CLng then
        ' throws instead of yielding 1.
        Return CLng(tmp.Rows(0).Item("BelegNr").ToString) + 1
    End Function
#End Region

End Class

''' <summary>
''' Klasse um eine Kassenbelegposition abzubilden.
''' Diese Klasse kann mit dem Speicher synchronisiert werden.
''' </summary>
Public Class clsKassePosition

    ''' <summary>
    ''' The positions reuse the receipt's pattern: defaults set in the field initializers and plain
    ''' get/set properties.
    ''' </summary>
    Private m_isFromDB As Boolean = False

    Private m_KassenNr As Integer = 1
    ''' <summary>
    ''' An Integer, while the receipt's BelegNr is a Long.
    ''' </summary>
    Private m_BelegNr As Integer = 0
    ''' <summary>
    ''' Assigned by clsKassenBeleg.addPosition from the receipt's list length. It stays 0 for
    ''' positions added to the list directly.
    ''' </summary>
    Private m_LfdNr As Integer = 0
    Private m_ArtikelIdent As Integer = 0
    Private m_ISBN As String = ""
    Private m_ArtikelNr As String = ""
    Private m_Matchcode As String = ""
    Private m_Bezeichnung As String = ""
    ''' <summary>
    ''' No initializer, so Beschreibung starts as Nothing, unlike the other strings here that start
    ''' as "". The same applies to VorgangsArt.
    ''' </summary>
    Private m_Beschreibung As String
    Private m_Menge As Integer = 1
    Private m_VK As Double = 0
    Private m_Gesamt As Double = 0
    Private m_Datum As DateTime = Now
    ''' <summary>
    ''' New positions default to the Halb VAT type. The article constructor overwrites this with the
    ''' article's own type.
    ''' </summary>
    Private m_Mwst As TypMWSTArt = TypMWSTArt.Halb
    Private m_VorgangsArt As String
    ''' <summary>
    ''' Starts at 0 as a Double. Gesamt does not apply it.
    ''' </summary>
    Private m_Rabatt As Double
    Private m_Reservierungsnummer As String = ""
    ''' <summary>
    ''' Kept as an Integer value, separate from any voucher book, and defaults to 0.
    ''' </summary>
    Private m_GutscheinVonKasse As Integer = 0
    Private m_Gebucht As Boolean = False


#Region "Eigenschaften"

    Public Property isFromDB() As Boolean
        Get
            Return m_isFromDB
        End Get

        Set(ByVal value As Boolean)
            m_isFromDB = True
        End Set
    End Property

    Public Property KassenNr() As Integer
        Get
            Return m_KassenNr
        End Get
        Set(ByVal value As Integer)
            m_KassenNr = value
        End Set
    End Property

    Public Property BelegNr() As Integer
        Get
            Return m_BelegNr
        End Get
        Set(ByVal value As Integer)
            m_BelegNr = value
        End Set
    End Property

    Public Property LfdNr() As Integer
        Get
            Return m_LfdNr
        End Get
        Set(ByVal value As Integer)
            m_LfdNr = value
        End Set
    End Property

    Public Property ArtikelIdent() As Integer
        Get
            Return m_ArtikelIdent
        End Get
        Set(ByVal value As Integer)
            m_ArtikelIdent = value
        End Set
    End Property

    Public Property ISBN() As String
        Get
            Return m_ISBN
        End Get
        Set(ByVal value As String)
            m_ISBN = value
        End Set
    End Property

    Public Property ArtikelNR() As String
        Get
            Return m_ArtikelNr
        End Get
        Set(ByVal value As String)
            m_ArtikelNr = value
        End Set
    End Property

    Public Property Matchcode() As String
        Get
            Return m_Matchcode
        End Get
        Set(ByVal value As String)
            m_Matchcode = value
        End Set
    End Property

    Public Property Bezeichnung() As String
        Get
            Return m_Bezeichnung
        End Get
        Set(ByVal value As String)
            m_Bezeichnung = value
        End Set
    End Property

    Public Property Beschreibung() As String
        Get
            Return m_Beschreibung
        End Get
        Set(ByVal value As String)
            m_Beschreibung = value
        End Set
    End Property

    Public Property Menge() As Integer
        Get
            Return m_Menge
        End Get
        Set(ByVal value As Integer)
            m_Menge = value
        End Set
    End Property

    Public Property VK() As Double
        Get
            Return m_VK
        End Get
        Set(ByVal value As Double)
            m_VK = value
        End Set
    End Property

    Public Property Gesamt() As Double
        Get
            ' Computed on every read from VK and Menge, so changing either updates the receipt
            ' total at once. Example: VK 4.99 and Menge 3 give about 14.97 as an unrounded Double.
            Return VK * Menge
        End Get
        Set(ByVal value As Double)
            m_Gesamt = value
        End Set
    End Property

    Public Property Datum() As DateTime
        Get
            Return m_Datum
        End Get
        Set(ByVal value As DateTime)
            m_Datum = value
        End Set
    End Property

    Public Property Mwst() As TypMWSTArt
        Get
            Return m_Mwst
        End Get
        Set(ByVal value As TypMWSTArt)
            m_Mwst = value
        End Set
    End Property

    Public Property VorgangsArt() As String
        Get
            Return m_VorgangsArt
        End Get
        Set(ByVal value As String)
            m_VorgangsArt = value
        End Set
    End Property

    Public Property Rabatt() As Double
        Get
            Return m_Rabatt
        End Get
        Set(ByVal value As Double)
            m_Rabatt = value
        End Set
    End Property

    Public Property Reservierungsnummer() As String
        Get
            Return m_Reservierungsnummer
        End Get
        Set(ByVal value As String)
            m_Reservierungsnummer = value
        End Set
    End Property

    ''' <summary>
    ''' Gutschein von der Kasse, das ist zu unterscheiden vom geführten Gutscheinbuch.
    ''' Deshalb hier int.
    ''' </summary>
    Public Property GutscheinVonKasse() As Integer
        Get
            Return m_GutscheinVonKasse
        End Get
        Set(ByVal value As Integer)
            m_GutscheinVonKasse = value
        End Set
    End Property

    Public Property Gebucht() As Boolean
        Get
            Return m_Gebucht
        End Get
        Set(ByVal value As Boolean)
            m_Gebucht = value
        End Set
    End Property


#End Region

#Region "Methoden"

    ''' <summary>
    ''' Standardkonstruktor
    ''' </summary>
    Sub New()

    End Sub

    ''' <summary>
    ''' Konverterroutine WebArtikel nach Kasseposition
    ''' </summary>
    Sub New(ByVal webArtikel As clsBaseArtikel)
        ' Only the first entry of PreiseOriginal is used, so the article needs at least one price
        ' entry or this indexer throws. Its gross price becomes VK.
        VK = webArtikel.PreiseOriginal(0).VKBrutto
        Mwst = webArtikel.PreiseOriginal(0).MWSTArt
        ' The article title goes into Matchcode. Bezeichnung, ISBN and ArtikelNR keep their empty
        ' defaults.
        Matchcode = webArtikel.Titel
        ' With Menge 1, Gesamt equals VK until the quantity is changed. KassenNr is fixed to 1
        ' regardless of which register the receipt belongs to.
        Menge = 1
        KassenNr = 1
        Gebucht = False

    End Sub

#End Region

End Class

''' <summary>
''' Kassensuche.
''' </summary>
Public Class clsKasseSearchHandler


    Private Sub startSearch(ByVal EAN As String)

    End Sub
End Class
