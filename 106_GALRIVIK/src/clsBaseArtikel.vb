' Holds one catalog item, such as a book or other medium, as a serializable set of bibliographic
' data, supplier numbers, prices, stock figures, and shopping-cart and order state. Almost all of
' it is exposed as plain get/set properties over private fields. A few members add behavior:
' several getters trim text, the supplier-number setters strip spaces, two date setters turn
' Nothing into an empty string, and the Preise, Rechnungsadresse and Lieferadresse getters create
' an empty object on first read. Titel falls back through SachTitel, Kurztitel and Untertitel when
' no title is stored. toArtikelStruct copies a subset of values into a SOAP ArtikelStruct,
' getKundenadresse looks up and caches a customer address, and Clone returns a shallow copy that
' shares every collection and object with the original.
Imports GALRIVIK.ObjectHandler

<Serializable()> _
Partial Public Class clsBaseArtikel
    Implements ICloneable

    ''' <summary>
    ''' Lock object used only by the Image property. Because Clone copies fields memberwise, a clone
    ''' and its original lock on this same object, so their Image accesses are serialized against
    ''' each other too.
    ''' </summary>
    Private synclocker As New Object

    ''' <summary>
    ''' Despite its prefix, this field is a String. It has no initializer, so LfdNrIntern returns
    ''' Nothing, not "", until something assigns it.
    ''' </summary>
    Private intlfdNrIntern As String
    ''' <summary>
    ''' Created eagerly, so Autoren is non-Nothing on a fresh instance. Unlike Preise, there is no
    ''' lazy re-creation if a caller assigns Nothing, and the constructor's Autoren.Add depends on
    ''' the collection existing.
    ''' </summary>
    Private objAutoren As clsAutorenCollection = New clsAutorenCollection()
    ''' <summary>
    ''' Created eagerly, and the Preise getter also re-creates it whenever it has become Nothing.
    ''' That way callers such as the full constructor and toArtikelStruct can index or add without a
    ''' null check.
    ''' </summary>
    Private objPreise As clsArtikelPreisCollection = New clsArtikelPreisCollection()
    ''' <summary>
    ''' Kept as a separate collection instance from objPreise. Nothing in this class copies between
    ''' the two, so keeping them in step is up to the callers.
    ''' </summary>
    Private objPreiseOriginal As clsArtikelPreisCollection = New clsArtikelPreisCollection()
    ''' <summary>
    ''' Starts as Nothing, and PreisWWS returns Nothing until a price is assigned. The AmazonPreise
    ''' object further down starts the same way.
    ''' </summary>
    Private objPreisWWS As clsArtikelPreis
    ''' <summary>
    ''' List of EANs, kept apart from the single strEAN and strEAN2 strings. No code here keeps the
    ''' collection and those strings consistent.
    ''' </summary>
    Private objEANs As clsArtikelEANCollection = New clsArtikelEANCollection()
    ''' <summary>
    ''' Both address objects are created up front, so AdresseVerlag and AdresseAnbieter return an
    ''' empty address rather than Nothing on a new item.
    ''' </summary>
    Private objVerlagAdresse As clsBaseAdresse = New clsBaseAdresse()
    Private objAnbieterAdresse As clsAnbieterAdresse = New clsAnbieterAdresse()
    ''' <summary>
    ''' These two collections have no initializer, so Schlagwort and WeitereBilder return Nothing
    ''' until assigned. In contrast, Stichwort, Hinweise and the other collections below start out
    ''' empty.
    ''' </summary>
    Private colSchlagwort As clsBaseCollection
    Private colWeitereBilder As clsBaseCollection
    Private colSprachSchluessel As clsBaseCollection = New clsBaseCollection
    Private colStichwort As clsBaseCollection = New clsBaseCollection
    Private colHinweise As clsBaseCollection = New clsBaseCollection
    Private colRechtlicheHinweise As clsBaseCollection = New clsBaseCollection
    Private colRabatt As clsBaseCollection = New clsBaseCollection
    Private colRabattStaffel As clsBaseCollection = New clsBaseCollection
    Private colFilialbestände As clsBaseCollection = New clsBaseCollection
    Private colWWSInfo As clsBaseCollection = New clsBaseCollection
    Private objAmazonPreise As clsAmazonPreise
    Private colAuflagen As clsBaseCollection = New clsBaseCollection
    Private colSprachen As clsBaseCollection = New clsBaseCollection
    ''' <summary>
    ''' Order addresses start as Nothing. Their getters replace Nothing with a new empty
    ''' clsBaseBestellAdresse the first time they are read.
    ''' </summary>
    Private objRechnungsadresse As clsBaseBestellAdresse
    Private objLieferadresse As clsBaseBestellAdresse
    ''' <summary>
    ''' Starts as Nothing. getKundenadresse fills it on demand when customer management can resolve
    ''' Abholername.
    ''' </summary>
    Private objKundenAdresse As clsKundenAdresse
    ''' <summary>
    ''' Track list and bundle contents start as Nothing and are only set from outside. The
    ''' isBundleArtikel flag does not create the bundle collection.
    ''' </summary>
    Private objTrackliste As clsBaseCollection
    Private objBundleArtikel As clsBundleCollection

    ''' <summary>
    ''' Most text fields start as "", so their getters return "" rather than Nothing unless a caller
    ''' explicitly assigns Nothing.
    ''' </summary>
    Private strArtikelID As String = ""
    Private strWarGrIndex As String = ""
    Private strWarengruppe As String = ""
    Private strQuelleWarengruppe As String = ""
    Private strTitel As String = ""
    Private strOriginalTitel As String = ""
    Private strTitelTranslated As String = ""
    Private strSachtitel As String = ""
    Private strTitelBand As String = ""
    Private strUntertitel As String = ""
    Private strKurztitel As String = ""
    Private strReihe As String = ""
    Private strAuflage As String = ""
    Private strEinband As String = ""
    Private strErscheinungsJahr As String = ""
    Private strEAN As String = ""
    Private strEAN2 As String = ""
    Private strISBN As String = ""
    ''' <summary>
    ''' Both fields back the *Formatiert properties: EANFormatiert reads and writes
    ''' strEANUnformatiert, and ISBNFormatiert reads and writes strISBNUnformatiert.
    ''' </summary>
    Private strEANUnformatiert As String = ""
    Private strISBNUnformatiert As String = ""
    Private strBand As String = ""
    Private strVerlag As String = ""
    Private strKlappentext As String = ""
    Private strBratavanNummer As String = ""
    Private strBratavanArtikelNummer As String = ""
    Private strUmbreitNummer As String = ""
    Private strKNVNummer As String = ""
    Private strKOENummer As String = ""
    Private strZusatztext As String = ""
    Private strImageURL As String = ""
    Private strImageURLBIG As String = ""
    Private strSeitenAnzahl As String = ""
    Private strAbmessungen As String = ""
    Private strGewicht As String = ""
    Private strSprache As String = ""
    Private strFSK As String = ""
    Private strAltersempfehlung As String = ""
    Private strBeilage As String = ""
    Private strAustriaLagersiegel As String = ""
    Private strBarsortimentSiegel As String = ""
    Private strSBZNummer As String = ""
    Private strEDISNummer As String = ""
    Private strHerausgeber As String = ""
    Private strSchulbuchnummer As String = ""
    Private strZugangsdatum As String = ""
    Private strAenderungsdatum As String = ""
    Private strErfassungsdatum As String = ""
    Private strErscheinungsdatum As String = ""
    Private strLieferbarkeitsdatum As String = ""
    Private strPreisAenderugsdatum As String = ""
    Private strPackungsgroeße As String = ""
    Private strRemissionsrecht As String = ""
    Private strMengeLieferbar As String = ""
    ''' <summary>
    ''' Unlike the other text fields, this one starts with a fixed non-empty text. MengeAufLager
    ''' therefore returns that text, not "", until a stock figure is stored.
    ''' </summary>
    Private strMengeAufLager As String = "-/-/-"
    Private strDatenbankHerkunft As String = ""
    Private strMeldeNummer As String = ""
    Private strMeldeText As String = ""
    Private strRabatt As String = ""
    Private strBestellnumer As String = ""
    Private strProdukttyp As String = ""
    Private strZielgruppe As String = ""
    Private strZusatztextAutor As String = ""
    Private strReihenKZL As String = ""
    Private strReihenText As String = ""
    Private strVerlagsreihe As String = ""
    Private strAudioURL As String = ""
    Private strVideoURL As String = ""
    Private strPDFURL As String = ""

    ''' <summary>
    ''' Only the Image property reads or writes this field, and always under synclocker.
    ''' </summary>
    Private imgImage As Image = Nothing
    ''' <summary>
    ''' Typed as Object, so AudioFile accepts any value without conversion. Whatever is stored must
    ''' itself be serializable for the class to serialize.
    ''' </summary>
    Private objAudio As Object = Nothing

    ''' <summary>
    ''' Numeric dimensions start at 0 and are independent of the free-text strAbmessungen. Setting
    ''' one does not update the other.
    ''' </summary>
    Private dblLänge As Double = 0
    Private dblHöhe As Double = 0
    Private dblBreite As Double = 0

    Private blnMarkiert As Boolean = False
    Private blnLieferbar As Boolean = False

    Private strSeriesIdentifier As String = ""
    Private strHierarchyIdentifier As String = ""

    Private strLibrasLieferantNr As String = ""

    ''' <summary>
    ''' Order quantity defaults to 1, so a new item is ready to order a single copy. Nothing here
    ''' enforces a minimum, so 0 or negative values are accepted.
    ''' </summary>
    Private intMengeBestellen As Integer = 1
    Private intMengeZugewiesen As Integer = 0

    Private blnPartieNutzen As Boolean = False
    Private blnIsBundleArtikel As Boolean = False

    'Neue Felder
    Private strVLBID As String = ""
    Private strVLB_VerlagID As String = ""

    Private strUrsprungsland As String = ""
    Private strPublikationsort As String = ""
    Private strZolltarifnummer As String = ""
    Private strEUGefahrenwarnung As String = ""
    Private strErstverkaufstag As String = ""
    Private strAnkündigungstermin As String = ""
    Private strProduktform_Detailliert As String = ""

    'Felder für Warenkorb
    Private strSellerName As String = ""
    Private strSellerCountry As String = ""
    Private strSellerID As String = ""
    Private strComment As String = ""
    Private strVersandart As String = ""
    Private strVersandkosten As String = ""
    Private strVersandNachLand As String = ""

    Private strASIN As String = ""
    Private strPageURL As String = ""
    Private strCustomerReviewsURL As String = ""

    Private colLesermeinung As clsBaseCollection = New clsBaseCollection


    Private strSellerRating As String = ""

    Private blnInWarenkorb As Boolean = False

    Private strBestellkennzeichen As String = ""
    Private strAbteilungskennzeichen As String = ""
    Private strLibrasArtikelnummer As String = ""

    Private blnNotizzettelMarkiert As Boolean = False
    ''' <summary>
    ''' The only cart or notes flag that defaults to True. A new item therefore counts as marked in
    ''' the cart until a caller clears it.
    ''' </summary>
    Private blnWarenkorbMarkiert As Boolean = True
    Private blnLagerServerAbgerufen As Boolean = False
    Private blnBestelldatenEingetragen As Boolean = False
    Private blnLagerBestellung As Boolean = False
    Private strAllgemeinesStichwort As String = ""
    ''' <summary>
    ''' No initializer, so like the other Booleans without one it starts as False by language
    ''' default.
    ''' </summary>
    Private blnArtikelWurdeBestellt As Boolean
    Private strVerkaufsranking As String = ""
    Private blnSchreibschutzNotizzettelAktiv As Boolean = False
    Private blnHervorhebenBestellbuch As Boolean = False

    'Felder für Artikeldetail
    Private strNeuAuflage As String = ""
    Private strLaufzeit As String = ""
    Private strEbookFormat As String = ""
    Private strEbookKopierschutz As String = ""
    Private strEbookTextInfo As String = ""
    Private strEbookSalesPermission As String = ""
    Private strDownloadPfadEbook As String = ""
    Private strAutorenpaortait As String = ""

    Private blnVerlagsbestellung As Boolean = False
    ''' <summary>
    ''' Despite its prefix, this field holds text. VorbestellPreis exposes it as a String without
    ''' any numeric parsing.
    ''' </summary>
    Private dblVorbestellPreis As String = ""

    Private strBestellURL As String = ""
    Private strAntiquariatID As String = ""
    Private strBestellnummerBuchfreund As String = ""
    Private blnabweichendeLieferadresse As Boolean

    Private blnBestellsatzSpeichernOK As Boolean
    Private blnBestellungBuchfreundOK As Boolean

    Private blnVLBMediaAbgerufen As Boolean = False

    Private strVerlagsVerkehrsnummer As String = ""

    Private strKundenID As String = ""

    Private str_BELLETRA_ArtikelGUID As String = ""
    Private str_BELLETRA_ArtikelNummer As String = ""
    Private str_BELLETRA_KundenNr As String = ""
    Private str_BELLETRA_KundenGruppe As String = ""
    Private str_BELLETRA_AngebotsGUID As String = ""
    Private str_BELLETRA_GesuchsGUID As String = ""
    Private str_BELLETRA_MengeGesucht As String = ""
    Private strVersandkostenAusland As String = ""

    ''' <summary>
    ''' With no initializer, this holds the Date type's default value until BELLETRA_GueltigBis is
    ''' assigned.
    ''' </summary>
    Private dat_BELLETRA_GueltigBis As Date


    Private strUmbreitProduktgruppe As String = ""

    Private blnIsLeer As Boolean = False

    ''' <summary>
    ''' These three strings have no initializer and start as Nothing, unlike the "" defaults above.
    ''' getKundenadresse passes Abholername straight to the customer lookup, so it may receive
    ''' Nothing.
    ''' </summary>
    Private strPartie As String
    Private strAbholername As String
    Private strNotiz As String
    ''' <summary>
    ''' Enum fields start at the enum's zero value until Kondition and Verarbeitung are set.
    ''' </summary>
    Private enumKondition As Bestellkondition
    Private enumVerarbeitung As BestellVerarbeitung
    Private blnVormerken As Boolean

    Public Property UmbreitProduktgruppe() As String
        Get
            Return strUmbreitProduktgruppe
        End Get
        Set(ByVal Value As String)
            strUmbreitProduktgruppe = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing on a new item, because objTrackliste has no initializer. Callers must check
    ''' before enumerating.
    ''' </summary>
    Public Property TrackListe() As clsBaseCollection
        Get
            Return objTrackliste
        End Get
        Set(ByVal Value As clsBaseCollection)
            objTrackliste = Value
        End Set
    End Property

    Public Property PartieNutzen() As Boolean
        Get
            Return blnPartieNutzen
        End Get
        Set(ByVal Value As Boolean)
            blnPartieNutzen = Value
        End Set
    End Property

    Public Property BELLETRA_GueltigBis() As Date
        Get
            Return dat_BELLETRA_GueltigBis
        End Get
        Set(ByVal Value As Date)
            dat_BELLETRA_GueltigBis = Value
        End Set
    End Property

    Public Property BELLETRA_MengeGesucht() As String
        Get
            Return str_BELLETRA_MengeGesucht
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_MengeGesucht = Value
        End Set
    End Property

    Public Property BELLETRA_GesuchsGUID() As String
        Get
            Return str_BELLETRA_GesuchsGUID
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_GesuchsGUID = Value
        End Set
    End Property

    Public Property BELLETRA_AngebotsGUID() As String
        Get
            Return str_BELLETRA_AngebotsGUID
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_AngebotsGUID = Value
        End Set
    End Property

    Public Property BELLETRA_ArtikelGUID() As String
        Get
            Return str_BELLETRA_ArtikelGUID
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_ArtikelGUID = Value
        End Set
    End Property

    Public Property BELLETRA_ArtikelNummer() As String
        Get
            Return str_BELLETRA_ArtikelNummer
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_ArtikelNummer = Value
        End Set
    End Property

    Public Property BELLETRA_KundenNr() As String
        Get
            Return str_BELLETRA_KundenNr
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_KundenNr = Value
        End Set
    End Property

    Public Property BELLETRA_KundenGruppe() As String
        Get
            Return str_BELLETRA_KundenGruppe
        End Get
        Set(ByVal Value As String)
            str_BELLETRA_KundenGruppe = Value
        End Set
    End Property

    Public Property KundenID() As String
        Get
            Return strKundenID
        End Get
        Set(ByVal Value As String)
            strKundenID = Value
        End Set
    End Property

    Public Property Verlagsbestellung() As Boolean
        Get
            Return blnVerlagsbestellung
        End Get
        Set(ByVal Value As Boolean)
            blnVerlagsbestellung = Value
        End Set
    End Property

    Public Property AutorenPortrait() As String
        Get
            Return strAutorenpaortait
        End Get
        Set(ByVal Value As String)
            strAutorenpaortait = Value
        End Set
    End Property

    Public Property DownloadPfadEbook() As String
        Get
            Return strDownloadPfadEbook
        End Get
        Set(ByVal Value As String)
            strDownloadPfadEbook = Value
        End Set
    End Property

    Public Property EbookFormat() As String
        Get
            Return strEbookFormat
        End Get
        Set(ByVal Value As String)
            strEbookFormat = Value
        End Set
    End Property

    Public Property EbookKopierschutz() As String
        Get
            Return strEbookKopierschutz
        End Get
        Set(ByVal Value As String)
            strEbookKopierschutz = Value
        End Set
    End Property

    Public Property EbookTextInfo() As String
        Get
            Return strEbookTextInfo
        End Get
        Set(ByVal Value As String)
            strEbookTextInfo = Value
        End Set
    End Property

    Public Property EbookSalesPermission() As String
        Get
            Return strEbookSalesPermission
        End Get
        Set(ByVal Value As String)
            strEbookSalesPermission = Value
        End Set
    End Property

    Public Property Laufzeit() As String
        Get
            Return strLaufzeit
        End Get
        Set(ByVal Value As String)
            strLaufzeit = Value
        End Set
    End Property


    Public Property NeuAuflage() As String
        Get
            Return strNeuAuflage
        End Get
        Set(ByVal Value As String)
            strNeuAuflage = Value
        End Set
    End Property

    ''' <summary>
    ''' Collection of editions, separate from the single text Auflage property. The two are not
    ''' linked.
    ''' </summary>
    Public Property Auflagen() As clsBaseCollection
        Get
            Return colAuflagen
        End Get
        Set(ByVal Value As clsBaseCollection)
            colAuflagen = Value
        End Set
    End Property

    Public Property HervorhebenBestellbuch() As Boolean
        Get
            Return blnHervorhebenBestellbuch
        End Get
        Set(ByVal Value As Boolean)
            blnHervorhebenBestellbuch = Value
        End Set
    End Property

    Public Property SchreibschutzNotizzettelAktiv() As Boolean
        Get
            Return blnSchreibschutzNotizzettelAktiv
        End Get
        Set(ByVal Value As Boolean)
            blnSchreibschutzNotizzettelAktiv = Value
        End Set
    End Property

    Public Property Verkaufsranking() As String
        Get
            Return strVerkaufsranking
        End Get
        Set(ByVal Value As String)
            strVerkaufsranking = Value
        End Set
    End Property

    Public Property BestelldatenEingetragen() As Boolean
        Get
            Return blnBestelldatenEingetragen
        End Get
        Set(ByVal Value As Boolean)
            blnBestelldatenEingetragen = Value
        End Set
    End Property

    Public Property LagerServerAbgerufen() As Boolean
        Get
            Return blnLagerServerAbgerufen
        End Get
        Set(ByVal Value As Boolean)
            blnLagerServerAbgerufen = Value
        End Set
    End Property

    Public Property NotizzettelMarkiert() As Boolean
        Get
            Return blnNotizzettelMarkiert
        End Get
        Set(ByVal Value As Boolean)
            blnNotizzettelMarkiert = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True on a fresh item because of the field's initializer, unlike NotizzettelMarkiert
    ''' and ArtikelMarkiert, which start False.
    ''' </summary>
    Public Property WarenkorbMarkiert() As Boolean
        Get
            Return blnWarenkorbMarkiert
        End Get
        Set(ByVal Value As Boolean)
            blnWarenkorbMarkiert = Value
        End Set
    End Property

    Public Property Lieferbar() As Boolean
        Get
            Return blnLieferbar
        End Get
        Set(ByVal Value As Boolean)
            blnLieferbar = Value
        End Set
    End Property

    Public Property MengeLieferbar() As String
        Get
            Return strMengeLieferbar
        End Get
        Set(ByVal Value As String)
            strMengeLieferbar = Value
        End Set
    End Property

    ''' <summary>
    ''' String property over intlfdNrIntern. It returns Nothing until the first assignment.
    ''' </summary>
    Public Property LfdNrIntern() As String
        Get
            Return intlfdNrIntern
        End Get
        Set(ByVal Value As String)
            intlfdNrIntern = Value
        End Set
    End Property


    Public Property Sprachschluessel() As clsBaseCollection
        Get
            Return colSprachSchluessel
        End Get
        Set(ByVal Value As clsBaseCollection)
            colSprachSchluessel = Value
        End Set
    End Property

    Public Property Autoren() As clsAutorenCollection
        Get
            Return objAutoren
        End Get
        Set(ByVal Value As clsAutorenCollection)
            objAutoren = Value
        End Set
    End Property


    ''' <summary>
    ''' Getter trims and the setter stores raw input. Reads therefore drop leading and trailing
    ''' spaces, and VB's Trim turns a stored Nothing into "". The other Trim-based getters in this
    ''' class behave the same way.
    ''' </summary>
    Public Property WarengruppeIndex() As String
        Get
            Return Trim(strWarGrIndex)
        End Get
        Set(ByVal Value As String)
            strWarGrIndex = Value
        End Set
    End Property


    Public Property Warengruppe() As String
        Get
            Return Trim(strWarengruppe)
        End Get
        Set(ByVal Value As String)
            strWarengruppe = Value
        End Set
    End Property

    ''' <summary>
    ''' No trimming here, so this returns exactly what was stored, including Nothing.
    ''' </summary>
    Public Property QuelleWarengruppe() As String
        Get
            Return strQuelleWarengruppe
        End Get
        Set(ByVal Value As String)
            strQuelleWarengruppe = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter's Trim only matters for the initial "" default; the setter already removes every
    ''' space.
    ''' </summary>
    Public Property BratavanNummer() As String
        Get
            Return Trim(strBratavanNummer)
        End Get
        Set(ByVal strParam As String)
            ' Removes all spaces, including inner ones: " 12 34 " is stored as "1234". Calling
            ' Replace on the argument means a Nothing value raises NullReferenceException instead
            ' of being stored.
            strBratavanNummer = strParam.Replace(" ", "")
        End Set
    End Property

    Public Property UmbreitNummer() As String
        Get
            Return Trim(strUmbreitNummer)
        End Get
        Set(ByVal strParam As String)
            ' Same space removal and non-Nothing requirement as BratavanNummer.
            strUmbreitNummer = strParam.Replace(" ", "")
        End Set
    End Property

    Public Property KNVNummer() As String
        Get
            Return Trim(strKNVNummer)
        End Get
        Set(ByVal strParam As String)
            ' Same space removal and non-Nothing requirement as BratavanNummer.
            strKNVNummer = strParam.Replace(" ", "")
        End Set
    End Property

    Public Property KOENummer() As String
        Get
            Return Trim(strKOENummer)
        End Get
        Set(ByVal strParam As String)
            ' Same space removal and non-Nothing requirement as BratavanNummer.
            strKOENummer = strParam.Replace(" ", "")
        End Set
    End Property


    ''' <summary>
    ''' Trimmed on read and raw on write. toArtikelStruct relies on the trimmed value when it tests
    ''' EAN for "" to choose between EAN and ISBN.
    ''' </summary>
    Public Property EAN() As String
        Get
            Return Trim(strEAN)
        End Get
        Set(ByVal Value As String)
            strEAN = Value
        End Set
    End Property

    Public Property EAN2() As String
        Get
            Return Trim(strEAN2)
        End Get
        Set(ByVal Value As String)
            strEAN2 = Value
        End Set
    End Property


    ''' <summary>
    ''' Reads and writes strEANUnformatiert. No formatting happens here; the getter only trims.
    ''' </summary>
    Public Property EANFormatiert() As String
        Get
            Return Trim(strEANUnformatiert)
        End Get
        Set(ByVal Value As String)
            strEANUnformatiert = Value
        End Set
    End Property

    ''' <summary>
    ''' Not trimmed, and it can return Nothing if assigned so. toArtikelStruct calls Replace on this
    ''' value whenever EAN is empty.
    ''' </summary>
    Public Property ISBN() As String
        Get
            Return strISBN
        End Get
        Set(ByVal Value As String)
            strISBN = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes strISBNUnformatiert without trimming or any formatting of its own.
    ''' </summary>
    Public Property ISBNFormatiert() As String
        Get
            Return strISBNUnformatiert
        End Get
        Set(ByVal Value As String)
            strISBNUnformatiert = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the stored title, or falls back to the first non-blank of SachTitel, Kurztitel and
    ''' Untertitel. For example, with strTitel "   ", strSachtitel "" and strKurztitel "Kurz", the
    ''' result is "Kurz". When all four are blank, the result is "".
    ''' </summary>
    Public Property Titel() As String
        Get
            ' The blank test is made on the trimmed value, so a title of only spaces counts as
            ' missing and triggers the fallback.
            If Trim(nz(strTitel, "")) = "" Then
                If Trim(nz(strSachtitel, "")) <> "" Then
                    ' SachTitel and Kurztitel are returned untrimmed, as stored. Only the
                    ' Untertitel branch goes through a trimming getter.
                    Return SachTitel
                ElseIf Trim(nz(strKurztitel, "")) <> "" Then
                    Return Kurztitel
                ElseIf Trim(nz(strUntertitel, "")) <> "" Then
                    Return Untertitel
                Else
                    Return ""
                End If
            Else
                ' The stored title is returned untrimmed: "Titel " comes back with its trailing
                ' space, even though the blank test used the trimmed form.
                Return strTitel
            End If
        End Get
        Set(ByVal Value As String)
            ' The setter stores the value as given. A blank assignment does not erase the
            ' fallback; reads still produce a substitute title.
            strTitel = Value
        End Set
    End Property

    Public Property OriginalTitel() As String
        Get
            Return Trim(strOriginalTitel)
        End Get
        Set(ByVal Value As String)
            strOriginalTitel = Value
        End Set
    End Property

    Public Property TitelTranslated() As String
        Get
            Return Trim(strTitelTranslated)
        End Get
        Set(ByVal Value As String)
            strTitelTranslated = Value
        End Set
    End Property

    Public Property SachTitel() As String
        Get
            Return strSachtitel
        End Get
        Set(ByVal Value As String)
            strSachtitel = Value
        End Set
    End Property

    ''' <summary>
    ''' The only text property here that trims on both write and read, so the stored field never
    ''' holds leading or trailing spaces.
    ''' </summary>
    Public Property TitelBand() As String
        Get
            Return Trim(strTitelBand)
        End Get
        Set(ByVal Value As String)
            strTitelBand = Trim(Value)
        End Set
    End Property

    Public Property Untertitel() As String
        Get
            Return Trim(strUntertitel)
        End Get
        Set(ByVal Value As String)
            strUntertitel = Value
        End Set
    End Property

    Public Property Zusatztext() As String
        Get
            Return Trim(strZusatztext)
        End Get
        Set(ByVal Value As String)
            strZusatztext = Value
        End Set
    End Property


    ''' <summary>
    ''' Never returns Nothing. If the field was set to Nothing, the first read creates and stores a
    ''' new empty collection, so a read can change the object's state.
    ''' </summary>
    Public Property Preise() As clsArtikelPreisCollection
        Get
            ' Needed because the setter accepts Nothing. The full constructor's AddArtikelPreis
            ' and toArtikelStruct's Preise(0) both read through this getter.
            If objPreise Is Nothing Then
                objPreise = New clsArtikelPreisCollection()
            End If
            Return objPreise
        End Get
        Set(ByVal Value As clsArtikelPreisCollection)
            objPreise = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike Preise, this has no lazy creation. After a Nothing assignment, it returns Nothing.
    ''' </summary>
    Public Property PreiseOriginal() As clsArtikelPreisCollection
        Get
            Return objPreiseOriginal
        End Get
        Set(ByVal Value As clsArtikelPreisCollection)
            objPreiseOriginal = Value
        End Set
    End Property

    Public Property PreisWWS() As clsArtikelPreis
        Get
            Return objPreisWWS
        End Get
        Set(ByVal Value As clsArtikelPreis)
            objPreisWWS = Value
        End Set
    End Property

    ''' <summary>
    ''' Get and set both lock synclocker, so swapping the reference is serialized between threads
    ''' and between a clone and its original. The lock covers only the field access, not later use
    ''' of the returned Image object.
    ''' </summary>
    Public Property Image() As Image
        Get
            SyncLock synclocker
                Return imgImage
            End SyncLock
        End Get
        Set(ByVal Value As Image)
            SyncLock synclocker
                imgImage = Value
            End SyncLock
        End Set
    End Property

    Public Property Reihe() As String
        Get
            Return Trim(strReihe)
        End Get
        Set(ByVal Value As String)
            strReihe = Value
        End Set
    End Property

    Public Property Band() As String
        Get
            Return Trim(strBand)
        End Get
        Set(ByVal Value As String)
            strBand = Value
        End Set
    End Property

    Public Property Gewicht() As String
        Get
            Return strGewicht
        End Get
        Set(ByVal Value As String)
            strGewicht = Value
        End Set
    End Property

    Public Property Seiten() As String
        Get
            Return Trim(strSeitenAnzahl)
        End Get
        Set(ByVal Value As String)
            strSeitenAnzahl = Value
        End Set
    End Property

    ''' <summary>
    ''' Länge, Breite and Höhe are plain Double values starting at 0. They are not derived from or
    ''' written to the Abmessungen text.
    ''' </summary>
    Public Property Länge() As Double
        Get
            Return dblLänge
        End Get
        Set(ByVal Value As Double)
            dblLänge = Value
        End Set
    End Property

    Public Property Breite() As Double
        Get
            Return dblBreite
        End Get
        Set(ByVal Value As Double)
            dblBreite = Value
        End Set
    End Property

    Public Property Höhe() As Double
        Get
            Return dblHöhe
        End Get
        Set(ByVal Value As Double)
            dblHöhe = Value
        End Set
    End Property


    Public Property Einband() As String
        Get
            Return Trim(strEinband)
        End Get
        Set(ByVal Value As String)
            strEinband = Value
        End Set
    End Property

    Public Property Auflage() As String
        Get
            Return Trim(strAuflage)
        End Get
        Set(ByVal Value As String)
            strAuflage = Value
        End Set
    End Property

    Public Property ErscheinungsJahr() As String
        Get
            Return Trim(strErscheinungsJahr)
        End Get
        Set(ByVal Value As String)
            strErscheinungsJahr = Value
        End Set
    End Property

    Public Property Verlag() As String
        Get
            Return Trim(strVerlag)
        End Get
        Set(ByVal Value As String)
            strVerlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the EAN list itself, not a copy. Changes through the returned collection affect this
    ''' item and any clone that shares it.
    ''' </summary>
    Public Property EANCollection() As clsArtikelEANCollection
        Get
            Return objEANs
        End Get
        Set(ByVal Value As clsArtikelEANCollection)
            objEANs = Value
        End Set
    End Property

    Public Property Klappentext() As String
        Get
            Return Trim(strKlappentext)
        End Get
        Set(ByVal Value As String)
            strKlappentext = Value
        End Set
    End Property

    Public Property AdresseVerlag() As clsBaseAdresse
        Get
            Return objVerlagAdresse
        End Get
        Set(ByVal Value As clsBaseAdresse)
            objVerlagAdresse = Value
        End Set
    End Property

    Public Property AdresseAnbieter() As clsAnbieterAdresse
        Get
            Return objAnbieterAdresse
        End Get
        Set(ByVal Value As clsAnbieterAdresse)
            objAnbieterAdresse = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing on a new item, unlike Stichwort, whose field starts as an empty collection.
    ''' </summary>
    Public Property Schlagwort() As clsBaseCollection
        Get
            Return colSchlagwort
        End Get
        Set(ByVal Value As clsBaseCollection)
            colSchlagwort = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing on a new item because colWeitereBilder has no initializer.
    ''' </summary>
    Public Property WeitereBilder() As clsBaseCollection
        Get
            Return colWeitereBilder
        End Get
        Set(ByVal Value As clsBaseCollection)
            colWeitereBilder = Value
        End Set
    End Property

    Public Property Stichwort() As clsBaseCollection
        Get
            Return colStichwort
        End Get
        Set(ByVal Value As clsBaseCollection)
            colStichwort = Value
        End Set
    End Property

    Public Property Abmessungen() As String
        Get
            Return Trim(strAbmessungen)
        End Get
        Set(ByVal Value As String)
            strAbmessungen = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by blnMarkiert, a separate flag from NotizzettelMarkiert and WarenkorbMarkiert.
    ''' Setting one leaves the others unchanged.
    ''' </summary>
    Public Property ArtikelMarkiert() As Boolean
        Get
            Return blnMarkiert
        End Get
        Set(ByVal Value As Boolean)
            blnMarkiert = Value
        End Set
    End Property

    Public Property ImageURL() As String
        Get
            Return strImageURL
        End Get
        Set(ByVal Value As String)
            strImageURL = Value
        End Set
    End Property

    Public Property ImageURlBIG() As String
        Get
            Return strImageURLBIG
        End Get
        Set(ByVal Value As String)
            strImageURLBIG = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object, with no check on what is stored.
    ''' </summary>
    Public Property AudioFile() As Object
        Get
            Return objAudio
        End Get
        Set(ByVal Value As Object)
            objAudio = Value
        End Set
    End Property

    ''' <summary>
    ''' Returned untrimmed, both here and when Titel falls back to it.
    ''' </summary>
    Public Property Kurztitel() As String
        Get
            Return strKurztitel
        End Get
        Set(ByVal Value As String)
            strKurztitel = Value
        End Set
    End Property

    Public Property Sprache() As String
        Get
            Return strSprache
        End Get
        Set(ByVal Value As String)
            strSprache = Value
        End Set
    End Property

    Public Property FSK() As String
        Get
            Return strFSK
        End Get
        Set(ByVal Value As String)
            strFSK = Value
        End Set
    End Property

    Public Property Altersempfehlung() As String
        Get
            Return strAltersempfehlung
        End Get
        Set(ByVal Value As String)
            strAltersempfehlung = Value
        End Set
    End Property

    Public Property Beilage() As String
        Get
            Return strBeilage
        End Get
        Set(ByVal Value As String)
            strBeilage = Value
        End Set
    End Property

    Public Property AustriaLagersiegel() As String
        Get
            Return strAustriaLagersiegel
        End Get
        Set(ByVal Value As String)
            strAustriaLagersiegel = Value
        End Set
    End Property

    Public Property BarsortimentSiegel() As String
        Get
            Return strBarsortimentSiegel
        End Get
        Set(ByVal Value As String)
            strBarsortimentSiegel = Value
        End Set
    End Property

    Public Property SBZNumer() As String
        Get
            Return strSBZNummer
        End Get
        Set(ByVal Value As String)
            strSBZNummer = Value
        End Set
    End Property

    Public Property EDISNummer() As String
        Get
            Return strEDISNummer
        End Get
        Set(ByVal Value As String)
            strEDISNummer = Value
        End Set
    End Property

    Public Property Herausgeber() As String
        Get
            Return strHerausgeber
        End Get
        Set(ByVal Value As String)
            strHerausgeber = Value
        End Set
    End Property

    Public Property Schulbuchnummer() As String
        Get
            Return strSchulbuchnummer
        End Get
        Set(ByVal Value As String)
            strSchulbuchnummer = Value
        End Set
    End Property

    ''' <summary>
    ''' All date-like properties in this class hold text and never parse or validate what they
    ''' store. Only Erscheinungsdatum and Lieferbarkeitsdatum normalize Nothing.
    ''' </summary>
    Public Property Zugansdatum() As String
        Get
            Return strZugangsdatum
        End Get
        Set(ByVal Value As String)
            strZugangsdatum = Value
        End Set
    End Property

    Public Property Aenderungsdatum() As String
        Get
            Return strAenderungsdatum
        End Get
        Set(ByVal Value As String)
            strAenderungsdatum = Value
        End Set
    End Property

    Public Property Erfassungsdatum() As String
        Get
            Return strErfassungsdatum
        End Get
        Set(ByVal Value As String)
            strErfassungsdatum = Value
        End Set
    End Property

    Public Property Erscheinungsdatum() As String
        Get
            Return strErscheinungsdatum
        End Get
        Set(ByVal Value As String)
            ' Turns Nothing into "", so this getter never returns Nothing, unlike Zugansdatum or
            ' Aenderungsdatum.
            If Value Is Nothing Then
                strErscheinungsdatum = ""
            Else
                strErscheinungsdatum = Value
            End If
        End Set
    End Property

    Public Property Lieferbarkeitsdatum() As String
        Get
            Return strLieferbarkeitsdatum
        End Get
        Set(ByVal Value As String)
            ' Same Nothing-to-"" normalization as Erscheinungsdatum.
            If Value Is Nothing Then
                strLieferbarkeitsdatum = ""
            Else
                strLieferbarkeitsdatum = Value
            End If
        End Set
    End Property

    Public Property Packungsgroese() As String
        Get
            Return strPackungsgroeße
        End Get
        Set(ByVal Value As String)
            strPackungsgroeße = Value
        End Set
    End Property

    Public Property Remissionsrecht() As String
        Get
            Return strRemissionsrecht
        End Get
        Set(ByVal Value As String)
            strRemissionsrecht = Value
        End Set
    End Property

    Public Property AudioURL() As String
        Get
            Return strAudioURL
        End Get
        Set(ByVal Value As String)
            strAudioURL = Value
        End Set
    End Property

    Public Property VideoURL() As String
        Get
            Return strVideoURL
        End Get
        Set(ByVal Value As String)
            strVideoURL = Value
        End Set
    End Property

    Public Property PDFURL() As String
        Get
            Return strPDFURL
        End Get
        Set(ByVal Value As String)
            strPDFURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the non-empty initial text from the field initializer until a stock value is
    ''' assigned.
    ''' </summary>
    Public Property MengeAufLager() As String
        Get
            Return strMengeAufLager
        End Get
        Set(ByVal Value As String)
            strMengeAufLager = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the branch-stock collection itself. Starts empty, not Nothing.
    ''' </summary>
    Public Property Filialbestände() As clsBaseCollection
        Get
            Return colFilialbestände
        End Get
        Set(ByVal Value As clsBaseCollection)
            colFilialbestände = Value
        End Set
    End Property

    Public Property WWSInfo() As clsBaseCollection
        Get
            Return colWWSInfo
        End Get
        Set(ByVal Value As clsBaseCollection)
            colWWSInfo = Value
        End Set
    End Property

    Public Property DatenbankHerkunft() As String
        Get
            Return strDatenbankHerkunft
        End Get
        Set(ByVal Value As String)
            strDatenbankHerkunft = Value
        End Set
    End Property

    Public Property Meldenummer() As String
        Get
            Return strMeldeNummer
        End Get
        Set(ByVal Value As String)
            strMeldeNummer = Value
        End Set
    End Property
    Public Property MeldeText() As String
        Get
            Return strMeldeText
        End Get
        Set(ByVal Value As String)
            strMeldeText = Value
        End Set
    End Property

    Public Property Bestellnummer() As String
        Get
            Return strBestellnumer
        End Get
        Set(ByVal Value As String)
            strBestellnumer = Value
        End Set
    End Property

    Public Property Produkttyp() As String
        Get
            Return strProdukttyp
        End Get
        Set(ByVal Value As String)
            strProdukttyp = Value
        End Set
    End Property

    Public Property Zielgruppe() As String
        Get
            Return strZielgruppe
        End Get
        Set(ByVal Value As String)
            strZielgruppe = Value
        End Set
    End Property

    Public Property Zusatztext_Autor() As String
        Get
            Return strZusatztextAutor
        End Get
        Set(ByVal Value As String)
            strZusatztextAutor = Value
        End Set
    End Property

    Public Property SeriesIdentifier() As String
        Get
            Return strSeriesIdentifier
        End Get
        Set(ByVal Value As String)
            strSeriesIdentifier = Value
        End Set
    End Property

    Public Property HierarchyIdentifier() As String
        Get
            Return strHierarchyIdentifier
        End Get
        Set(ByVal Value As String)
            strHierarchyIdentifier = Value
        End Set
    End Property

    Public Property ArtikelID() As String
        Get
            Return strArtikelID
        End Get
        Set(ByVal Value As String)
            strArtikelID = Value
        End Set
    End Property

    Public Property LibrasLieferantNr() As String
        Get
            Return strLibrasLieferantNr
        End Get
        Set(ByVal Value As String)
            strLibrasLieferantNr = Value
        End Set
    End Property

    Public Property Comment() As String
        Get
            Return strComment
        End Get
        Set(ByVal Value As String)
            strComment = Value
        End Set
    End Property

    Public Property Versandart() As String
        Get
            Return strVersandart
        End Get
        Set(ByVal Value As String)
            strVersandart = Value
        End Set
    End Property

    Public Property VersandNachLand() As String
        Get
            Return strVersandNachLand
        End Get
        Set(ByVal Value As String)
            strVersandNachLand = Value
        End Set
    End Property

    Public Property Versandkosten() As String
        Get
            Return strVersandkosten
        End Get
        Set(ByVal Value As String)
            strVersandkosten = Value
        End Set
    End Property

    ''' <summary>
    ''' With no As clause, this property and its setter parameter are typed Object. Reads therefore
    ''' return Object even though the backing field is a String.
    ''' </summary>
    Public Property VersandkostenAusland()
        Get
            Return strVersandkostenAusland
        End Get
        Set(ByVal Value)
            ' Assigns an Object to a String field, so VB converts the value to its string form at
            ' run time. This compiles only with Option Strict off.
            strVersandkostenAusland = Value
        End Set
    End Property

    Public Property SellerCountry() As String
        Get
            Return strSellerCountry
        End Get
        Set(ByVal Value As String)
            strSellerCountry = Value
        End Set
    End Property

    Public Property SellerName() As String
        Get
            Return strSellerName
        End Get
        Set(ByVal Value As String)
            strSellerName = Value
        End Set
    End Property

    Public Property SellerID() As String
        Get
            Return strSellerID
        End Get
        Set(ByVal Value As String)
            strSellerID = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1 from the field initializer. The setter stores any Integer unchanged.
    ''' </summary>
    Public Property MengeBestellen() As Integer
        Get
            Return intMengeBestellen
        End Get
        Set(ByVal Value As Integer)
            intMengeBestellen = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 0. It is stored independently of MengeBestellen, and no check keeps the assigned
    ''' quantity at or below the ordered one.
    ''' </summary>
    Public Property MengeZugeweiesen() As Integer
        Get
            Return intMengeZugewiesen
        End Get
        Set(ByVal Value As Integer)
            intMengeZugewiesen = Value
        End Set
    End Property

    Public Property ASIN() As String
        Get
            Return strASIN
        End Get
        Set(ByVal Value As String)
            strASIN = Value
        End Set
    End Property


    Public Property PageURL() As String
        Get
            Return strPageURL
        End Get
        Set(ByVal Value As String)
            strPageURL = Value
        End Set
    End Property

    Public Property CustomerReviewsURL() As String
        Get
            Return strCustomerReviewsURL
        End Get
        Set(ByVal Value As String)
            strCustomerReviewsURL = Value
        End Set
    End Property


    Public Property Lesermeinung() As clsBaseCollection
        Get
            Return colLesermeinung
        End Get
        Set(ByVal Value As clsBaseCollection)
            colLesermeinung = Value
        End Set
    End Property

    Public Property Hinweise() As clsBaseCollection
        Get
            Return colHinweise
        End Get
        Set(ByVal Value As clsBaseCollection)
            colHinweise = Value
        End Set
    End Property

    Public Property RechtlicheHinweise() As clsBaseCollection
        Get
            Return colRechtlicheHinweise
        End Get
        Set(ByVal Value As clsBaseCollection)
            colRechtlicheHinweise = Value
        End Set
    End Property


    Public Property SellerRating() As String
        Get
            Return strSellerRating
        End Get
        Set(ByVal Value As String)
            strSellerRating = Value
        End Set
    End Property


    Public Property Rabatt() As clsBaseCollection
        Get
            Return colRabatt
        End Get
        Set(ByVal Value As clsBaseCollection)
            colRabatt = Value
        End Set
    End Property

    Public Property RabattStaffel() As clsBaseCollection
        Get
            Return colRabattStaffel
        End Get
        Set(ByVal Value As clsBaseCollection)
            colRabattStaffel = Value
        End Set
    End Property

    Public Property Sprachen() As clsBaseCollection
        Get
            Return colSprachen
        End Get
        Set(ByVal Value As clsBaseCollection)
            colSprachen = Value
        End Set
    End Property

    Public Property ReihenKZL() As String
        Get
            Return strReihenKZL
        End Get
        Set(ByVal Value As String)
            strReihenKZL = Value
        End Set
    End Property

    Public Property ReihenText() As String
        Get
            Return strReihenText
        End Get
        Set(ByVal Value As String)
            strReihenText = Value
        End Set
    End Property

    Public Property Verlagsreihe() As String
        Get
            Return strVerlagsreihe
        End Get
        Set(ByVal Value As String)
            strVerlagsreihe = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until set, because strPartie has no initializer.
    ''' </summary>
    Public Property Partie() As String
        Get
            Return strPartie
        End Get
        Set(ByVal Value As String)
            strPartie = Value
        End Set
    End Property

    ''' <summary>
    ''' Besides the collector's name, getKundenadresse treats this value as a possible customer
    ''' number when resolving Kundenadresse.
    ''' </summary>
    Public Property Abholername() As String
        Get
            Return strAbholername
        End Get
        Set(ByVal Value As String)
            strAbholername = Value
        End Set
    End Property

    Public Property Notiz() As String
        Get
            Return strNotiz
        End Get
        Set(ByVal Value As String)
            strNotiz = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the enum's zero value until assigned. Verarbeitung below behaves the same way.
    ''' </summary>
    Public Property Kondition() As Bestellkondition
        Get
            Return enumKondition
        End Get
        Set(ByVal Value As Bestellkondition)
            enumKondition = Value
        End Set
    End Property

    Public Property Verarbeitung() As BestellVerarbeitung
        Get
            Return enumVerarbeitung
        End Get
        Set(ByVal Value As BestellVerarbeitung)
            enumVerarbeitung = Value
        End Set
    End Property

    Public Property Vormerken() As Boolean
        Get
            Return blnVormerken
        End Get
        Set(ByVal Value As Boolean)
            blnVormerken = Value
        End Set
    End Property

    Public Property VLBID() As String
        Get
            Return strVLBID
        End Get
        Set(ByVal Value As String)
            strVLBID = Value
        End Set
    End Property

    Public Property VLB_VerlagID() As String
        Get
            Return strVLB_VerlagID
        End Get
        Set(ByVal Value As String)
            strVLB_VerlagID = Value
        End Set
    End Property

    Public Property inWarenkorb() As Boolean
        Get
            Return blnInWarenkorb
        End Get
        Set(ByVal Value As Boolean)
            blnInWarenkorb = Value
        End Set
    End Property

    Public Property Bestellkennzeichen() As String
        Get
            Return strBestellkennzeichen
        End Get
        Set(ByVal Value As String)
            strBestellkennzeichen = Value
        End Set
    End Property

    Public Property Abteilungskennzeichen() As String
        Get
            Return strAbteilungskennzeichen
        End Get
        Set(ByVal Value As String)
            strAbteilungskennzeichen = Value
        End Set
    End Property

    ''' <summary>
    ''' The only enum field given an explicit starting member, so a new item already carries a
    ''' supplier choice rather than the enum's default value.
    ''' </summary>
    Private enumBestellenBei As BestellenBeiBarsortiment = BestellenBeiBarsortiment.Könemann
    Public Property BestellenBei() As BestellenBeiBarsortiment
        Get
            Return enumBestellenBei
        End Get
        Set(ByVal Value As BestellenBeiBarsortiment)
            enumBestellenBei = Value
        End Set
    End Property

    Public Property LibrasArtikelnr() As String
        Get
            Return strLibrasArtikelnummer
        End Get
        Set(ByVal Value As String)
            strLibrasArtikelnummer = Value
        End Set
    End Property

    Public Property LagerBestellung() As Boolean
        Get
            Return blnLagerBestellung
        End Get
        Set(ByVal Value As Boolean)
            blnLagerBestellung = Value
        End Set
    End Property

    Public Property AllgemeinesStichwort() As String
        Get
            Return strAllgemeinesStichwort
        End Get
        Set(ByVal Value As String)
            strAllgemeinesStichwort = Value
        End Set
    End Property

    Public Property WurdeBestellt() As Boolean
        Get
            Return blnArtikelWurdeBestellt
        End Get
        Set(ByVal Value As Boolean)
            blnArtikelWurdeBestellt = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until a price object is assigned, because the field has no initializer.
    ''' </summary>
    Public Property AmazonPreise() As clsAmazonPreise
        Get
            Return objAmazonPreise
        End Get
        Set(ByVal Value As clsAmazonPreise)
            objAmazonPreise = Value
        End Set
    End Property


    ''' <summary>
    ''' Exposes the text field dblVorbestellPreis as a String. No numeric conversion takes place.
    ''' </summary>
    Public Property VorbestellPreis() As String
        Get
            Return dblVorbestellPreis
        End Get
        Set(ByVal Value As String)
            dblVorbestellPreis = Value
        End Set
    End Property

    Public Property PreisAenderugsdatum() As String
        Get
            Return strPreisAenderugsdatum
        End Get
        Set(ByVal Value As String)
            strPreisAenderugsdatum = Value
        End Set
    End Property

    Public Property BestellURL() As String
        Get
            Return strBestellURL
        End Get
        Set(ByVal Value As String)
            strBestellURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the flag. It does not create, clear or switch to Lieferadresse.
    ''' </summary>
    Public Property AbweichendeLieferadresse() As Boolean
        Get
            Return blnabweichendeLieferadresse
        End Get
        Set(ByVal Value As Boolean)
            blnabweichendeLieferadresse = Value
        End Set
    End Property

    ''' <summary>
    ''' Never returns Nothing. A read after a Nothing assignment creates and stores a new empty
    ''' address, so the getter can change state.
    ''' </summary>
    Public Property Rechnungsadresse() As clsBaseBestellAdresse
        Get
            If objRechnungsadresse Is Nothing Then
                objRechnungsadresse = New clsBaseBestellAdresse()
            End If
            Return objRechnungsadresse
        End Get
        Set(ByVal Value As clsBaseBestellAdresse)
            objRechnungsadresse = Value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy creation as Rechnungsadresse. The two addresses are separate objects, and nothing
    ''' copies one into the other.
    ''' </summary>
    Public Property Lieferadresse() As clsBaseBestellAdresse
        Get
            If objLieferadresse Is Nothing Then
                objLieferadresse = New clsBaseBestellAdresse()
            End If
            Return objLieferadresse
        End Get
        Set(ByVal Value As clsBaseBestellAdresse)
            objLieferadresse = Value
        End Set
    End Property

    Public Property AntiquariatID() As String
        Get
            Return strAntiquariatID
        End Get
        Set(ByVal Value As String)
            strAntiquariatID = Value
        End Set
    End Property

    Public Property BestellsatzSpeichernOK() As Boolean
        Get
            Return blnBestellsatzSpeichernOK
        End Get
        Set(ByVal Value As Boolean)
            blnBestellsatzSpeichernOK = Value
        End Set
    End Property

    Public Property BestellnummerBuchfreund() As String
        Get
            Return strBestellnummerBuchfreund
        End Get
        Set(ByVal Value As String)
            strBestellnummerBuchfreund = Value
        End Set
    End Property

    Public Property BestellungBuchfreundOK() As Boolean
        Get
            Return blnBestellungBuchfreundOK
        End Get
        Set(ByVal Value As Boolean)
            blnBestellungBuchfreundOK = Value
        End Set
    End Property


    Public Property VerlagsVerkehrsnummer() As String
        Get
            Return strVerlagsVerkehrsnummer
        End Get
        Set(ByVal Value As String)
            strVerlagsVerkehrsnummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain accessor that can return Nothing. Use getKundenadresse to have a missing address
    ''' looked up.
    ''' </summary>
    Public Property Kundenadresse() As clsKundenAdresse
        Get
            Return objKundenAdresse
        End Get

        Set(ByVal Value As clsKundenAdresse)
            objKundenAdresse = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the cached customer address. On a miss, it tries one lookup and caches the result
    ''' through the Kundenadresse setter.
    ''' </summary>
    Public Function getKundenadresse() As clsKundenAdresse
        If Kundenadresse Is Nothing Then
            ' The lookup runs only when customer management is active and Abholername passes the
            ' customer-number check. Otherwise no lookup is attempted and Nothing is returned.
            If ObjectHandler.Extensions.Kundenverwaltung.isKundenVerwaltungAktiv() AndAlso ObjectHandler.Extensions.Kundenverwaltung.checkIsKundennummer(Abholername) Then
                ' The result is stored only if the lookup is made. If it returns Nothing, the
                ' cache stays empty and the next call tries the lookup again.
                Kundenadresse = ObjectHandler.Extensions.Kundenverwaltung.getKundenAdresse(Abholername, True)
            End If
        End If
        ' Returns Nothing when no address is cached and the lookup conditions did not hold.
        Return Kundenadresse
    End Function

    Public Property Ursprungsland() As String
        Get
            Return strUrsprungsland
        End Get
        Set(ByVal Value As String)
            strUrsprungsland = Value
        End Set
    End Property

    Public Property Publikationsort() As String
        Get
            Return strPublikationsort
        End Get
        Set(ByVal Value As String)
            strPublikationsort = Value
        End Set
    End Property

    Public Property Zolltarifnummer() As String
        Get
            Return strZolltarifnummer
        End Get
        Set(ByVal Value As String)
            strZolltarifnummer = Value
        End Set
    End Property

    Public Property EUGefahrenwarnung() As String
        Get
            Return strEUGefahrenwarnung
        End Get
        Set(ByVal Value As String)
            strEUGefahrenwarnung = Value
        End Set
    End Property

    Public Property Erstverkaufstag() As String
        Get
            Return strErstverkaufstag
        End Get
        Set(ByVal Value As String)
            strErstverkaufstag = Value
        End Set
    End Property

    Public Property Ankündigungstermin() As String
        Get
            Return strAnkündigungstermin
        End Get
        Set(ByVal Value As String)
            strAnkündigungstermin = Value
        End Set
    End Property

    Public Property Produktform_Detailliert() As String
        Get
            Return strProduktform_Detailliert
        End Get
        Set(ByVal Value As String)
            strProduktform_Detailliert = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain flag, False by default. No code here derives it from the item's contents.
    ''' </summary>
    Public Property isLeer() As Boolean
        Get
            Return blnIsLeer
        End Get
        Set(ByVal Value As Boolean)
            blnIsLeer = Value
        End Set
    End Property

    ''' <summary>
    ''' Same Trim-on-read as BratavanNummer.
    ''' </summary>
    Public Property BratavanArtikelNummer() As String
        Get
            Return Trim(strBratavanArtikelNummer)
        End Get
        Set(ByVal strParam As String)
            ' Same space removal and non-Nothing requirement as BratavanNummer.
            strBratavanArtikelNummer = strParam.Replace(" ", "")
        End Set
    End Property

    Public Property VLBMediaAbgerufen() As Boolean
        Get
            Return blnVLBMediaAbgerufen
        End Get
        Set(ByVal Value As Boolean)
            blnVLBMediaAbgerufen = Value
        End Set
    End Property

    ''' <summary>
    ''' The flag is independent of ContainedBundleArtikel. Setting it True neither creates nor fills
    ''' the bundle collection.
    ''' </summary>
    Public Property isBundleArtikel() As Boolean
        Get
            Return blnIsBundleArtikel
        End Get
        Set(ByVal Value As Boolean)
            blnIsBundleArtikel = Value
        End Set
    End Property

    Public Property ContainedBundleArtikel() As clsBundleCollection
        Get
            Return objBundleArtikel
        End Get
        Set(ByVal Value As clsBundleCollection)
            objBundleArtikel = Value
        End Set
    End Property

    ''' <summary>
    ''' Shallow copy via MemberwiseClone. Value and String fields are copied, but every collection,
    ''' address, price object, the Image, AudioFile and synclocker are shared with the original.
    ''' Adding to a clone's Preise or Autoren therefore changes the original's too, while assigning
    ''' a new collection through a setter affects only the clone.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Leaves every field at its initializer value, or Nothing and zero where there is none.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Sets the listed values through the public setters, so their rules apply here too. For
    ''' example, the EAN is stored raw but read back trimmed.
    ''' </summary>
    Public Sub New(ByVal ISBN As String, ByVal EAN As String, ByVal Titel As String, ByVal Autor As cls4BitAutor, ByVal Preis As clsArtikelPreis, ByVal Image As Drawing.Image)
        Me.ISBN = ISBN
        Me.EAN = EAN
        Me.Titel = Titel
        ' Uses the Preise getter, which guarantees a collection exists before the price is added.
        Me.Preise.AddArtikelPreis(Preis)
        Me.Image = Image
        ' Adds to the collection created by the field initializer, so the given author becomes the
        ' first entry read by getFirstAutor and toArtikelStruct.
        Me.Autoren.Add(Autor)

    End Sub


    ''' <summary>
    ''' Sets only ISBN and EAN; all other fields keep their defaults.
    ''' </summary>
    Public Sub New(ByVal ISBN As String, ByVal EAN As String)
        Me.ISBN = ISBN
        Me.EAN = EAN
    End Sub

    ''' <summary>
    ''' Builds a SOAP ArtikelStruct from this item's values. It reads the first author and first
    ''' price directly, so both must exist before calling.
    ''' </summary>
    Public Function toArtikelStruct() As BelleTra.WebService.SOAP.ArtikelStruct
        Dim artikelstruct As New BelleTra.WebService.SOAP.ArtikelStruct

        ' A fixed customer-group value that this item's BELLETRA_KundenGruppe does not influence.
        artikelstruct.KdGruppe = 2
        ' The customer number comes from Online_KundenID, not from this item's KundenID or
        ' BELLETRA_KundenNr.
        artikelstruct.KdNummer = ObjectHandler.GlobaleVariablen.Online_KundenID

        artikelstruct.Ausgabe = Band
        ' Reads the first author without a guard, unlike getFirstAutor. Whatever Autoren(0) does
        ' on an empty or missing list propagates out of this method.
        artikelstruct.Autor = Autoren(0).Name
        ' A fresh BildStruct is always attached, and the branch below fills either its buffer or
        ' its URL, never both.
        artikelstruct.Bild = New BelleTra.WebService.SOAP.BildStruct()

        ' Image data is sent only when an image is present and it is not the same object as the
        ' Buch resource (IsNot compares references). Otherwise only ImageURL is sent, which may be
        ' "".
        If Me.Image IsNot Nothing AndAlso Image IsNot My.Resources.Buch Then
            Dim im_converter As New ImageConverter()
            ' ImageConverter serializes the Image into a byte array that becomes the image buffer.
            ' The type is marked jpg on the next line.
            artikelstruct.Bild.buf = im_converter.ConvertTo(Me.Image, GetType(Byte()))
            artikelstruct.Bild.BildTyp = BelleTra.WebService.SOAP.BildTyp.jpg
        Else
            artikelstruct.Bild.URL = Me.ImageURL
        End If

        artikelstruct.Einband = Einband
        artikelstruct.Erscheinungsjahr = ErscheinungsJahr
        ' The trimmed EAN is preferred, with hyphens removed: "978-3-1234-5678-9" becomes
        ' "9783123456789". Only when EAN is blank is the ISBN used, stripped of hyphens the same
        ' way.
        If EAN <> "" Then
            artikelstruct.ISBN = EAN.Replace("-", "")
        Else
            artikelstruct.ISBN = ISBN.Replace("-", "")
        End If

        ' Tax type and gross price both come from the first entry of Preise. Any further prices
        ' are not sent.
        artikelstruct.MwStArt = Preise(0).MWSTArt
        artikelstruct.Preis = Preise(0).VKBrutto
        artikelstruct.Titel = Titel
        artikelstruct.Verlag = Verlag
        artikelstruct.Zusatztext = Klappentext
        ' If the trimmed Klappentext is empty, the Zusatztext is sent instead. Because both
        ' getters trim, a blurb of only spaces counts as empty.
        If Trim(nz(artikelstruct.Zusatztext, "")) = "" Then
            artikelstruct.Zusatztext = Zusatztext
        End If

        Return artikelstruct
    End Function

    ''' <summary>
    ''' Returns a new one-element list holding this same instance, not a copy. Changes made through
    ''' the list affect this item.
    ''' </summary>
    Public Function toList() As List(Of clsBaseArtikel)
        Dim list As New List(Of clsBaseArtikel)
        list.Add(Me)
        Return list
    End Function

    ''' <summary>
    ''' Returns the first author's name, or "" when there is no author list or the first entry is
    ''' Nothing.
    ''' </summary>
    Public Function getFirstAutor() As String
        Try
            If Me.Autoren IsNot Nothing AndAlso Me.Autoren(0) IsNot Nothing Then
                Return Me.Autoren(0).Name
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
End Class
