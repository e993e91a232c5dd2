' Reads OpenProject DATA XML files into project positions and writes positions back out in the
' same format. ImportFile loads the document and resets Kopfdaten. It sends the PROJECTHEAD
' element to VerarbeiteKopfdaten and each top-level POSITION to the recursive VerarbeiteNode.
' VerarbeiteNode builds one position per POSITION element and hands it, together with any LABOUR
' or EXTERNAL_SERVICE element, to PosInZielcollection, which may split it into extra labour or
' external-service rows. Kopfdaten has to be filled before product prices are read, because their
' meaning depends on its VERSION and GENERATORINFO. Export writes the head and then walks the
' positions through ExportPosition, which recurses by comparing hierarchy levels. Because of
' Option Compare Text, every = and Select Case string match here, including element names and
' attribute values, ignores case.
Option Compare Text
Option Explicit On

Imports System.Collections.ObjectModel
Imports System.Xml
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen


''' <summary>
''' Verarbeitungslogik für das Laden und Exportieren von OPENPROJECT.DATA Dateien
''' </summary>
''' <remarks>Die Verarbeitung ist nur in der Lage, Leistungsverzeichnispositionen und Kopfdaten (Kunde, Erstellungsdatum) zu
''' verarbeiten. Projektkopf wird als Position importiert.
''' Die Konstantendefinitionen hier im Programm sind identisch zum AMS Adapter, allerdings dort nicht public deklariert.
''' Um zu garantieren, dass hier alles gleich ist, Datenversion 16Jun2010 (Version 0.94) des AMS Adapters verwenden.
''' </remarks>
Public Class clsOpenProjectDataVerarbeitung

    'Definition der XML-Kennzeichner gem. http://www.openproject.de/fachhandel/technisches_konzept/data_beschreibung.html und Version 0.94 vom 16Jun2010 des AMS Adapters:
    Private Const cMarkerSUPPLIERID As String = "SUPPLIERID" '{4} Händlerkennzeichen (z. B. Lieferantennummer)
    ''' <summary>
    ''' On export this name becomes a child element of the root holding the version text, while
    ''' ImportFile reads the version from the root's "version" attribute, so the two directions do
    ''' not use the same place.
    ''' </summary>
    Private Const cMarkerVersion As String = "VERSION" 'Vermeidung literal in Namespace PROJECTDATA
    ''' <summary>
    ''' Root-Knotenkennzeichnung
    ''' </summary>
    Private Const cMarkerPROJECTDATA As String = "PROJECTDATA"

    ''' <summary>
    ''' Kopfdaten des Dokumentes (Projektkopf, Baustelle, Auftraggeber, Erstelleradresse [{1} Ersteller-Adresse])
    ''' </summary>
    Private Const cMarkerPROJECTHEAD As String = "PROJECTHEAD"

    ''' <summary>
    ''' On export PROJECTNAME, PROJECTTYPE, PROJECTCREATOR and CURRENCY are all written inside this
    ''' element; on import only PROJECTNAME, PROJECTTYPE and PROJECTDESCRIPTION are taken from it.
    ''' </summary>
    Private Const cMarkerPROJECTINFO As String = "PROJECTINFO"              '{2} Informationen zum Projekt
    ''' <remarks>Projektname, max. 15 Zeichen</remarks>
    Private Const cMarkerPROJECTNAME As String = "PROJECTNAME"
    ''' <summary>
    ''' On export this carries the AuftragStatusText passed to Export, and it is left out when that
    ''' text is empty; on import it is copied into Kopfdaten.PROJECTTYPE.
    ''' </summary>
    Private Const cMarkerPROJECTTYPE As String = "PROJECTTYPE"              '{4} PROJECT beschreibende Kopfzeile
    Private Const cMarkerPROJECTDESCRIPTION As String = "PROJECTDESCRIPTION"  '{4} beschreibende Kopfzeile
    ''' <summary>
    ''' Written only by Export, filled with the current user name; the import path does not read it.
    ''' </summary>
    Private Const cMarkerPROJECTCREATOR As String = "PROJECTCREATOR"            '{4} Ersteller der Daten
    ''' <summary>
    ''' Identifikationsdaten (Objektkennung, PLZ und Ort der Verwendungsstelle, ggf. weitere Informationen)
    ''' </summary>
    Private Const cMarkerIDENTIFICATION_NUMBER As String = "IDENTIFICATION_NUMBER"
    ''' <summary>
    ''' Adresse, eine oder mehr
    ''' </summary>
    Private Const cMarkerPARTY As String = "PARTY"        '{1, ...}
    ''' <summary>
    ''' clsOPDAdresse reads NAME1 and NAME2 from directly under PARTY; NAME3, COUNTRY and CONTACT
    ''' are not read by the import.
    ''' </summary>
    Private Const cMarkerNAME1 As String = "NAME1"          '{1}
    Private Const cMarkerNAME2 As String = "NAME2"          '{2}
    Private Const cMarkerNAME3 As String = "NAME3"          '{3}
    Private Const cMarkerADDRESS As String = "ADDRESS"        '{1}
    Private Const cMarkerSTREET As String = "STREET"          '{1}
    Private Const cMarkerZIP As String = "ZIP"                '{1}
    Private Const cMarkerCOUNTRY As String = "COUNTRY"        '{1}
    Private Const cMarkerCONTACT As String = "CONTACT"        '{1}
    'Daten
    Private Const cMarkerDATE As String = "DATE"              '{1}
    ''' <summary>
    ''' Export fills this with the DIN currency code of the chosen PosWKZID; ImportFile does not
    ''' assign Kopfdaten.CURRENCY.
    ''' </summary>
    Private Const cMarkerCURRENCY As String = "CURRENCY"      '{1}

    ''' <summary>
    ''' Angaben zu Bausoftware/AVA-Programm, Datum der Datenerzeugung, allgemeingültige Angaben
    ''' </summary>
    Private Const cMarkerGENERATORINFO As String = "GENERATORINFO"
    ''' <summary>
    ''' Export writes today's date as yyyy-MM-dd; on import the text is stored unchanged as a
    ''' string, without date parsing.
    ''' </summary>
    Private Const cMarkerGENERATION_DATE As String = "GENERATION_DATE"

    ''' <summary>
    ''' POSITION elements may nest, and VerarbeiteNode calls itself for each nested POSITION it
    ''' meets.
    ''' </summary>
    Private Const cMarkerPOSITION As String = "POSITION"        '{1, ...}
    ''' <remarks>
    ''' Attribut: Typ = [shortdescription|longdescription]
    ''' </remarks>
    Private Const cMarkerTEXT As String = "TEXT"                '{1, ...}
    '{5} Kann mehrfach auftreten, wenn auch RTF enthalten ist
    Private Const cMarkerLongdescription As String = "longdescription" 'Const für cMarkerTEXT, Attribut "type"
    ''' <summary>
    ''' The "type" attribute is read with "" as default, so a TEXT element without it matches
    ''' neither description constant and is ignored on import.
    ''' </summary>
    Private Const cMarkerShortdescription As String = "shortdescription" 'Const für cMarkerTEXT, Attribut "type"
    Private Const cMarkerType As String = "type"                            'Attribut, Const für cMarkerTEXT

    ''' <summary> Position: OZFormatiert </summary>
    Private Const cMarkerPOSITIONNUMBER As String = "POSITIONNUMBER"        '{2, ...}

    'Position: Zeilentyp; Normal?, Provis?, Alternative?
    Private Const cMarkerPOSITION_CHARA As String = "POSITION_CHARA"        '{4}
    'Leistungsposition ist für Angebotsempfänger sichtbar
    Private Const cMarkerPUBLIC As String = "PUBLIC"

    ''' <summary>
    ''' Only written by ExportPosition, for leaf positions, using GP; the import does not read it.
    ''' </summary>
    Private Const cMarkerPOSITION_PRICEAMOUNT As String = "POSITION_PRICEAMOUNT"    '{4} Einzelpreis
    'Mehrwertsteuersatz gem. ISO 3166-1 Landescode und der MWST Nummer {5}
    'Aktuell wird leider nur in KTW #1 der Code übertragen - in jeder weiteren KTW fehlt er!
    Private Const cMarkerPOSITION_VAT As String = "POSITION_VAT"            '{5}
    ''' <summary>
    ''' On import the unit text is taken as is, while the product-level QU goes through the ISO unit
    ''' table; on export the unit is always converted to its ISO code.
    ''' </summary>
    Private Const cMarkerPOSITION_UNIT As String = "POSITION_UNIT"      '{1}      EinzelMengenEinheit

    ''' <summary>
    ''' Both this and the product QTY write to Menge, so whichever of the two comes later in
    ''' document order decides the quantity.
    ''' </summary>
    Private Const cMarkerPOSITION_QTY As String = "POSITION_QTY"        '{4} Menge
    'MWSTfreier Gesamtpreis des Positionsumfangs inklusive Stundenverrechnungssätzen und weiteren Zuschlägen
    Private Const cMarkerPOSITION_TOTALPRICE As String = "POSITION_TOTALPRICE"  '{4} Gesamtpreis

    ''' <summary>
    ''' Hier Informationen zum Artikel aufgenommen (Artikelnummer, Hersteller, Technische Daten, Bestellnummer)
    ''' </summary>
    Private Const cMarkerPRODUCT As String = "PRODUCT"        '{1, ...} Artikel

    'Bestellnummer
    Private Const cMarkerARTNO As String = "ARTNO"              '{5}
    'vgl. cMarkerPOSITION_VAT siehe oben MWST-Satz      '{4}
    Private Const cMarkerVAT As String = "VAT"                  '{5}
    'Mengeneinheit
    Private Const cMarkerQU As String = "QU"      'evtl ISO Code         '{4}
    ''' <summary>
    ''' Inside PRODUCT, QTY overwrites a POSITION_QTY read earlier for the same position.
    ''' </summary>
    Private Const cMarkerQTY As String = "QTY"      '{4}
    'Listenpreis nach Abzug von Rabatten, netto
    Private Const cMarkerLISTPRICE As String = "LISTPRICE"      '{4}
    'Nettopreis nach Abzug von Rabatten, netto
    Private Const cMarkerNETPRICE As String = "NETPRICE"      '{4}
    'Werteinheit       Beträge mit der zu Grunde liegenden Werteinheit (bei vielen Herstellern "Stück", anwendungsabhängig)
    Private Const cMarkerPRICEBASE As String = "PRICEBASE"      '{5}
    'Gesamtpreis
    Private Const cMarkerTOTALPRICE As String = "TOTALPRICE"    '{4}

    'Vom AMS Adapter benutzt, aber nicht public definiert.
    Private Const cMarkerSYSTEM_REFERENCE As String = "SYSTEM_REFERENCE"  'Vom AMS Adapter benutzt.
    Private Const cMarkerSystem As String = "SYSTEM"
    Private Const cMarkerID As String = "ID"

    ''' <summary>
    ''' LABOUR (Lohnanteil)
    ''' </summary>
    Private Const cMarkerLABOUR As String = "LABOUR"        'Lohnanteil
    'Lohnkosten, Nr. 1 für Meister, Nr. 2 für Geselle
    Private Const cMarkerLABOUR_KIND As String = "LABOUR_KIND"  '{5}       0=Meister, 1=Geselle
    ''' <summary>
    ''' Hier wird die anzuwendende Werteinheit innerhalb der Abgabe definiert.
    ''' </summary>
    Private Const cMarkerLABOUR_PRICEAMOUNT As String = "LABOUR_PRICEAMOUNT"  '{5}    Einzelpreis
    'Zeitzuschläge evtl.
    Private Const cMarkerLABOUR_PRICE_BASE As String = "LABOUR_PRICE_BASE"    '{5}    evtl. min.
    'Formel erwünscht
    Private Const cMarkerLABOUR_UNIT As String = "LABOUR_UNIT"              '{5}
    'Mehrwertsteuersatz gem. ISO 3166-1 Landescode und das MWST Nummer.
    Private Const cMarkerLABOUR_VAT As String = "LABOUR_VAT"                '{5}
    'Lohnminuten
    Private Const cMarkerLABOUR_TIME As String = "LABOUR_TIME"              '{5}
    ''' <summary>
    ''' LABOUR_TOTALPRICE is read into the ByRef result of LabourNodeAuswerten.
    ''' </summary>
    Private Const cMarkerLABOUR_TOTALPRICE As String = "LABOUR_TOTALPRICE"  '{5}


    'EXTERNAL_SERVICE (Fremdleistung)
    Private Const cMarkerEXTERNAL_SERVICE As String = "EXTERNAL_SERVICE"
    'Fremdleistungskosten, Nr. 1 für Fremdleistung, Nr.2 für Miete
    Private Const cMarkerEXTERNAL_SERVICE_KIND As String = "EXTERNAL_SERVICE_KIND"      '{5}        0=Fremd 1=Miete
    'Werteinheit analog Lohnanteil cMarkerLABOUR, Einzelpreis
    Private Const cMarkerEXTERNAL_SERVICE_PRICEAMOUNT As String = "EXTERNAL_SERVICE_PRICEAMOUNT" '{5}
    ''' <summary>
    ''' Divisor for the external-service unit price; when the element is absent the divisor stays at
    ''' its default of 1.
    ''' </summary>
    Private Const cMarkerEXTERNAL_SERVICE_PRICE_BASE As String = "EXTERNAL_SERVICE_PRICE_BASE"
    'Momentan keine Formel erwünscht
    Private Const cMarkerEXTERNAL_SERVICE_UNIT As String = "EXTERNAL_SERVICE_UNIT"      '{5} EinzelMengenEinheit
    ''' <summary>
    ''' The VAT and TOTALPRICE elements of EXTERNAL_SERVICE are matched on import but their values
    ''' are not stored; QTY replaces the quantity of the position being filled.
    ''' </summary>
    Private Const cMarkerEXTERNAL_SERVICE_VAT As String = "EXTERNAL_SERVICE_VAT"
    Private Const cMarkerEXTERNAL_SERVICE_QTY As String = "EXTERNAL_SERVICE_QTY"
    Private Const cMarkerEXTERNAL_SERVICE_TOTALPRICE As String = "EXTERNAL_SERVICE_TOTALPRICE"
    'Nur beim Exportieren eines Projektreg.auftrags
    Private Const cMarkerEXTERNAL_SERVICE_BASEPRICE As String = "EXTERNAL_SERVICE_BASEPRICE"

    ''' <summary>
    ''' Import checks only for "alternate" and "provis"; "normal" or any other text leaves both
    ''' Alternativ and Eventual unchanged, and export writes "normal" when neither flag is set.
    ''' </summary>
    Private Const cMarkerNormal As String = "normal"
    Private Const cMarkerProvis As String = "provis"
    Private Const cMarkerAlternate As String = "alternate"

    'Bemerkungen:
    '#1} ID muß eindeutig sein, ist eindeutig, wenn sie sich aus dem PRODUCTGROUPID zuammensetzt und einem fortlaufenden
    '    Index je PRODUCTGROUPID
    '{2} Projektpositionen werden vom Angebotsempfänger im Text- oder Grafikausdruck auftragsbezogen zu Leistungsverzeichnis-,
    'Angebotspositionen-, Produktartikel- und/oder Hierarchien-Bündeln angezeigt. Projektpositionen ein, die im
    '    # äußeren POSITION Tag eingebettet sind, stellen Bündel ohne eigentlichen Projektpositionsbezug im Projekt dar.
    '{3} Ein optionales Teilpreisfeld, das auswechselbare Gewerke oder Komponenten, Lieferoptionen, angebotene qualitative
    '    Aufwertungsoptionen oder beliebige, gruppierte und einmalig beigestellete Texte wie öffentliche und optionale
    '    Positionsüberschriften darstellt.
    'Bei Überlappen von HIERARCHIEID (repräsentiert eine Leistungsverzeichnishierarchiestufe) und ID
    '(Positionsüberschriften und Leistungsverzeichnisartikelbezug, nicht aber für Unter- bzw. GABS Bilder oder angefügte
    'Elemente)

    ''' <summary>
    ''' Ziel für ein Import
    ''' </summary>
    ''' <remarks>Kann optional sein, wenn nur Exportiert werden soll.</remarks>
    Protected objZielCol As IProjektRegiePositionCollection

    ''' <summary>
    ''' Umsetzung von Materialmengeneinheit, Arbeitswertformel in ISO Standard
    ''' </summary>
    ''' <remarks>Liegen Systematisch im Pool Projektregie OpenProjectDataVerarbeitung</remarks>
    Protected objISOEinheiten As New Global.Quatero.Basis.DataSets.clsISOMengeneinheiten

    ''' <summary>
    ''' Initialisiert mit der Zielcollection, in die die Positionen importiert werden.
    ''' </summary>
    ''' <param name="Ziel">ProjektRegiePositionCollection, in die die Ergebnispositionen eingefügt werden sollen.</param>
    Public Sub New(Ziel As IProjektRegiePositionCollection)
        ' Ziel may be Nothing when only exporting; VerarbeiteNode then creates clsOPDPosition
        ' objects instead of asking the collection, but PosInZielcollection still calls
        ' objZielCol.CreatePosition whenever it splits off labour or external-service rows.
        objZielCol = Ziel
    End Sub

    ''' <summary>
    ''' Holds the header values read from PROJECTDATA and PROJECTHEAD; it derives from the position
    ''' base and implements IProjektRegieVorgang, but most interface and base members either return
    ''' a fixed value or throw NotImplementedException, so only the plain properties and the
    ''' constant getters can be used.
    ''' </summary>
    Public Class clsOPDKopfdaten
        Inherits clsBaseProjektRegiePosition
        Implements IProjektRegieVorgang

        ''' <summary>
        ''' Backing field for AktSuchHKZ, the only interface member here that keeps a settable value
        ''' of its own.
        ''' </summary>
        Private strAktSuchHKZ As String = ""

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Set from the root's "version" attribute; VerarbeiteNode compares it with "0.95a" to
        ''' decide how LISTPRICE and NETPRICE are read.
        ''' </summary>
        Public Property VERSION As String
        Public Property PROJECTNAME As String
        Public Property PROJECTTYPE As String
        Public Property PROJECTINFO As String
        Public Property PROJECTDESCRIPTION As String
        Public Property PROJECTCREATOR As String

        Public Property Datum As String

        Public Property CURRENCY As String

        ''' <summary>
        ''' Compared with "mobile offer" together with VERSION when product prices are read.
        ''' </summary>
        Public Property GENERATORINFO As String
        Public Property GENERATION_DATE As String

        'Nun noch die Implementierung um die Kompatibilität der Position zu dem Vorgangsinterface sicherzustellen.
#Region "IProjektRegieVorgang Members"

        Private ReadOnly Property VorgangArt() As Byte Implements IProjektRegieVorgang.VorgangArt
            Get
                Return 0 'Wert 0 - Basispositionscollection.clPosBase
            End Get
        End Property

        ''' <summary>
        ''' Reads and writes the field strAuftragNr, which is not declared in this class.
        ''' </summary>
        Private Property AuftragNr() As String Implements IProjektRegieVorgang.AuftragNr
            Get
                Return Me.strAuftragNr
            End Get
            Set(ByVal value As String)
                Me.strAuftragNr = value
            End Set
        End Property

        Private Property AuftragStatus() As Integer Implements IProjektRegieVorgang.AuftragStatus
            Get
                Return Me.intAuftragStatus
            End Get
            Set(ByVal value As Integer)
                Me.intAuftragStatus = value
            End Set
        End Property

        Private Property SonstKey() As String Implements IProjektRegieVorgang.SonstKey
            Get
                Return Me.strSonstKey
            End Get
            Set(ByVal value As String)
                Me.strSonstKey = value
            End Set
        End Property

        ''' <summary>
        ''' Nicht in diesem Interface
        ''' </summary>
        Public Property PositionenZuStatus(ByVal AuftragStatus As Integer,
                                           ByVal SonstKey As String, ByVal ImHintergrundKalkulieren As Boolean) As Object _
            Implements IProjektRegieVorgang.PositionenZuStatus
            Get
                ' Any caller that uses this header as a full Vorgang gets NotImplementedException
                ' from this member in both directions.
                Throw New NotImplementedException
            End Get
            Set(ByVal value As Object)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property OZMaske() As String Implements IProjektRegieVorgang.OZMaske
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property StartOZ() As String Implements IProjektRegieVorgang.StartOZ
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' Reading returns False but assigning throws, so callers may query this member and must
        ''' not set it.
        ''' </summary>
        Public Property IstGaeb() As Boolean Implements IProjektRegieVorgang.IstGaeb
            Get
                Return False
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property
        Public ReadOnly Property GAEB_Modus_Bieter_Bearbeitung() As Boolean Implements IProjektRegieVorgang.GAEB_Modus_Bieter_Bearbeitung
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The getter returns 0, so any calculation that reads this header's labour rate or
        ''' surcharges sees zero; the setter throws.
        ''' </summary>
        Public Property MontageDMProMin() As Double Implements IProjektRegieVorgang.MontageDMProMin
            Get
                Return 0
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property GemeinkostenVorgabe() As Double Implements IProjektRegieVorgang.GemeinkostenVorgabe
            Get
                Return 0
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property LohngebundeneKostenVorgabe() As Double Implements IProjektRegieVorgang.LohngebundeneKostenVorgabe
            Get
                Return 0
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException
            End Set
        End Property

        ''' <summary>
        ''' The getter returns an empty string; the setter throws like the other setters.
        ''' </summary>
        Public Property Kalkulation_DataNorm_Art() As String Implements IProjektRegieVorgang.Kalkulation_DataNorm_Art
            Get
                Return ""
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property KalkulationArt() As String Implements IProjektRegieVorgang.KalkulationArt
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property LPreisKalkAufschlag() As Double Implements IProjektRegieVorgang.LPreisKalkAufschlag
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property RohstoffeKalkulieren() As Boolean Implements IProjektRegieVorgang.RohstoffeKalkulieren
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property Sachbearbeiter() As String Implements IProjektRegieVorgang.Sachbearbeiter
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property Bauleiter() As String Implements IProjektRegieVorgang.Bauleiter
            Get
                Return ""
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property

        Public Property Verkaeufer() As String Implements IProjektRegieVorgang.Verkaeufer
            Get
                Return ""
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException
            End Set
        End Property
        ''' <summary>
        ''' Always reports not locked, since the header holds no lock state.
        ''' </summary>
        Public ReadOnly Property GoDBGesperrt As Boolean Implements Basis.IProjektRegieVorgang.GoDBGesperrt
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property ProjektRegieVorgaben() As Basis.clsVorgaben Implements IProjektRegieVorgang.ProjektRegieVorgaben
            Get
                Throw New NotImplementedException
            End Get
        End Property

        Public Property UseArbeitswerte As Boolean Implements Basis.IProjektRegieVorgang.UseArbeitswerte
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        Public Property MinutenProArbeitswert As Double Implements Basis.IProjektRegieVorgang.MinutenProArbeitswert
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException()
            End Set
        End Property

        Public Property PreisProArbeitswert As Double Implements Basis.IProjektRegieVorgang.PreisProArbeitswert
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Double)
                Throw New NotImplementedException()
            End Set
        End Property
        ''' <summary>
        ''' Always False, so no rounding table is used for this header.
        ''' </summary>
        Public Function RundungstabelleVerwenden() As Boolean Implements IProjektRegieVorgang.RundungstabelleVerwenden
            Return False
        End Function

        ''' <summary>
        ''' Returns 0 on every call, so counters taken from this header never advance.
        ''' </summary>
        Public Function GetNeuenLfdZähler() As Integer Implements IProjektRegieVorgang.GetNeuenLfdZähler
            Return 0
        End Function

        ''' <summary>
        ''' Returns False without assigning any ByRef argument, so the caller's variables keep the
        ''' values they had before the call.
        ''' </summary>
        Public Function ZuschlagGruppeExist(ByVal ZuschlagGruppe As String, ByRef Ret_Multi As Double, ByRef Ret_DMproMin As Double, ByRef Ret_Gemein As Double, ByRef Ret_LohnGeb As Double, ByRef Ret_AuslösungProStd_Hauswährung As Double) As Boolean Implements IProjektRegieVorgang.ZuschlagGruppeExist
            Return False
        End Function

        Public Function KalkulationArt_Zuschlaggruppen() As Boolean Implements IProjektRegieVorgang.KalkulationArt_Zuschlaggruppen
            Throw New NotImplementedException
        End Function

        ''' <summary>
        ''' Saving through the interface throws; the header is only a holder for read values.
        ''' </summary>
        Private Sub SaveChanges() Implements IProjektRegieVorgang.SaveChanges
            Throw New NotImplementedException
        End Sub

        ''' <summary>
        ''' Asking this header for a VAT rate throws; ExportPosition asks a position's ParentVorgang
        ''' for the rate, so that parent must be a real Vorgang.
        ''' </summary>
        Public Function GetMWSTSatz(ByVal MWSTArt As Integer) As Double Implements IProjektRegieVorgang.GetMWSTSatz
            Throw New NotImplementedException
        End Function

        ''' <summary>
        ''' Filling from an article and running the calculation overrides below all throw for the
        ''' header.
        ''' </summary>
        Public Overrides Sub ReadFromArtikel(ByVal objSource As Artikel.Daten.Sätze.ArtikelSuchSatz, ByVal Unterartikel As Collection, ByVal Dateilinks As Collection, ByVal Rohstoffe As Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
            Throw New NotImplementedException
        End Sub

        Public Overloads Overrides Function PaketKalkulieren(ByVal MittelwerteBerechnen As Boolean, ByVal DruckwerteKalkulieren As Boolean) As Basis.clsKalkulationDetails
            Throw New NotImplementedException
        End Function

        Public Overloads Overrides Function PositionKalkulieren() As Basis.clsKalkulationDetails
            Throw New NotImplementedException
        End Function

        ''' <summary>
        ''' Both getter and setter throw, so code that reads Zeilentyp generically must not be given
        ''' this header.
        ''' </summary>
        Public Overrides Property Zeilentyp() As evrovanProjektauftrag.AuftragPositionsarten
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As evrovanProjektauftrag.AuftragPositionsarten)
                Throw New NotImplementedException
            End Set
        End Property
        Public Overrides Property IsPaketAnfang() As Boolean
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property
        Public Overrides Property IsPaketEnde() As Boolean
            Get
                Throw New NotImplementedException
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException
            End Set
        End Property
#End Region

        'include Version 129: Neues Flag für ZUGFeRD Kopfdaten
        Public Event ZUGFeRDDatenChanged() Implements IProjektRegieVorgang.ZUGFeRDDatenChanged
        ''' <summary>
        ''' Passes the interface's raise request on to subscribers of ZUGFeRDDatenChanged.
        ''' </summary>
        Public Sub RaiseEvent_ZUGFeRDDatenChanged() Implements IProjektRegieVorgang.RaiseEvent_ZUGFeRDDatenChanged
            RaiseEvent ZUGFeRDDatenChanged()
        End Sub

        ''' <summary>
        ''' Plain get and set over strAktSuchHKZ, which starts as an empty string.
        ''' </summary>
        Public Property AktSuchHKZ As String Implements IProjektRegieVorgang.AktSuchHKZ
            Get
                Return strAktSuchHKZ
            End Get
            Set(value As String)
                strAktSuchHKZ = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Customer address read from a PARTY element whose type attribute is "customer".
    ''' </summary>
    Public Class clsOPDAdresse
        Public Property Name1 As String
        Public Property Name2 As String
        Public Property Strasse As String
        Public Property PLZ As String
        Public Property Ort As String

        ''' <summary>
        ''' Reads NAME1 and NAME2 from directly under the PARTY node, and STREET, ZIP and CITY only
        ''' from inside ADDRESS; other children are skipped, missing ones leave their property
        ''' Nothing, and with several ADDRESS children the last value wins.
        ''' </summary>
        Public Sub New(ByVal N As XmlNode)

            For Each ChN As XmlNode In N.ChildNodes
                Select Case ChN.Name
                    'Ansprechpartner
                    Case cMarkerNAME1 : Name1 = ChN.InnerText
                    Case cMarkerNAME2 : Name2 = ChN.InnerText
                    Case cMarkerADDRESS
                        For Each AddrCh As XmlNode In ChN.ChildNodes
                            Select Case AddrCh.Name
                                Case cMarkerSTREET : Strasse = AddrCh.InnerText
                                Case cMarkerZIP : PLZ = AddrCh.InnerText
                                ' CITY is matched by literal text, since no constant exists for
                                ' it.
                                Case "CITY" : Ort = AddrCh.InnerText
                            End Select
                        Next
                End Select
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Replaced by a new instance at the start of each ImportFile and filled from the root
    ''' attribute and PROJECTHEAD before positions are read.
    ''' </summary>
    Public Property Kopfdaten As clsOPDKopfdaten

    ''' <summary>
    ''' Set only when a customer PARTY is found; ImportFile does not reset it, so after a file
    ''' without such a PARTY it still holds the value from an earlier import.
    ''' </summary>
    Public Property Kundendaten As clsOPDAdresse

    ''' <summary>
    ''' Muß Überschrieben werden, um den Langtext automatisch formatieren zu lassen.
    ''' </summary>
    Protected Overridable Function FormatLangtextFuerDB(ByVal S As String) As String
        ' Applied on import to both long and short description text; the default returns the text
        ' unchanged.
        Return S
    End Function

    Protected Overridable Function FormatLangtextFuerExport(ByVal S As String) As String
        Return S
    End Function

    ''' <summary>
    ''' Kann zur Bearbeitung aller Positionen vor dem Insert überschrieben werden. Bsp: Unterpositionen von Projektkopf entfernen.
    ''' </summary>
    Protected Overridable Sub BeforePositionenInsert(ByVal PCol As Collection(Of clsBaseProjektRegiePosition))

    End Sub

    ''' <summary>
    ''' Takes GENERATORINFO and GENERATION_DATE from the direct children of PROJECTHEAD, the project
    ''' name, type and description from PROJECTINFO, and the customer from PARTY; repeated elements
    ''' overwrite earlier ones, so the last customer PARTY wins.
    ''' </summary>
    Private Sub VerarbeiteKopfdaten(ByVal KopfNode As System.Xml.XmlNode)
        For Each N As System.Xml.XmlNode In KopfNode.ChildNodes
            Select Case N.Name
                ' The children are handled in document order, so if a POSITION came before
                ' PROJECTHEAD, its product prices would be read while GENERATORINFO and VERSION
                ' are still unset and the "mobile offer" case would not apply.
                Case cMarkerGENERATORINFO : Kopfdaten.GENERATORINFO = N.InnerText
                Case cMarkerGENERATION_DATE : Kopfdaten.GENERATION_DATE = N.InnerText '"projektbeschreibung datum"
                Case cMarkerPROJECTINFO
                    For Each CN As System.Xml.XmlNode In N.ChildNodes
                        Select Case CN.Name
                            Case cMarkerPROJECTNAME : Kopfdaten.PROJECTNAME = CN.InnerText
                            Case cMarkerPROJECTTYPE : Kopfdaten.PROJECTTYPE = CN.InnerText
                            Case cMarkerPROJECTDESCRIPTION : Kopfdaten.PROJECTDESCRIPTION = CN.InnerText
                        End Select
                    Next
                ' A PARTY with no type attribute gets "" and is ignored; "customer" matches in any
                ' letter case.
                Case cMarkerPARTY : If clsXMLObjectPropertyConnector.GetAttribute(N, cMarkerType, "") = "customer" Then Me.Kundendaten = New clsOPDAdresse(N)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Positions are appended to objColEinfügen, which is never reassigned despite being ByRef;
    ''' Kopfdaten is reset first, so it always describes the last file loaded.
    ''' </summary>
    Public Sub ImportFile(ByVal Filename As String, ByRef objColEinfügen As Collection(Of clsBaseProjektRegiePosition))
        Dim objDoc As New System.Xml.XmlDocument
        ' With the resolver cleared, no external resources such as DTDs or entities are fetched
        ' while loading.
        objDoc.XmlResolver = Nothing
        Me.Kopfdaten = New clsOPDKopfdaten
        Try
            ' When the first load fails with an XmlException, the file is read again in the system
            ' default ANSI encoding, written as UTF-8 to a copy named Filename & ".2", and that
            ' copy is loaded instead; if that load fails too, the exception leaves this method.
            objDoc.Load(Filename) 'Kann nicht geladen werden, wenn ANSI mit UTF-8 Signatur im Header angegeben wird.
        Catch exFile As XmlException
            'Überprüfung auf DefaultKodierung oder UTF-8 mit Signatur
            Dim StreamIn As System.IO.StreamReader = New IO.StreamReader(Filename, System.Text.Encoding.Default)
            ' The writer opens with append False, so an existing ".2" file is overwritten; UTF8
            ' encoding writes a byte order mark at the start.
            Dim StreamOut As System.IO.StreamWriter = New IO.StreamWriter(Filename & ".2", False, System.Text.Encoding.UTF8)
            StreamOut.Write(StreamIn.ReadToEnd)
            StreamOut.Flush()
            StreamOut.Close()
            StreamIn.Close()
            objDoc.Load(Filename & ".2")
            ' The re-encoded copy is handed to the global temp-file list only after it has loaded
            ' successfully.
            ProjektRegieGlobals.AddTempFile(Filename & ".2")
        End Try

        ' Walks the document's top-level nodes, which include the XML declaration, and processes
        ' only an element named PROJECTDATA.
        For Each RootNode As System.Xml.XmlNode In objDoc.ChildNodes
            If RootNode.Name = cMarkerPROJECTDATA Then
                ' The version attribute is read as a string with "" as default; it must be set
                ' before any POSITION is processed because of the "0.95a" price check.
                Me.Kopfdaten.VERSION = CStr(clsXMLObjectPropertyConnector.GetAttribute(RootNode, "version", ""))
                For Each N As System.Xml.XmlNode In RootNode.ChildNodes
                    Select Case N.Name
                        ' PROJECTHEAD and POSITION children are processed in file order; each
                        ' top-level POSITION starts a recursion with no parent at level 0.
                        Case cMarkerPROJECTHEAD : VerarbeiteKopfdaten(N)
                        Case cMarkerPOSITION : VerarbeiteNode(objColEinfügen, N, Nothing, 0)
                    End Select
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Parses into a fresh collection, lets BeforePositionenInsert rework it, then inserts
    ''' everything in one call before EinfuegenVorPos; positions are still created through
    ''' objZielCol, which need not be the same collection as Ziel.
    ''' </summary>
    Public Sub ImportFile(ByVal Filename As String, ByVal Ziel As IProjektRegiePositionCollection, ByVal EinfuegenVorPos As clsBaseProjektRegiePosition)
        Dim objPosCol As New Collection(Of clsBaseProjektRegiePosition)
        ImportFile(Filename, objPosCol)
        BeforePositionenInsert(objPosCol)
        Ziel.Insert(objPosCol.ToArray, EinfuegenVorPos)
    End Sub

    ''' <summary>
    ''' Muß ggf. überschrieben werden, um die SUPPLIERID der Position zuzuordnen.
    ''' </summary>
    Protected Overridable Sub SUPPLIERIDZuweisen(ByVal SuppID As String, ByVal ParentPos As clsBaseProjektRegiePosition)
        ' Only IDs of one to four characters are stored, e.g. "AB12" becomes HKZ while "ABCDE" or
        ' an empty text leaves HKZ untouched.
        If SuppID.Length > 0 AndAlso SuppID.Length <= 4 Then
            ParentPos.HKZ = SuppID
        End If
    End Sub

    ''' <summary>
    ''' Attached to a position's Tag to record that a POSITION_TOTALPRICE element was found for it.
    ''' </summary>
    Private Class PositionOptions
        ''' <summary>
        ''' Set only when VerarbeiteNode creates this object, that is only when Tag was empty
        ''' before.
        ''' </summary>
        Public Property TotalpriceVorhanden As Boolean
    End Class


    ''' <summary>
    ''' Analysiert XML Node. Ruft sich bei Bedarf selbst rekursiv auf.
    ''' </summary>
    ''' <param name="ResultCol">Zielcollection (öffentlich), enthält alle Endergebnispositionen beim Aufruf von ImportFile</param>
    ''' <param name="PositionNode">Zu verarbeitende Node</param>
    ''' <param name="ParentPos">Ur-Element der enthaltenden Produktstruktur/Paket.</param>
    ''' <param name="AktHStufe">Aktuelle Hierarchiestufe, um dem rekursiven Aufruf Work Hierarchiestufen zu zählen.</param>
    ''' <returns>intAktuelle Hierarchiestufen wenn Text, Lohn und Fremdleistung vorhanden ist. Wird rekursiv durchgegeben.</returns>
    Private Function VerarbeiteNode(ByVal ResultCol As Collection(Of clsBaseProjektRegiePosition),
                                    ByVal PositionNode As System.Xml.XmlNode,
                                    ByVal ParentPos As clsBaseProjektRegiePosition,
                                    ByVal AktHStufe As Integer) As Integer
        ' Builds one position from PositionNode and commits it exactly once through
        ' PosInZielcollection, either at the first nested POSITION, so that a parent always
        ' precedes its children, or after all children have been read; elements after the first
        ' nested POSITION still change the already committed object because it is the same
        ' reference.
        Dim NeuePos As clsBaseProjektRegiePosition
        ' Starts as ParentPos; a PUBLIC value other than "false" replaces it with NeuePos, so the
        ' commit below then sees the position itself as its parent.
        Dim tmpParentPos As clsBaseProjektRegiePosition = ParentPos
        Dim LabourNode As System.Xml.XmlNode = Nothing
        Dim ExternalServiceNode As System.Xml.XmlNode = Nothing
        ' Guards the single commit: once the first nested POSITION has triggered it, neither later
        ' children nor the end of the method commit again.
        Dim bSubPosAngelegt As Boolean = False
        Dim bAktPosIsPaketanfang As Boolean = False
        Dim bVarianteAngelegt As Boolean = False
        Dim dblVarianteTotalprice As Double = 0
        ' Starts at the caller's level, is replaced by the return value of each nested POSITION,
        ' so the last child counts, and grows by one when this position is committed at the end as
        ' a visible package start.
        Dim intHStufe As Integer = AktHStufe 'Wird an aufgerufene Prozeduren übergeben

        'LosEinfügen:
        'a) positionsnode auswerten und ggf. als kurz/langtext eintragen
        'b) Wenn ein LabourNode vorhanden ist, In eigene Position übertragen und Lohnanteil prüfen.
        If Not Me.objZielCol Is Nothing Then
            ' Positions come from the target collection so they have the type that collection
            ' expects; without a target, clsOPDPosition is used.
            NeuePos = Me.objZielCol.CreatePosition(False)
        Else
            NeuePos = New clsOPDPosition(Nothing, 1, "")
        End If
        ' Children are evaluated in document order, so for repeated elements the last one wins,
        ' e.g. two long descriptions leave only the second in Langtext.
        For Each PosEigenschaft As System.Xml.XmlNode In PositionNode.ChildNodes
            Select Case PosEigenschaft.Name
                Case cMarkerPOSITION
                    If Not bSubPosAngelegt Then
                        ' A position that is not a package start goes into its parent's own
                        ' sub-position collection if the parent supports one; otherwise it goes
                        ' straight into ResultCol.
                        If Not bAktPosIsPaketanfang AndAlso Not tmpParentPos Is Nothing AndAlso tmpParentPos.UnterstütztUnterpositionen Then
                            PosInZielcollection(ResultCol, NeuePos, LabourNode, ExternalServiceNode, tmpParentPos.Unterpositionen)
                        Else
                            PosInZielcollection(ResultCol, NeuePos, LabourNode, ExternalServiceNode, Nothing)
                        End If
                    End If
                    ' LABOUR and EXTERNAL_SERVICE elements that come after the first nested
                    ' POSITION are stored again but never passed on, because this position is not
                    ' committed a second time.
                    LabourNode = Nothing
                    ExternalServiceNode = Nothing
                    bSubPosAngelegt = True
                    ' The child is processed one level deeper; its return value shows how many
                    ' package levels were opened below this position.
                    intHStufe = VerarbeiteNode(ResultCol, PosEigenschaft, NeuePos, AktHStufe + 1)
                    If NeuePos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos Then
                        ' A position still marked Z_Pos gets the level difference times ten as
                        ' line type; e.g. at AktHStufe 0 with a child that returns 2, (2 - 0 - 1)
                        ' * 10 = 10, while a child that returns 1 gives 0.
                        NeuePos.Zeilentyp = CType((intHStufe - AktHStufe - 1) * 10, evrovanProjektauftrag.AuftragPositionsarten)
                    End If
                Case cMarkerPOSITIONNUMBER
                    NeuePos.OZFormatiert = PosEigenschaft.InnerText
                Case cMarkerTEXT
                    ' Long descriptions replace Langtext; short descriptions are passed through
                    ' LangtextInKurztextUebernehmen; both go through FormatLangtextFuerDB first.
                    If clsXMLObjectPropertyConnector.GetAttribute(PosEigenschaft, cMarkerType, "") = cMarkerLongdescription Then
                        NeuePos.Langtext = FormatLangtextFuerDB(PosEigenschaft.InnerText)
                    ElseIf clsXMLObjectPropertyConnector.GetAttribute(PosEigenschaft, cMarkerType, "") = cMarkerShortdescription Then
                        NeuePos.LangtextInKurztextUebernehmen(FormatLangtextFuerDB(PosEigenschaft.InnerText))
                    End If
                Case cMarkerPOSITION_CHARA
                    ' Only "alternate" and "provis" set a flag; there is no branch that clears a
                    ' flag already set.
                    If PosEigenschaft.InnerText = cMarkerAlternate Then
                        NeuePos.Alternativ = True
                    ElseIf PosEigenschaft.InnerText = cMarkerProvis Then
                        NeuePos.Eventual = True
                    End If
                Case cMarkerPOSITION_TOTALPRICE
                    ' Val reads digits with a point as decimal separator and stops at the first
                    ' character it cannot use, so "12.50" gives 12.5 and "12,50" gives 12.
                    dblVarianteTotalprice = Val(PosEigenschaft.InnerText)
                    bVarianteAngelegt = True
                    ' If CreatePosition already put something into Tag, it is kept and no
                    ' PositionOptions is attached.
                    If NeuePos.Tag Is Nothing Then
                        NeuePos.Tag = New PositionOptions
                        CType(NeuePos.Tag, PositionOptions).TotalpriceVorhanden = True
                    End If
                Case cMarkerPOSITION_QTY : NeuePos.Menge = Val(PosEigenschaft.InnerText)
                Case cMarkerPOSITION_UNIT : NeuePos.Einheit = PosEigenschaft.InnerText
                ' Position VAT is skipped; export computes VAT from the parent Vorgang instead.
                Case cMarkerPOSITION_VAT : Continue For
                Case cMarkerPUBLIC
                    ' PUBLIC "false" marks an inner member of a package: the enclosing position
                    ' becomes the package start, or ParentPos does if tmpParentPos already is one,
                    ' unless that enclosing position can hold sub-positions itself.
                    If PosEigenschaft.InnerText = "false" Then
                        bAktPosIsPaketanfang = False
                        If Not tmpParentPos Is Nothing Then
                            If Not tmpParentPos.UnterstütztUnterpositionen() Then
                                If Not tmpParentPos Is Nothing AndAlso Not tmpParentPos.IsPaketAnfang Then
                                    tmpParentPos.IsPaketAnfang = True
                                Else : ParentPos.IsPaketAnfang = True
                                End If
                            End If
                        End If
                    Else
                        ' Any other PUBLIC text makes this a visible position; if the parent is an
                        ' open package without sub-position support, the last result entry is
                        ' marked as package end before this position becomes the parent for its
                        ' own children.
                        bAktPosIsPaketanfang = True
                        If Not tmpParentPos Is Nothing AndAlso (tmpParentPos.IsPaketAnfang OrElse ParentPos.IsPaketAnfang) AndAlso Not tmpParentPos.UnterstütztUnterpositionen() Then
                            ResultCol(ResultCol.Count - 1).IsPaketEnde = True
                        End If
                        tmpParentPos = NeuePos
                    End If

                    ' Only clsOPDPosition records the visibility; positions from the target
                    ' collection do not keep it.
                    If TypeOf NeuePos Is clsOPDPosition Then CType(NeuePos, clsOPDPosition).IsPublic = bAktPosIsPaketanfang
                Case cMarkerPRODUCT
                    ' These two prices are set back to 0 for every PRODUCT element, so with
                    ' several PRODUCT elements each one sets EK and Multi from its own prices
                    ' only.
                    Dim Vkpreis As Double = 0
                    Dim Einkpreis As Double = 0
                    For Each ProductEigenschaft As System.Xml.XmlNode In PosEigenschaft.ChildNodes
                        Select Case ProductEigenschaft.Name
                            Case cMarkerSUPPLIERID
                                Try
                                    ' The supplier ID is used only when its type attribute is
                                    ' "hwk"; any error during assignment is logged and the import
                                    ' goes on.
                                    If clsXMLObjectPropertyConnector.GetAttribute(ProductEigenschaft, cMarkerType, "") = "hwk" Then
                                        SUPPLIERIDZuweisen(ProductEigenschaft.InnerText, NeuePos)
                                        bVarianteAngelegt = True
                                    End If
                                Catch ex As Exception
                                    ProgLog.Anlegen(ProgLog.EvrovanModul.Auftrag, "SupplierID ermitteln", ex)
                                End Try
                            Case cMarkerARTNO
                                ' Order numbers are cut to 15 characters, e.g. a 20-character
                                ' ARTNO keeps its first 15.
                                If ProductEigenschaft.InnerText.Length > 15 Then
                                    NeuePos.BestellNummer = Left(ProductEigenschaft.InnerText, 15)
                                Else
                                    NeuePos.BestellNummer = ProductEigenschaft.InnerText
                                End If
                            Case cMarkerQTY : NeuePos.Menge = Val(ProductEigenschaft.InnerText)
                            ' The ISO unit code from the file is mapped to the program's own unit
                            ' through objISOEinheiten.
                            Case cMarkerQU : NeuePos.Einheit = objISOEinheiten.GetEinheit(ProductEigenschaft.InnerText)
                            Case cMarkerVAT : Continue For
                            Case cMarkerLISTPRICE
                                'AMS-Adapter Originalwerte bei mobile offer
                                If Kopfdaten.VERSION = "0.95a" AndAlso Kopfdaten.GENERATORINFO = "mobile offer" Then
                                    Einkpreis = Val(ProductEigenschaft.InnerText)
                                Else
                                    Vkpreis = Val(ProductEigenschaft.InnerText)
                                End If
                            Case cMarkerNETPRICE
                                'AMS-Adapter Originalwerte bei mobile offer
                                If Kopfdaten.VERSION = "0.95a" AndAlso Kopfdaten.GENERATORINFO = "mobile offer" Then
                                    Vkpreis = Val(ProductEigenschaft.InnerText)
                                Else
                                    Einkpreis = Val(ProductEigenschaft.InnerText)
                                End If
                        End Select
                    Next

                    ' With both prices, Multi is the sales-to-purchase ratio rounded to six
                    ' decimals, e.g. Vk 150 and Ek 100 give Multi 1.5 and EK 100; with one price,
                    ' Multi is 1 and EK takes that price; with neither above 0, EK and Multi stay
                    ' unchanged.
                    If Einkpreis > 0 AndAlso Vkpreis > 0 Then
                        NeuePos.Multi = UtilDouble.SetNachkomma(Vkpreis / Einkpreis, 6)
                        NeuePos.EK = Einkpreis
                    ElseIf Einkpreis > 0 Then
                        NeuePos.Multi = 1
                        NeuePos.EK = Einkpreis
                    ElseIf Vkpreis > 0 Then
                        NeuePos.Multi = 1
                        NeuePos.EK = Vkpreis
                    End If
                Case cMarkerLABOUR
                    ' Only the last LABOUR element is kept; it is evaluated when the position is
                    ' committed.
                    LabourNode = PosEigenschaft
                    'Die Node wird unten erst ausgewertet.
                Case cMarkerEXTERNAL_SERVICE
                    'Hier keine KO-Menge ausgewertet, die Manpower könnte in MIN kommen, wird hier aber nicht unterstützt. Multiplikator würde sich auch ändern.
                    ExternalServiceNode = PosEigenschaft
                    'Die Node wird unten erst ausgewertet.
            End Select
        Next

        ' Reached only for positions without nested POSITION children; they are committed here
        ' after all their properties have been read.
        If Not bSubPosAngelegt Then
            If Not bAktPosIsPaketanfang AndAlso Not tmpParentPos Is Nothing AndAlso tmpParentPos.UnterstütztUnterpositionen Then
                PosInZielcollection(ResultCol, NeuePos, LabourNode, ExternalServiceNode, tmpParentPos.Unterpositionen)
            Else
                ' Inside an open package every newly committed leaf takes the end flag from the
                ' previous last entry, e.g. leaves A then B: A is marked end, then B is marked and
                ' A's flag is cleared, so only the last leaf closes the package.
                If Not ParentPos Is Nothing AndAlso ParentPos.IsPaketAnfang Then
                    NeuePos.IsPaketEnde = True
                    If ResultCol.Count > 0 Then ResultCol.ElementAt(ResultCol.Count - 1).IsPaketEnde = False
                End If
                PosInZielcollection(ResultCol, NeuePos, LabourNode, ExternalServiceNode, Nothing)
                ' A visible package start committed here raises the returned level by one, which
                ' the caller turns into its line type.
                If bAktPosIsPaketanfang Then intHStufe += 1
            End If
        End If

        Return intHStufe
    End Function


    ''' <summary>
    ''' Fügt die neue Position(en in die Zielcollection ein.
    ''' </summary>
    ''' <param name="objPos">Die Position, die ergänzt werden soll</param>
    ''' <param name="UnterPosCollection">Optional</param>
    Private Sub PosInZielcollection(ByVal ResultCol As Collection(Of clsBaseProjektRegiePosition), ByVal objPos As clsBaseProjektRegiePosition,
                                    ByVal objLabourNode As System.Xml.XmlNode, ByVal objExternalServiceNode As System.Xml.XmlNode,
                                    ByVal UnterPosCollection As clsBasePositionCollection)
        ' Filled by LabourNodeAuswerten; the unit labour price may be converted to a per-minute
        ' price there.
        Dim dblLohnGP As Double = 0 'WIslandkalkulationsspeicher
        Dim dblLohnEP As Double = 0 'WIslandkalkulationsspeicher
        'Menge enthält die Paketmenge, von der die Unterpositionen abhängen - hierbei darf die Multiplikation mit manpower frei von Rundung auf Einzelartikel verbleiben!
        Dim dblPosMenge As Double = objPos.Menge

        ' Labour data first sets Lohnminuten on the position; a position that cannot carry a price
        ' per labour minute gets its labour moved into a separate additional row.
        If Not objLabourNode Is Nothing Then
            LabourNodeAuswerten(objLabourNode, objPos, dblLohnEP, dblLohnGP)
            If Not objPos.UnterstütztPreisProLohnminute Then
                'Hier wird eine Lohnposition im Preis pro Pos Modus angelegt. Es entfällt die Menge, und bestenfalls die
                'Einzelposition, aber nicht das Paket. Das wird hier aufgeteilt.
                Dim dblLohnMin As Double = objPos.Lohnminuten
                ' When the original has a price, it is added to ResultCol unchanged and a new
                ' position from objZielCol becomes the labour row; a package end flag moves to
                ' that new row so the package still ends with its last entry; with no price, the
                ' original object itself is turned into the labour row.
                If objPos.GP > 0 Then
                    'Original-Position übertragen
                    ResultCol.Add(objPos)
                    If objPos.IsPaketEnde Then
                        objPos.IsPaketEnde = False
                        objPos = Me.objZielCol.CreatePosition(False)
                        objPos.IsPaketEnde = True
                    Else
                        objPos = Me.objZielCol.CreatePosition(False)
                    End If
                    ' The new row copies position number and short texts from the last result
                    ' entry, which is the original just added.
                    Dim LetztePos As clsBaseProjektRegiePosition = ResultCol(ResultCol.Count - 1)
                    objPos.OZFormatiert = LetztePos.OZFormatiert
                    objPos.Kurz1 = LetztePos.Kurz1
                    objPos.Kurz2 = LetztePos.Kurz2
                    objPos.Kurz3 = LetztePos.Kurz3
                    LetztePos = Nothing
                End If
                objPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Zusatzposition
                objPos.EK = dblLohnEP
                objPos.Multi = 1
                ' The labour quantity is minutes times the original quantity, e.g. 30 minutes at
                ' Menge 4 gives 120, each at the per-minute EK; if LohnEP is 0 the quantity is
                ' left as it was.
                If dblLohnEP > 0 Then objPos.Menge = dblLohnMin * dblPosMenge
                objPos.AddSonstDaten(0, "iopd: automatisch angelegter Lohnanteil")
            End If
        End If

        'Fremdleistungsanteile verarbeiten
        '##############EKNODE##############
        If Not objExternalServiceNode Is Nothing Then
            ' For positions that support external services, the service data goes into a
            ' sub-position row; when the original has a price it is saved first, as a copy in the
            ' sub-position collection if one is given, otherwise directly into ResultCol, and a
            ' fresh position takes the service data.
            If objPos.UnterstütztFremdleistung Then
                'Teile: In UserControl muss für Unterpositionenfeld, wenn Positionen multipliziert werden die Unterpositionen mitabgerechnet werden.

                If objPos.GP > 0 Then
                    'Original-Position übertragen
                    Dim newUPos As clsBaseProjektRegiePosition = Nothing
                    If Not UnterPosCollection Is Nothing Then
                        newUPos = UnterPosCollection.CreatePosition(False)
                        newUPos.CopyFrom(objPos)
                        UnterPosCollection.Append(newUPos)

                        ' Called after every Append to a sub-position collection in this method.
                        UnterPosCollection.CalcUPos2Position(True, True)
                        objPos = UnterPosCollection.CreatePosition(False)
                    Else
                        ResultCol.Add(objPos)
                        If objPos.IsPaketEnde Then
                            objPos.IsPaketEnde = False
                            objPos = Me.objZielCol.CreatePosition(False)
                            objPos.IsPaketEnde = True
                        Else
                            objPos = Me.objZielCol.CreatePosition(False)
                        End If
                    End If
                    ExternalServiceNodeAuswerten(objExternalServiceNode, objPos)
                    ' In the sub-position branch this is still the last entry of ResultCol, not
                    ' the copy just appended to UnterPosCollection, so the number and texts come
                    ' from that entry.
                    Dim LetztePos As clsBaseProjektRegiePosition = ResultCol(ResultCol.Count - 1)
                    objPos.OZFormatiert = LetztePos.OZFormatiert
                    objPos.Kurz1 = LetztePos.Kurz1
                    objPos.Kurz2 = LetztePos.Kurz2
                    objPos.Kurz3 = LetztePos.Kurz3
                    LetztePos = Nothing
                Else
                    ExternalServiceNodeAuswerten(objExternalServiceNode, objPos)
                End If

                objPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Unterposition
            Else
                ' For positions without external-service support, the service is split off in the
                ' same way but becomes an additional row tagged with a note; in the ResultCol
                ' branch the new row first gets the original quantity, which EXTERNAL_SERVICE_QTY
                ' may then replace.
                If objPos.GP > 0 Then
                    'Original-Position übertragen
                    Dim newUPos As clsBaseProjektRegiePosition = Nothing
                    If Not UnterPosCollection Is Nothing Then
                        newUPos = UnterPosCollection.CreatePosition(False)
                        newUPos.CopyFrom(objPos)
                        UnterPosCollection.Append(newUPos)

                        UnterPosCollection.CalcUPos2Position(True, True)
                        objPos = UnterPosCollection.CreatePosition(False)
                    Else
                        ResultCol.Add(objPos)
                        If objPos.IsPaketEnde Then
                            objPos.IsPaketEnde = False
                            objPos = Me.objZielCol.CreatePosition(False)
                            objPos.IsPaketEnde = True
                        Else
                            objPos = Me.objZielCol.CreatePosition(False)
                        End If
                        objPos.Menge = dblPosMenge
                    End If
                    ExternalServiceNodeAuswerten(objExternalServiceNode, objPos)
                    Dim LetztePos As clsBaseProjektRegiePosition = ResultCol(ResultCol.Count - 1)
                    objPos.OZFormatiert = LetztePos.OZFormatiert
                    objPos.Kurz1 = LetztePos.Kurz1
                    objPos.Kurz2 = LetztePos.Kurz2
                    objPos.Kurz3 = LetztePos.Kurz3
                    LetztePos = Nothing
                    objPos.AddSonstDaten(0, "iopd: automatisch angelegter Fremdleistungsanteil")
                Else
                    ' Without a price of its own, the original position takes the service values
                    ' directly and changes its line type.
                    ExternalServiceNodeAuswerten(objExternalServiceNode, objPos)
                End If

                objPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Zusatzposition
            End If
        End If

        'Die direkt übergeordnete Position ist der Parent dieser Unterposition.
        If Not UnterPosCollection Is Nothing Then
            Dim newUPos2 As clsBaseProjektRegiePosition = UnterPosCollection.CreatePosition(False)
            newUPos2.CopyFrom(objPos)
            UnterPosCollection.Append(newUPos2)

            UnterPosCollection.CalcUPos2Position(True, True)

        Else
            ResultCol.Add(objPos)
        End If
    End Sub

    ''' <summary>
    ''' Resets both results, reads the LABOUR children, writes Lohnminuten directly to the position,
    ''' and then applies the per-unit conversion.
    ''' </summary>
    Private Sub LabourNodeAuswerten(ByVal objLabourNode As System.Xml.XmlNode, ByVal objPos As clsBaseProjektRegiePosition,
                                    ByRef LohnEP As Double, ByRef ResultLohnGP As Double)
        Dim dblWerteinheit As Double
        Dim arrLohnArt As String = ""

        LohnEP = 0
        ResultLohnGP = 0

        'Dieser Fall muß vor dem Anlegen von Pos 1 abgefangen werden.
        For Each LohnEIG As System.Xml.XmlNode In objLabourNode.ChildNodes
            Select Case LohnEIG.Name
                ' Labour kind is matched but not evaluated.
                Case cMarkerLABOUR_KIND
                Case cMarkerLABOUR_PRICEAMOUNT : LohnEP = Val(LohnEIG.InnerText)
                Case cMarkerLABOUR_UNIT : arrLohnArt = LohnEIG.InnerText
                Case cMarkerLABOUR_PRICE_BASE : dblWerteinheit = Val(LohnEIG.InnerText)
                Case cMarkerLABOUR_TIME : objPos.Lohnminuten = Val(LohnEIG.InnerText)
                Case cMarkerLABOUR_TOTALPRICE : ResultLohnGP = Val(LohnEIG.InnerText)
            End Select
        Next
        ' Only the unit "MIN" is converted: e.g. LABOUR_PRICEAMOUNT 45 with PRICE_BASE 60 gives
        ' 0.75, stored as PreisProLohnMinute when the position supports it and otherwise returned
        ' as LohnEP; a missing or zero base skips the division, and other units are only printed
        ' to the debug output.
        If arrLohnArt = "MIN" Then
            If objPos.UnterstütztPreisProLohnminute Then
                If dblWerteinheit > 0 Then
                    objPos.PreisProLohnMinute = UtilDouble.SetNachkomma(LohnEP / dblWerteinheit, 6)
                End If
            Else
                If dblWerteinheit > 0 Then
                    LohnEP = LohnEP / dblWerteinheit
                End If
            End If
        Else : Debug.Print(arrLohnArt)
        End If
    End Sub

    ''' <summary>
    ''' Reads one EXTERNAL_SERVICE element into the position: unit, quantity and BASEPRICE as EK go
    ''' straight to the position, while the unit price and its base are used only to derive Multi.
    ''' </summary>
    Private Sub ExternalServiceNodeAuswerten(ByVal objExternalServiceNode As System.Xml.XmlNode, ByVal objPos As clsBaseProjektRegiePosition)
        Dim arrExternalServiceArt As String = ""
        Dim dblFLEP As Double = 0
        Dim dblWerteinheitFLE As Double = 1

        For Each FremdleistungEIG As System.Xml.XmlNode In objExternalServiceNode.ChildNodes
            Select Case FremdleistungEIG.Name
                Case cMarkerEXTERNAL_SERVICE_KIND
                Case cMarkerEXTERNAL_SERVICE_PRICEAMOUNT : dblFLEP = Val(FremdleistungEIG.InnerText)
                ' A PRICE_BASE of 0 or a non-numeric text gives 0, which makes the Double division
                ' below return Infinity or NaN instead of raising an error.
                Case cMarkerEXTERNAL_SERVICE_PRICE_BASE : dblWerteinheitFLE = Val(FremdleistungEIG.InnerText) 'Evtl. auf 1 prüfen
                Case cMarkerEXTERNAL_SERVICE_UNIT : objPos.Einheit = FremdleistungEIG.InnerText
                Case cMarkerEXTERNAL_SERVICE_VAT
                Case cMarkerEXTERNAL_SERVICE_QTY : objPos.Menge = Val(FremdleistungEIG.InnerText)
                Case cMarkerEXTERNAL_SERVICE_TOTALPRICE
                Case cMarkerEXTERNAL_SERVICE_BASEPRICE : objPos.EK = Val(FremdleistungEIG.InnerText)
            End Select
        Next
        'Einzelpreis in Grundeinheit umrechnen für Netto-Bedarfsrechnung bzw. Export prüfen.
        If objPos.EK > 0 Then
            ' Multi is unit price divided by base divided by EK, e.g. 120 / 1 / 100 = 1.2; when EK
            ' is not above 0, Multi is left unchanged.
            objPos.Multi = dblFLEP / dblWerteinheitFLE / objPos.EK  'Die Stückwerteinheitsprobleme sind ziemlich kritisch!
        End If
    End Sub

    ''' <summary>
    ''' Overridable so derived classes can write a different version text; the default adds a
    ''' VERSION child element with "0.94" under the root.
    ''' </summary>
    Protected Overridable Sub SetExportVersionNr(ByVal RootNode As Xml.XmlNode)
        RootNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(RootNode.OwnerDocument, cMarkerVersion, "0.94"))
    End Sub



    ''' <param name="PosCol">Originalcollection, exportierte Positionen über PosWKZID suchen.</param>
    ''' <param name="ExportPosCol">Enthält nur die zu exportierenden Positionen (ggf. alternativ reduziert). Hiermit kann ParentPos bestimmt werden.</param>
    ''' <param name="AuftragStatusText">Enthält einen Namen wie z.B. "Angebot", "Auftrag" entsprechend der Exportwahl.</param>
    ''' <param name="PosWKZID">Bestimmt, welche Preise exportiert werden sollen.</param>
    Public Function Export(ByVal PosCol As clsBasePositionCollection, ByVal ExportPosCol As Collection(Of clsBaseProjektRegiePosition), ByVal AuftragStatusText As String, ByVal PosWKZID As Byte, ByVal KurztextExportieren As Boolean, ByVal LangtextExportieren As Boolean) As Xml.XmlDocument
        ' Builds a new document: root, version, head, then one ExportPosition chain per top-level
        ' group from ExportPosCol; PosCol supplies only the order number used as project name.
        Dim aXMLDoc As New Xml.XmlDocument

        Dim tmpCurNode As Xml.XmlNode
        Dim tmpRootNode As Xml.XmlNode

        Dim tmpExportCol As New Collection(Of clsBaseProjektRegiePosition)

        'Root-Node
        tmpRootNode = aXMLDoc.AppendChild(aXMLDoc.CreateElement(cMarkerPROJECTDATA))
        'Version eintragen
        Me.SetExportVersionNr(tmpRootNode)

        tmpCurNode = tmpRootNode.AppendChild(aXMLDoc.CreateElement(cMarkerPROJECTHEAD))

        ' GENERATORINFO and GENERATION_DATE sit directly under PROJECTHEAD, where
        ' VerarbeiteKopfdaten also looks for them.
        tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerGENERATORINFO, "quatero"))
        tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerGENERATION_DATE, Date.Today.ToString("yyyy-MM-dd")))
        ' From here tmpCurNode is PROJECTINFO, so project name, type, creator and currency are all
        ' written inside it.
        tmpCurNode = tmpCurNode.AppendChild(aXMLDoc.CreateElement(cMarkerPROJECTINFO))

        tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerPROJECTNAME, PosCol.AuftragNr))
        If AuftragStatusText <> "" Then
            tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerPROJECTTYPE, AuftragStatusText))
        End If
        tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerPROJECTCREATOR, ZugriffRecht.GetCurrentUserName))

        tmpCurNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(aXMLDoc, cMarkerCURRENCY, Waehrung.GetWaehrung(PosWKZID).DINWKZ))

        Dim intCountExport As Integer = 0
        Dim ExportPos As clsBaseProjektRegiePosition

        ' ExportPosition returns the last position it wrote, and the loop resumes right after that
        ' one, e.g. with [A, A1, A2, B] a call for A that returns A2 continues at index 3; a
        ' Nothing result ends the export.
        Do While intCountExport < ExportPosCol.Count
            ' Top-level positions get Z_Pos as parent type and an empty SetPublicNode, so they are
            ' written with PUBLIC "true" unless they are sub-positions.
            ExportPos = Me.ExportPosition(ExportPosCol.ElementAt(intCountExport), tmpRootNode, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos, ExportPosCol, KurztextExportieren, LangtextExportieren, "")
            If Not ExportPos Is Nothing Then
                intCountExport = ExportPosCol.IndexOf(ExportPos) + 1
            Else : Exit Do
            End If
        Loop

        Return aXMLDoc
    End Function

    ''' <summary>
    ''' Exportiert eine Position und untergeordnete Positionen und prüft hierbei anhand der ParentZeilentypen, ob Positionen exportiert werden dürfen.
    ''' </summary>
    ''' <param name="Pos">Bezug zu einer in GetExportPosCol mitgelieferten Position.</param>
    ''' <param name="ParentNode">Hier werden unterordnend Node eingefügt.</param>
    ''' <param name="ParentZeilentyp">Übergeben wird der Zeilentyp der Vaterposition, um festzustellen, ob z.B. eine alternative Position eingefügt werden muß.</param>
    ''' <param name="ExportCol"> [required] Enthält die zu exportierenden Positionen. Wird von Position a: neu eingelesen + 1 zu position b:</param>
    ''' <param name="KurztextExportieren"> [required] Bestimmt, ob Kurztexteinträge abgerufen werden.</param>
    ''' <param name="LangtextExportieren"> [required] Bestimmt, ob Langtexteinträge abgerufen werden.</param>
    ''' <param name="SetPublicNode"> Wenn "", wird public node nicht exportiert.</param>
    ''' <returns>Die zuletzt exportierte Position oder Nothing.</returns>
    Protected Function ExportPosition(ByVal Pos As clsBaseProjektRegiePosition, ByVal ParentNode As Xml.XmlNode, _
                                    ByVal ParentZeilentyp As evrovanProjektauftrag.AuftragPositionsarten, ByVal ExportCol As Collection(Of clsBaseProjektRegiePosition),
                                    ByVal KurztextExportieren As Boolean, ByVal LangtextExportieren As Boolean,
                                    ByVal SetPublicNode As String) As clsBaseProjektRegiePosition
        Dim newPosNode As Xml.XmlNode
        Dim newSubNode As Xml.XmlNode

        ' Each position becomes a POSITION element under ParentNode and always has a
        ' POSITIONNUMBER, a POSITION_CHARA, a POSITION_VAT and a POSITION_TOTALPRICE.
        newPosNode = ParentNode.AppendChild(ParentNode.OwnerDocument.CreateElement(cMarkerPOSITION))
        newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITIONNUMBER, Pos.OZFormatiert))
        ' Short text is written when requested, or when there is no long text, so text-only
        ' positions still export something, e.g. with KurztextExportieren False, Langtext "" and
        ' Kurztext "X", the short text is exported.
        If (KurztextExportieren OrElse Pos.Langtext = "") AndAlso Not Pos.GetKurztext = "" Then
            newSubNode = newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerTEXT, Pos.GetKurztext))
            clsXMLObjectPropertyConnector.SetAttribute(newSubNode, cMarkerType, cMarkerShortdescription)
            clsXMLObjectPropertyConnector.SetAttribute(newSubNode, "format", "unformatted")
        End If
        ' Long text is written when requested or when there is no short text, and only if it is
        ' not empty.
        If (LangtextExportieren OrElse Pos.GetKurztext = "") AndAlso Not Pos.Langtext = "" Then 'Bearbeitung 16.10.2008: OrElse GetKurztext = "" ergänzt für Textpositionen.
            newSubNode = newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerTEXT, Pos.Langtext))
            clsXMLObjectPropertyConnector.SetAttribute(newSubNode, cMarkerType, cMarkerLongdescription)
            'Exportformat prüfen.
            If Pos.LangtextIsRTF Then
                clsXMLObjectPropertyConnector.SetAttribute(newSubNode, "format", "rtf")
            Else : clsXMLObjectPropertyConnector.SetAttribute(newSubNode, "format", "unformatted")
            End If

        End If

        If Pos.Alternativ Then
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_CHARA, cMarkerAlternate))
        ElseIf Pos.Eventual Then
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_CHARA, cMarkerProvis))
        Else
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_CHARA, cMarkerNormal))
        End If

        'Export PriceAmount (EP):
        If Not Pos.IsHierarchiestufe AndAlso Not Pos.HatUnterPos Then
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_PRICEAMOUNT, Pos.GP.ToString("0.00")))
        End If

        ' The VAT rate from the parent Vorgang is multiplied by 100 and rounded to a whole number,
        ' e.g. a rate of 0.19 is written as "19".
        newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_VAT, (Pos.ParentVorgang.GetMWSTSatz(1) * 100).ToString("0")))
        If Pos.Einheit <> "" Then _
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_UNIT, objISOEinheiten.GetISOEinheit(Pos.Einheit)))

        'Menge
        If Not Pos.IsHierarchiestufe AndAlso Not Pos.HatUnterPos Then _
        newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_QTY, Pos.Menge.ToString))

        newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPOSITION_TOTALPRICE, Pos.GP.ToString("0.00")))

        'Periodische Tags und Child Positionen verarbeiten.
        If Pos.IsUnterPos Then
            newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPUBLIC, "false"))
        Else
            If SetPublicNode = "" Then
                newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPUBLIC, "true"))
            Else : newPosNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerPUBLIC, SetPublicNode))
            End If
        End If

        Dim tmpPos As clsBaseProjektRegiePosition
        If Pos.HatUnterPos Then
            ' Sub-positions are written inside this POSITION element with ExportCol Nothing, so
            ' each call writes just its own element and returns without looking at siblings.
            For Each UPos As clsBaseProjektRegiePosition In Pos.Unterpositionen.Items
                ExportPosition(UPos, newPosNode, Pos.Zeilentyp, Nothing, KurztextExportieren, LangtextExportieren, "")
            Next
        Else
            If Not Pos.IsHierarchiestufe AndAlso Not Pos.HatUnterPos Then
                ' Labour is written only when LohnEP is above 0 and the position supports
                ' per-minute pricing; the price is given per 60 minutes, e.g. 0.75 per minute
                ' becomes 45.0000 with base 60 and unit MIN.
                If Pos.LohnEP > 0 Then
                    Dim LohnNode As System.Xml.XmlNode = newPosNode.AppendChild(newPosNode.OwnerDocument.CreateElement(cMarkerLABOUR))
                    LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_KIND, "craftsman"))
                    If Pos.UnterstütztPreisProLohnminute Then
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_PRICEAMOUNT, (Pos.PreisProLohnMinute * 60).ToString("0.0000")))
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_PRICE_BASE, "60"))
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_UNIT, "MIN"))
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_VAT, (Pos.ParentVorgang.GetMWSTSatz(1) * 100).ToString("0")))
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_TIME, Pos.Lohnminuten.ToString("0.0000")))
                        ' A second LABOUR_PRICEAMOUNT with LohnEP follows the first, and because
                        ' the import keeps the last value for repeated elements, it is this one
                        ' that LabourNodeAuswerten divides by 60.
                        LohnNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerLABOUR_PRICEAMOUNT, Pos.LohnEP))
                    End If
                End If

                ' Only rows of type Unterposition get an EXTERNAL_SERVICE element, the same type
                ' the import gives to service rows; with base 1 and BASEPRICE as EK, a re-import
                ' derives Multi as FremdEP / EK.
                If Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Unterposition Then
                    Dim FreLNode As System.Xml.XmlNode = newPosNode.AppendChild(newPosNode.OwnerDocument.CreateElement(cMarkerEXTERNAL_SERVICE))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_KIND, "external"))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_PRICEAMOUNT, Pos.FremdEP.ToString("0.0000")))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_PRICE_BASE, "1"))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_UNIT, objISOEinheiten.GetISOEinheit(Pos.Einheit)))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_VAT, (Pos.ParentVorgang.GetMWSTSatz(1) * 100).ToString("0")))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_QTY, Pos.Menge.ToString("0.000")))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_TOTALPRICE, Pos.GP.ToString("0.00")))
                    FreLNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(newPosNode.OwnerDocument, cMarkerEXTERNAL_SERVICE_BASEPRICE, Pos.EK.ToString("0.0000")))
                End If
            End If
        End If

        'nächste Position verarbeiten

        'Hier wird überhaupt nicht der richtige Zustand im DataView gehalten! Vermutlich erst bei einem CLEAR general der PositionsCol.

        Try
            ' The next position is the element after Pos in ExportCol; after the last element
            ' ElementAt throws, the exception is caught and tmpPos becomes Nothing.
            If ExportCol Is Nothing Then
                tmpPos = Nothing
            Else : tmpPos = ExportCol.ElementAt(ExportCol.IndexOf(Pos) + 1)
            End If
        Catch ex As Exception
            tmpPos = Nothing
        End Try

        'Wenn die aktuelle Position eine Hierarchiestufe höhe als die folgende Position ist, dann exports damit die Rekursion abgebrochen.
        If Not tmpPos Is Nothing Then
            Dim tmpRetPos As clsBaseProjektRegiePosition
            'Wenn die folgende position die selbe Hierarchiestufe hat, dann exportieren und dem folgenden Node wiederholen.
            If tmpPos.HierarchieGleich(Pos) = True Then

                'Verarbeitung bündig machen, Text und alles vor Paket anzeigen.
                'Verlangt aber eine Rückprüfung nach jedem Aufsteigen des Rückgabewerts!
                If Pos.IsPaketAnfang Then
                    ' When Pos is a package start, PaketOhneEinzelartikel decides whether the
                    ' following position is written with PUBLIC "false" or with the current
                    ' SetPublicNode.
                    If Pos.PaketOhneEinzelartikel Then
                        tmpRetPos = ExportPosition(tmpPos, ParentNode, ParentZeilentyp, ExportCol, KurztextExportieren, LangtextExportieren, "false")
                    Else
                        tmpRetPos = ExportPosition(tmpPos, ParentNode, ParentZeilentyp, ExportCol, KurztextExportieren, LangtextExportieren, SetPublicNode)
                    End If
                End If

                tmpRetPos = ExportPosition(tmpPos, ParentNode, ParentZeilentyp, ExportCol, KurztextExportieren, LangtextExportieren, SetPublicNode)
                'Wenn nun tmpPos die vorhergehende höheren Hierarchiestufe aufweist, dann verlassen.
            ElseIf tmpPos.HierarchieHöher(Pos) = True Then
                Return Pos
            Else
                ' A deeper next position is written inside this POSITION element, with this
                ' position's line type as its parent type.
                tmpRetPos = ExportPosition(tmpPos, newPosNode, Pos.Zeilentyp, ExportCol, KurztextExportieren, LangtextExportieren, SetPublicNode)
            End If

            'Wenn aktuelle Position der höheste Hierarchiestufe hergibt, also Ketten, dann Pos übergeben.
            If Not tmpRetPos Is Nothing Then
                Try
                    ' After a chain of children, the position after the last one written decides
                    ' what happens at this level.
                    tmpPos = ExportCol.ElementAt(ExportCol.IndexOf(tmpRetPos) + 1)
                Catch ex As Exception
                    tmpPos = Nothing
                End Try
            End If

            If Not tmpPos Is Nothing Then
                If tmpPos.HierarchieGleich(Pos) = True Then
                    ' Trace: for [A, A1, A2, B] with HierarchieGleich true for (A2, A1) and (B,
                    ' A), and HierarchieHöher true for B against A2 and A1, A1 is nested under A,
                    ' A2 goes beside A1, and both A2 and A1 return A2; A then finds B on its own
                    ' level and writes it as a sibling, and B is returned to Export.
                    Return ExportPosition(tmpPos, ParentNode, ParentZeilentyp, ExportCol, KurztextExportieren, LangtextExportieren, SetPublicNode)
                ElseIf tmpPos.HierarchieHöher(Pos) = True Then
                    Return tmpRetPos
                End If
            End If
            ' Reached when nothing follows or the following position is deeper, and then passes on
            ' the last position written below this one.
            Return tmpRetPos
        Else : Return Pos
        End If
    End Function
End Class
