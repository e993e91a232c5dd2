''' <summary>
''' Holds the program's general settings in memory as one object of plain fields behind public
''' properties. These cover export targets, inventory-server options, pop-up toggles, table colours,
''' company address data, form and storage paths, currency rates, update restrictions and font
''' choices. Most properties only read and write their field. A group of getters treats an empty or
''' zero value as unset, writes a default back into the field and returns it, so reading one of them
''' can change state. The SpeicherpfadWarenkorb setter also sets the backup path, and
''' PfadSchnellDruck falls back to PfadArtikelliste. The font helpers at the end turn FontType,
''' FontSize and FontBold into Font objects, with a detail variant one size step larger and fixed
''' fallbacks when building fails.
''' </summary>
Public Class clsAllgemein
    ''' <summary>
    ''' Export target folder; it has no initialiser or getter fallback, so it stays Nothing until a
    ''' caller assigns it.
    ''' </summary>
    Private strExportPfad As String
    Private strLibrasLagerserver As String
    Private blnLibrasLagerserver As Boolean
    Private blnForceLiBraSFilialabgleich As Boolean
    Private blnExportXML As Boolean
    Private blnExportTXT As Boolean
    Private blnExportTXTDOS As Boolean
    Private blnShowTip As Boolean
    Private blnDisposeFilterOnSearch As Boolean
    Private blnDisposeTempArtikelOnStart As Boolean
    Private blnShowAutoRegister As Boolean
    ''' <summary>
    ''' No initialiser, so the wait is 0 seconds until a value is assigned; nothing here checks the
    ''' range.
    ''' </summary>
    Private intShowAutoRegisterAfterSeconds As Integer
    Private blnInstantExport As Boolean
    Private blnDoppelteISBNAusblenden As Boolean
    Private blnDisableMaxHits As Boolean
    Private blnDisbaleEbooks As Boolean
    Private blnCheckGeringeMengeLieferbar As Boolean
    ''' <summary>
    ''' Both thresholds are kept as text, not numbers; their getters turn an empty value into "0",
    ''' while any other text, numeric or not, is passed through unchanged.
    ''' </summary>
    Private strGeringerMengeLieferbar_WenigerAls As String
    Private strGeringeMengeLieferbar_MehrAls As String
    Private blnCheckRabatt As Boolean
    Private blnCheckPreis As Boolean
    Private blnPopUpAmazon As Boolean
    Private blnPopUpEbay As Boolean
    Private blnPopUpGoogle As Boolean
    Private blnPopUpWikipedia As Boolean
    Private blnPopUpPerlentaucher As Boolean
    Private blnMinimizeOnClose As Boolean
    Private blnSwitchtoLibrasAfterExport As Boolean
    ''' <summary>
    ''' Colours are stored as ARGB integers from Color.ToArgb so they fit a plain Integer setting;
    ''' Color.FromArgb on the stored value restores the colour. These initialisers are the only
    ''' colour defaults, because the colour getters never repair a value.
    ''' </summary>
    Private valColor_Ebooks As Integer = Drawing.Color.LightGray.ToArgb
    Private valColor_Table1 As Integer = Drawing.Color.FromArgb(237, 240, 224).ToArgb
    Private valColor_Table2 As Integer = Drawing.Color.FromArgb(239, 248, 204).ToArgb
    Private valColor_WarenkorbArtikel As Integer = Drawing.Color.FromArgb(255, 0, 0).ToArgb
    Private valColor_FilterFocus As Integer = Drawing.Color.FromArgb(207, 252, 197).ToArgb
    Private valColor_CD_DVD As Integer = Drawing.Color.FromArgb(120, 208, 226).ToArgb
    Private valGesucheAmLager As Integer = Drawing.Color.FromArgb(255, 128, 64).ToArgb
    ''' <summary>
    ''' Both highlight switches start False; they are stored separately from the colour values above
    ''' them.
    ''' </summary>
    Private blnHervorheben_CD_DVD As Boolean = False
    Private blnColor_LagerArtikel_Aktiv As Boolean = False


    Private blnExportCover As Boolean
    Private strCoverExportPath As String
    Private blnClearResultsOnStop As Boolean
    ''' <summary>
    ''' Numeric defaults 2 and 1 are returned as-is by their getters; no range check exists in this
    ''' class, so any Integer can be stored and read back.
    ''' </summary>
    Private intStandardAnsicht As Integer = 2
    Private intAutomatischesUpdate As Integer = 1
    Private blnWarenkorbMengeAutomatischSummieren As Boolean
    Private blnWarenkorbArtikelEntfernenWennVorhanden As Boolean
    Private blnStandardWarengruppeEintragen As Boolean
    ''' <summary>
    ''' The field starts as "1001", and the StandardWarengruppe getter also answers "1001" for an
    ''' empty field, but without writing it back.
    ''' </summary>
    Private strStandardWarengruppe As String = "1001"
    Private strFirmenname As String
    Private strStrasse As String
    Private strPLZ As String
    Private strOrt As String
    Private strTelefonnummer As String
    Private strFax As String
    Private strEmail As String
    Private strInternet As String
    Private strUstID As String
    Private strLand As String
    Private strBundesland As String
    ''' <summary>
    ''' Path fields start as empty strings rather than Nothing; their getters turn an empty value
    ''' into a file under the startup folder's Formular subfolder on first read.
    ''' </summary>
    Private strConnectionStringLiBraS As String = ""
    Private strPfadArtikelliste As String = ""
    Private strPfadArtikelDetails As String = ""
    Private strPfadSchnelldruck As String = ""
    Private strPfadBestellListe As String = ""
    Private strPfadEinfacheArtikelliste As String = ""
    Private strPfadArtikellisteVolltext As String = ""
    Private blnRabatteImmerAnzeigen As Boolean = False
    Private blnStartSearchOnAll As Boolean = False
    Private blnExportViaF7 As Boolean = False
    Private blnClearWarenkorbNachBestellung As Boolean = False
    Private blnWaehrungUmrechnen As Boolean = False
    ''' <summary>
    ''' Rates start at 0, which the rate getters read as unset and replace with fixed defaults
    ''' before returning.
    ''' </summary>
    Private strDollarInEuro As Double = 0
    Private strFrankenInEuro As Double = 0
    Private strPfundInEuro As Double = 0
    Private blnAutoUpdateCurrencies As Boolean = True
    Private blnErgebnisseLoeschenBeiFilterLeeren As Boolean = False
    Private blnVolltextsucheWennKeineTreffer As Boolean = True
    Private strLastInfoID As Integer = 0

    ''' <summary>
    ''' Storage paths are built once from the application startup folder when the object is created;
    ''' the matching getters rebuild the same value if it is later set to an empty string.
    ''' </summary>
    Private strSpeicherpfadCustomPages As String = System.Windows.Forms.Application.StartupPath + "\CustomPages.txt"
    Private strSpeicherpfadBlacklist As String = System.Windows.Forms.Application.StartupPath + "\Blacklist.txt"
    Private strSpeicherpfadWarenkorb As String = System.Windows.Forms.Application.StartupPath + "\Warenkorb.dat"
    Private strSpeicherpfadWarenkorbBackup As String = System.Windows.Forms.Application.StartupPath + "\Warenkorb.dat.bkp"
    Private strSpeicherpfadISBNStapel As String = System.Windows.Forms.Application.StartupPath + "\Stapel.dat"
    Private strSpeicherpfadLokalerNotizzettel As String = System.Windows.Forms.Application.StartupPath + "\note\"
    ''' <summary>
    ''' Local and global note folders share the same default, so isSpeicherpfadNotizzettelGleich
    ''' reports True until one of them is changed to a different folder.
    ''' </summary>
    Private strSpeicherpfadGlobalerNotizzettel As String = System.Windows.Forms.Application.StartupPath + "\note\"
    Private strSpeicherpfadModule As String = System.Windows.Forms.Application.StartupPath + "\APPDIR\"

    Private blnBlacklistingActive As Boolean = False
    Private blnRegisterImmerAlleAbrufen As Boolean = False

    Private strDemoLastUsedDate As String = ""
    Private intDemoRequestsToday As Integer = 0
    Private blnIsKoeSetup As Boolean = False
    Private blnWarnenWennBestellmengeGroeserAls As Boolean = False
    ''' <summary>
    ''' Quantity threshold paired with the warning flag on the previous line; it starts at 10 and
    ''' has no range check.
    ''' </summary>
    Private blnWarnenWennBestellmengeGroeserAlsX As Integer = 10
    Private strDatLastUpdate As String = ""

    Private strHideWelcomeScreen As Boolean = False

    ''' <summary>
    ''' Per-platform product group codes start empty and, unlike StandardWarengruppe, their getters
    ''' supply no fallback value.
    ''' </summary>
    Private strStandardWarengruppe_Amazon As String = ""
    Private strStandardWarengruppe_Booklooker As String = ""
    Private strStandardWarengruppe_ZVAB As String = ""

    Private blnVerlagsadresseExportieren As Boolean = False
    Private blnScharfeSucheUnterbindenBratavanKoe As Boolean = False
    Private blnNeueSucheBeiAlleWennKeineTreffer As Boolean = False
    Private blnDetailbereichGruppieren As Boolean = False
    Private blnPreiseDrittanbieterAusblenden As Boolean = False

    Private blnStartMaximized As Boolean = False
    Private blnAngehangenAlsStichwort As Boolean = True

    Private blnUseISBNStapelErweitert As Boolean = False

    Private blnGroupAbholzettel As Boolean = False
    Private blnShowFilialBox As Boolean = False
    ''' <summary>
    ''' Logging starts enabled, while the other switches in this block start False.
    ''' </summary>
    Private blnEnableLOG As Boolean = True
    Private blnDisableArtikelStartpage As Boolean = False
    Private blnGlobalerNotizzetelBeimStart As Boolean = False
    Private blnLagerServerNonThreaded As Boolean = False

    Private blnLagerAbgleichOnlyOnDetail As Boolean = False
    Private blnKeinAuflagenExport As Boolean = False
    Private blnDoNotExportBundleInfo As Boolean = False


    ''' <summary>
    ''' Update restriction pair: each flag has a matching name field below it, and both names start
    ''' empty.
    ''' </summary>
    Private blnUpdateRequiresSpecificUser As Boolean = False
    Private blnUpdateRequiresSpecificComputer As Boolean = False
    Private strUpdateUsername As String = ""
    Private strUpdateComputername As String = ""

    ''' <summary>
    ''' Base amount for price calculation stored as text with default "0"; getSockelbetrag converts
    ''' it to a number.
    ''' </summary>
    Private strPreiskalkulationSockelbetrag As String = "0"

    ''' <summary>
    ''' Default font family and size; the FontType and FontSize getters restore these when the field
    ''' is empty or zero, and the font builder maps size 8 to 8.25.
    ''' </summary>
    Private strFontType As String = "Microsoft Sans Serif"
    Private sngFontSize As Single = 8
    Private blnFontBold As Boolean = False

    ''' <summary>
    ''' Pop-up flags without initialisers start False, as Boolean fields do.
    ''' </summary>
    Private blnPoUpBelletristikcouch As Boolean
    Private blnPoUpKrimiCouch As Boolean
    Private blnPoUpHistocouch As Boolean
    Private blnPoUpJugendbuchcouch As Boolean
    Private blnPoUpKinderbuchcouch As Boolean
    Private blnPoUpKochbuchcouch As Boolean
    Private blnPoUpPhantastikcouch As Boolean

    ''' <summary>
    ''' Only the normal font from getFont() honours this flag; getFontDetail uses its Style argument
    ''' instead and ignores it.
    ''' </summary>
    Public Property FontBold As Boolean
        Get
            Return blnFontBold
        End Get
        Set(value As Boolean)
            blnFontBold = value
        End Set
    End Property
    ''' <summary>
    ''' A size of 0 counts as unset: the getter writes 8 back before returning, so the font builder
    ''' never receives 0 from here. Negative and fractional sizes pass through unchanged.
    ''' </summary>
    Public Property FontSize As Single
        Get
            If sngFontSize = 0 Then
                sngFontSize = 8
            End If
            Return sngFontSize
        End Get
        Set(value As Single)
            sngFontSize = value
        End Set
    End Property
    ''' <summary>
    ''' An empty family name, or Nothing, since VB's = compares Nothing equal to an empty string, is
    ''' replaced by the default family and stored before returning.
    ''' </summary>
    Public Property FontType As String
        Get
            If strFontType = "" Then
                strFontType = "Microsoft Sans Serif"
            End If
            Return strFontType
        End Get
        Set(value As String)
            strFontType = value
        End Set
    End Property
    ''' <summary>
    ''' Plain flag that starts False; this class only stores it.
    ''' </summary>
    Public Property LagerServerNonThreaded As Boolean
        Get
            Return blnLagerServerNonThreaded
        End Get
        Set(value As Boolean)
            blnLagerServerNonThreaded = value
        End Set
    End Property

    Public Property GlobalerNotizzettelBeimStart As Boolean
        Get
            Return blnGlobalerNotizzetelBeimStart
        End Get
        Set(value As Boolean)
            blnGlobalerNotizzetelBeimStart = value
        End Set
    End Property

    Public Property DisableArtikelStartpage As Boolean
        Get
            Return blnDisableArtikelStartpage
        End Get
        Set(value As Boolean)
            blnDisableArtikelStartpage = value
        End Set
    End Property
    Public Property GroupABholzettel As Boolean
        Get
            Return blnGroupAbholzettel
        End Get
        Set(value As Boolean)
            blnGroupAbholzettel = value
        End Set
    End Property

    Public Property UseISBNStapelErweitert As Boolean
        Get
            Return blnUseISBNStapelErweitert
        End Get
        Set(value As Boolean)
            blnUseISBNStapelErweitert = value
        End Set
    End Property
    ''' <summary>
    ''' Starts True, unlike the neighbouring switches.
    ''' </summary>
    Public Property AngehangenAlsStichwort As Boolean
        Get
            Return blnAngehangenAlsStichwort
        End Get
        Set(value As Boolean)
            blnAngehangenAlsStichwort = value
        End Set
    End Property
    Public Property HideWelcomeScreen As Boolean
        Get
            Return strHideWelcomeScreen
        End Get
        Set(value As Boolean)
            strHideWelcomeScreen = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text; no date format is enforced or parsed here.
    ''' </summary>
    Public Property DatLastUpdate() As String
        Get
            Return strDatLastUpdate
        End Get
        Set(ByVal Value As String)
            strDatLastUpdate = Value
        End Set
    End Property
    Public Property WarnenWennBestellmengeGroeserAls() As Boolean
        Get
            Return blnWarnenWennBestellmengeGroeserAls
        End Get
        Set(ByVal Value As Boolean)
            blnWarnenWennBestellmengeGroeserAls = Value
        End Set
    End Property
    ''' <summary>
    ''' No range check: 0 or negative thresholds are stored and returned as given.
    ''' </summary>
    Public Property WarnenWennBestellmengeGroeserAlsX() As Integer
        Get
            Return blnWarnenWennBestellmengeGroeserAlsX
        End Get
        Set(ByVal Value As Integer)
            blnWarnenWennBestellmengeGroeserAlsX = Value
        End Set
    End Property
    Public Property isKoeSetup() As Boolean
        Get
            Return blnIsKoeSetup
        End Get
        Set(ByVal Value As Boolean)
            blnIsKoeSetup = Value
        End Set
    End Property
    ''' <summary>
    ''' Counter stored as given; nothing in this class resets it or compares it with
    ''' DemoLastUsedDate.
    ''' </summary>
    Public Property DemoRequestsToday() As Integer
        Get
            Return intDemoRequestsToday
        End Get
        Set(ByVal Value As Integer)
            intDemoRequestsToday = Value
        End Set
    End Property
    Public Property DemoLastUsedDate() As String
        Get
            Return strDemoLastUsedDate
        End Get
        Set(ByVal Value As String)
            strDemoLastUsedDate = Value
        End Set
    End Property


    ''' <summary>
    ''' Getter pattern shared by the storage paths: an empty field is refilled with the
    ''' startup-folder default and kept, so after one read the field is no longer empty. Setting ""
    ''' therefore resets the path to its default on the next read.
    ''' </summary>
    Public Property SpeicherpfadCustomPages() As String
        Get
            If strSpeicherpfadCustomPages = "" Then
                strSpeicherpfadCustomPages = System.Windows.Forms.Application.StartupPath + "\CustomPages.txt"
            End If
            Return strSpeicherpfadCustomPages
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadCustomPages = Value
        End Set
    End Property
    ''' <summary>
    ''' Same empty-means-default rule as SpeicherpfadCustomPages, with Blacklist.txt under the
    ''' startup folder.
    ''' </summary>
    Public Property SpeicherpfadBlacklist() As String
        Get
            If strSpeicherpfadBlacklist = "" Then
                strSpeicherpfadBlacklist = System.Windows.Forms.Application.StartupPath + "\Blacklist.txt"
            End If
            Return strSpeicherpfadBlacklist
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadBlacklist = Value
        End Set
    End Property

    ''' <summary>
    ''' The flag and the blacklist path are stored separately; nothing here checks the file when the
    ''' flag is turned on.
    ''' </summary>
    Public Property BlackListingActive() As Boolean
        Get
            Return blnBlacklistingActive
        End Get
        Set(ByVal Value As Boolean)
            blnBlacklistingActive = Value
        End Set
    End Property

    ''' <summary>
    ''' Same empty-means-default rule, with Stapel.dat under the startup folder.
    ''' </summary>
    Public Property SpeicherpfadISBNStapel() As String
        Get
            If strSpeicherpfadISBNStapel = "" Then
                strSpeicherpfadISBNStapel = System.Windows.Forms.Application.StartupPath + "\Stapel.dat"
            End If
            Return strSpeicherpfadISBNStapel
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadISBNStapel = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only: apart from its initialiser, the only writer of this field in the class is the
    ''' SpeicherpfadWarenkorb setter, which sets it to the basket path plus ".bkp".
    ''' </summary>
    Public ReadOnly Property SpeicherpfadWarenkorbBackup() As String
        Get
            If strSpeicherpfadWarenkorbBackup = "" Then
                strSpeicherpfadWarenkorbBackup = System.Windows.Forms.Application.StartupPath + "\Warenkorb.dat.bkp"
            End If
            Return strSpeicherpfadWarenkorbBackup
        End Get
    End Property
    ''' <summary>
    ''' Setting the basket path also derives the backup path by appending ".bkp", so a basket file
    ''' "...\Kunden\Warenkorb.dat" gets the backup "...\Kunden\Warenkorb.dat.bkp". Reading an empty
    ''' basket field restores the startup-folder default.
    ''' </summary>
    Public Property SpeicherpfadWarenkorb() As String
        Get
            If strSpeicherpfadWarenkorb = "" Then
                strSpeicherpfadWarenkorb = System.Windows.Forms.Application.StartupPath + "\Warenkorb.dat"
            End If
            Return strSpeicherpfadWarenkorb
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadWarenkorb = Value
            strSpeicherpfadWarenkorbBackup = Value + ".bkp"
        End Set
    End Property

    ''' <summary>
    ''' Compares through the properties, so empty fields are defaulted first; ToUpper makes the
    ''' check case-insensitive. No other normalisation happens, so "...\Note\" and "...\note\" are
    ''' equal but "...\note" and "...\note\" are not.
    ''' </summary>
    Public ReadOnly Property isSpeicherpfadNotizzettelGleich As Boolean
        Get
            If SpeicherpfadGlobalerNotizzettel.ToUpper.Equals(SpeicherpfadLokalerNotizzettel.ToUpper) = True Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>
    ''' The default ends with a backslash, so file names can be appended directly; a value set from
    ''' outside is returned as given, without that guarantee.
    ''' </summary>
    Public Property SpeicherpfadLokalerNotizzettel() As String
        Get
            If strSpeicherpfadLokalerNotizzettel = "" Then
                strSpeicherpfadLokalerNotizzettel = System.Windows.Forms.Application.StartupPath + "\note\"
            End If
            Return strSpeicherpfadLokalerNotizzettel
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadLokalerNotizzettel = Value
        End Set
    End Property
    ''' <summary>
    ''' Same rule as the local note folder; both defaults point at the same note subfolder.
    ''' </summary>
    Public Property SpeicherpfadGlobalerNotizzettel() As String
        Get
            If strSpeicherpfadGlobalerNotizzettel = "" Then
                strSpeicherpfadGlobalerNotizzettel = System.Windows.Forms.Application.StartupPath + "\note\"
            End If
            Return strSpeicherpfadGlobalerNotizzettel
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadGlobalerNotizzettel = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the note paths, this getter also enforces a trailing backslash and stores the
    ''' corrected value, so "...\APPDIR" is returned and kept as "...\APPDIR\".
    ''' </summary>
    Public Property SpeicherpfadModule() As String
        Get
            If strSpeicherpfadModule = "" Then
                strSpeicherpfadModule = System.Windows.Forms.Application.StartupPath + "\APPDIR\"
            End If

            ' Right(..., 1) reads the last character; the empty case cannot reach here because the
            ' block above has already filled in the default, which ends in a backslash and passes
            ' unchanged.
            If Right(strSpeicherpfadModule, 1) <> "\" Then
                strSpeicherpfadModule = strSpeicherpfadModule + "\"
            End If

            Return strSpeicherpfadModule
        End Get
        Set(ByVal Value As String)
            strSpeicherpfadModule = Value
        End Set
    End Property

    Public Property RegisterImmerAlleAbrufen() As Boolean
        Get
            Return blnRegisterImmerAlleAbrufen
        End Get
        Set(ByVal Value As Boolean)
            blnRegisterImmerAlleAbrufen = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts True, unlike most search switches in this class.
    ''' </summary>
    Public Property VolltextsucheWennKeineTreffer() As Boolean
        Get
            Return blnVolltextsucheWennKeineTreffer
        End Get
        Set(ByVal Value As Boolean)
            blnVolltextsucheWennKeineTreffer = Value
        End Set
    End Property


    Public Property ErgebisseLoeschenBeiFilterLeeren() As Boolean
        Get
            Return blnErgebnisseLoeschenBeiFilterLeeren
        End Get
        Set(ByVal Value As Boolean)
            blnErgebnisseLoeschenBeiFilterLeeren = Value
        End Set
    End Property
    ''' <summary>
    ''' Zero means unset: the getter replaces it with 0.76 and stores it, so 0 is never returned;
    ''' assigning 0 later brings the default back on the next read. Nothing in this class fetches
    ''' current rates.
    ''' </summary>
    Public Property DollarInEuro() As Double
        Get
            If strDollarInEuro = 0 Then
                strDollarInEuro = 0.76
                'aktuelle Werte bei Bundesbank
                'http://www.bundesbank.de/Navigation/DE/Statistiken/Wechselkurse_Goldpreise/Wechselkurse/wechselkurse.html
            End If
            Return strDollarInEuro
        End Get
        Set(ByVal Value As Double)
            strDollarInEuro = Value
        End Set
    End Property
    ''' <summary>
    ''' Same zero-means-default rule as DollarInEuro, with 0.83 as the stored fallback.
    ''' </summary>
    Public Property FrankenInEuro() As Double
        Get
            If strFrankenInEuro = 0 Then
                strFrankenInEuro = 0.83
                'aktuelle Werte bei Bundesbank
                'http://www.bundesbank.de/Navigation/DE/Statistiken/Wechselkurse_Goldpreise/Wechselkurse/wechselkurse.html
            End If
            Return strFrankenInEuro
        End Get
        Set(ByVal Value As Double)
            strFrankenInEuro = Value
        End Set
    End Property
    ''' <summary>
    ''' Same zero-means-default rule, with 1.2 as the stored fallback.
    ''' </summary>
    Public Property PfundInEuro() As Double
        Get
            If strPfundInEuro = 0 Then
                strPfundInEuro = 1.2
                'aktuelle Werte bei Bundesbank
                'http://www.bundesbank.de/Navigation/DE/Statistiken/Wechselkurse_Goldpreise/Wechselkurse/wechselkurse.html
            End If
            Return strPfundInEuro
        End Get
        Set(ByVal Value As Double)
            strPfundInEuro = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts True; this class only stores the flag and changes no rate itself.
    ''' </summary>
    Public Property AutoUpdateCurrencies() As Boolean
        Get
            Return blnAutoUpdateCurrencies
        End Get
        Set(ByVal Value As Boolean)
            blnAutoUpdateCurrencies = Value
        End Set
    End Property

    ''' <summary>
    ''' Conversion switch; the three rate properties above supply their factors whether this is on
    ''' or off.
    ''' </summary>
    Public Property WaehrungUmrechnen() As Boolean
        Get
            Return blnWaehrungUmrechnen
        End Get
        Set(ByVal Value As Boolean)
            blnWaehrungUmrechnen = Value
        End Set
    End Property
    ''' <summary>
    ''' No fallback: unlike the storage paths, an unset export folder reads as Nothing.
    ''' </summary>
    Public Property propExportPfad() As String
        Get
            Return strExportPfad
        End Get
        Set(ByVal Value As String)
            strExportPfad = Value
        End Set
    End Property
    Public Property propExportXML() As Boolean
        Get
            Return blnExportXML
        End Get
        Set(ByVal Value As Boolean)
            blnExportXML = Value
        End Set
    End Property
    Public Property propExportTXT() As Boolean
        Get
            Return blnExportTXT
        End Get
        Set(ByVal Value As Boolean)
            blnExportTXT = Value
        End Set
    End Property
    Public Property propExportTXTDOS() As Boolean
        Get
            Return blnExportTXTDOS
        End Get
        Set(ByVal Value As Boolean)
            blnExportTXTDOS = Value
        End Set
    End Property
    ''' <summary>
    ''' Server name and the use-switch below are separate fields; nothing here ties one to the
    ''' other.
    ''' </summary>
    Public Property propLibrasLagerserver() As String
        Get
            Return strLibrasLagerserver
        End Get
        Set(ByVal Value As String)
            strLibrasLagerserver = Value
        End Set
    End Property
    Public Property propUseLibrasLagerserver() As Boolean
        Get
            Return blnLibrasLagerserver
        End Get
        Set(ByVal Value As Boolean)
            blnLibrasLagerserver = Value
        End Set
    End Property

    Public Property ForceLiBraSFilialabgleich() As Boolean
        Get
            Return blnForceLiBraSFilialabgleich
        End Get
        Set(ByVal Value As Boolean)
            blnForceLiBraSFilialabgleich = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty string; no default connection is supplied.
    ''' </summary>
    Public Property propConnectionStringLiBraS() As String
        Get
            Return strConnectionStringLiBraS
        End Get
        Set(ByVal Value As String)
            strConnectionStringLiBraS = Value
        End Set
    End Property
    Public Property showTip() As Boolean
        Get
            Return blnShowTip
        End Get
        Set(ByVal Value As Boolean)
            blnShowTip = Value
        End Set
    End Property
    ''' <summary>
    ''' Company address block: plain text fields without defaults, each Nothing until assigned and
    ''' returned exactly as stored.
    ''' </summary>
    Public Property Firma_Name() As String
        Get
            Return Me.strFirmenname
        End Get
        Set(ByVal Value As String)
            Me.strFirmenname = Value
        End Set
    End Property
    Public Property Firma_Strasse() As String
        Get
            Return Me.strStrasse
        End Get
        Set(ByVal Value As String)
            Me.strStrasse = Value
        End Set
    End Property
    Public Property Firma_PLZ() As String
        Get
            Return Me.strPLZ
        End Get
        Set(ByVal Value As String)
            Me.strPLZ = Value
        End Set
    End Property
    Public Property Firma_Ort() As String
        Get
            Return Me.strOrt
        End Get
        Set(ByVal Value As String)
            Me.strOrt = Value
        End Set
    End Property
    Public Property Firma_Telefonnummer() As String
        Get
            Return Me.strTelefonnummer
        End Get
        Set(ByVal Value As String)
            Me.strTelefonnummer = Value
        End Set
    End Property
    Public Property Firma_Bundesland() As String
        Get
            Return Me.strBundesland
        End Get
        Set(ByVal Value As String)
            Me.strBundesland = Value
        End Set
    End Property
    Public Property Firma_Land() As String
        Get
            Return Me.strLand
        End Get
        Set(ByVal Value As String)
            Me.strLand = Value
        End Set
    End Property
    Public Property Firma_UstID() As String
        Get
            Return Me.strUstID
        End Get
        Set(ByVal Value As String)
            Me.strUstID = Value
        End Set
    End Property
    Public Property Firma_Internet() As String
        Get
            Return Me.strInternet
        End Get
        Set(ByVal Value As String)
            Me.strInternet = Value
        End Set
    End Property
    Public Property Firma_Email() As String
        Get
            Return Me.strEmail
        End Get
        Set(ByVal Value As String)
            Me.strEmail = Value
        End Set
    End Property
    Public Property Firma_Fax() As String
        Get
            Return Me.strFax
        End Get
        Set(ByVal Value As String)
            Me.strFax = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by blnDisposeTempArtikelOnStart; the property and field names differ.
    ''' </summary>
    Public Property DisposeTempArtikel() As Boolean
        Get
            Return Me.blnDisposeTempArtikelOnStart
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDisposeTempArtikelOnStart = Value
        End Set
    End Property
    Public Property DisposeFilterOnSearch() As Boolean
        Get
            Return Me.blnDisposeFilterOnSearch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDisposeFilterOnSearch = Value
        End Set
    End Property
    Public Property showAutoRegister() As Boolean
        Get
            Return Me.blnShowAutoRegister
        End Get
        Set(ByVal Value As Boolean)
            Me.blnShowAutoRegister = Value
        End Set
    End Property
    'Wartezeit in Sekunden bevor Trefferliste von selbst abgerufen wird
    Public Property showAutoRegisterAfterSeconds() As Integer
        Get
            Return Me.intShowAutoRegisterAfterSeconds
        End Get
        Set(ByVal Value As Integer)
            Me.intShowAutoRegisterAfterSeconds = Value
        End Set
    End Property
    Public Property InstantExport() As Boolean
        Get
            Return Me.blnInstantExport
        End Get
        Set(ByVal Value As Boolean)
            Me.blnInstantExport = Value
        End Set
    End Property
    Public Property DoppelteISBNAusblenden() As Boolean
        Get
            Return Me.blnDoppelteISBNAusblenden
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDoppelteISBNAusblenden = Value
        End Set
    End Property
    Public Property DisableMaxHits() As Boolean
        Get
            Return Me.blnDisableMaxHits
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDisableMaxHits = Value
        End Set
    End Property
    Public Property DisbaleEbooks() As Boolean
        Get
            Return Me.blnDisbaleEbooks
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDisbaleEbooks = Value
        End Set
    End Property

    Public Property CheckGeringeMengeLieferbar() As Boolean
        Get
            Return Me.blnCheckGeringeMengeLieferbar
        End Get
        Set(ByVal Value As Boolean)
            Me.blnCheckGeringeMengeLieferbar = Value
        End Set
    End Property

    ''' <summary>
    ''' Threshold text for the low-availability check; an empty value becomes "0" and is stored,
    ''' while other text is returned unchanged, so a caller parsing it must handle failure.
    ''' </summary>
    Public Property GeringerMengeLieferbar_WenigerAls() As String
        Get
            If Me.strGeringerMengeLieferbar_WenigerAls = "" Then
                Me.strGeringerMengeLieferbar_WenigerAls = "0"
            End If
            Return Me.strGeringerMengeLieferbar_WenigerAls
        End Get
        Set(ByVal Value As String)
            Me.strGeringerMengeLieferbar_WenigerAls = Value
        End Set
    End Property

    ''' <summary>
    ''' Same empty-to-"0" rule as GeringerMengeLieferbar_WenigerAls, stored in its own field.
    ''' </summary>
    Public Property GeringerMengeLieferbar_MehrAls() As String
        Get
            If Me.strGeringeMengeLieferbar_MehrAls = "" Then
                Me.strGeringeMengeLieferbar_MehrAls = "0"
            End If
            Return Me.strGeringeMengeLieferbar_MehrAls
        End Get
        Set(ByVal Value As String)
            Me.strGeringeMengeLieferbar_MehrAls = Value
        End Set
    End Property

    Public Property checkPreis() As Boolean
        Get
            Return Me.blnCheckPreis
        End Get
        Set(ByVal Value As Boolean)
            Me.blnCheckPreis = Value
        End Set
    End Property

    Public Property checkRabatt() As Boolean
        Get
            Return Me.blnCheckRabatt
        End Get
        Set(ByVal Value As Boolean)
            Me.blnCheckRabatt = Value
        End Set
    End Property


    ''' <summary>
    ''' Pop-up toggles for external search sites; each is an independent flag with no default, so
    ''' all of them start False.
    ''' </summary>
    Public Property popUpShowAmazon() As Boolean
        Get
            Return Me.blnPopUpAmazon
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPopUpAmazon = Value
        End Set
    End Property

    Public Property popUpShowEbay() As Boolean
        Get
            Return Me.blnPopUpEbay
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPopUpEbay = Value
        End Set
    End Property

    Public Property popUpShowGoogle() As Boolean
        Get
            Return Me.blnPopUpGoogle
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPopUpGoogle = Value
        End Set
    End Property

    Public Property popUpShowWikipedia() As Boolean
        Get
            Return Me.blnPopUpWikipedia
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPopUpWikipedia = Value
        End Set
    End Property

    Public Property popUpShowPerlentaucher() As Boolean
        Get
            Return Me.blnPopUpPerlentaucher
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPopUpPerlentaucher = Value
        End Set
    End Property
    Public Property MinimizeOnClose() As Boolean
        Get
            Return Me.blnMinimizeOnClose
        End Get
        Set(ByVal Value As Boolean)
            Me.blnMinimizeOnClose = Value
        End Set
    End Property
    Public Property SwitchToLibrasAfterExport() As Boolean
        Get
            Return Me.blnSwitchtoLibrasAfterExport
        End Get
        Set(ByVal Value As Boolean)
            Me.blnSwitchtoLibrasAfterExport = Value
        End Set
    End Property
    ''' <summary>
    ''' Colour getters return the stored ARGB integer; convert it with Color.FromArgb before
    ''' drawing.
    ''' </summary>
    Public Property Color_Ebook() As Integer
        Get
            Return Me.valColor_Ebooks
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_Ebooks = Value
        End Set
    End Property
    Public Property Color_Table1() As Integer
        Get
            Return Me.valColor_Table1
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_Table1 = Value
        End Set
    End Property
    Public Property Color_Table2() As Integer
        Get
            Return Me.valColor_Table2
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_Table2 = Value
        End Set
    End Property
    Public Property Color_WarenkorbArtikel() As Integer
        Get
            Return Me.valColor_WarenkorbArtikel
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_WarenkorbArtikel = Value
        End Set
    End Property
    Public Property Color_FilterFocus() As Integer
        Get
            Return Me.valColor_FilterFocus
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_FilterFocus = Value
        End Set
    End Property
    Public Property Color_CD_DVD() As Integer
        Get
            Return Me.valColor_CD_DVD
        End Get
        Set(ByVal Value As Integer)
            Me.valColor_CD_DVD = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by valGesucheAmLager, whose default is built from FromArgb(255, 128, 64) in the field
    ''' initialiser.
    ''' </summary>
    Public Property Color_GesucheAmLager() As Integer
        Get
            Return Me.valGesucheAmLager
        End Get
        Set(ByVal Value As Integer)
            Me.valGesucheAmLager = Value
        End Set
    End Property
    Public Property Color_Hervorheben_CD_DVD_Active() As Boolean
        Get
            Return blnHervorheben_CD_DVD
        End Get
        Set(ByVal Value As Boolean)
            blnHervorheben_CD_DVD = Value
        End Set

    End Property
    Public Property Color_LagerArtikel_Aktiv() As Boolean
        Get
            Return blnColor_LagerArtikel_Aktiv
        End Get
        Set(ByVal Value As Boolean)
            blnColor_LagerArtikel_Aktiv = Value
        End Set

    End Property


    ''' <summary>
    ''' Cover export switch and folder are independent; the folder has no fallback and reads Nothing
    ''' until set.
    ''' </summary>
    Public Property ExportCover() As Boolean
        Get
            Return Me.blnExportCover
        End Get
        Set(ByVal Value As Boolean)
            Me.blnExportCover = Value
        End Set
    End Property
    Public Property ExportCoverPath() As String
        Get
            Return Me.strCoverExportPath
        End Get
        Set(ByVal Value As String)
            Me.strCoverExportPath = Value
        End Set
    End Property
    Public Property ClearResultsOnStop() As Boolean
        Get
            Return Me.blnClearResultsOnStop
        End Get
        Set(ByVal Value As Boolean)
            Me.blnClearResultsOnStop = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns 2 unless changed; any Integer is accepted.
    ''' </summary>
    Public Property StandardAnsicht() As Integer
        Get
            Return Me.intStandardAnsicht
        End Get
        Set(ByVal Value As Integer)
            Me.intStandardAnsicht = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns 1 unless changed; any Integer is accepted.
    ''' </summary>
    Public Property AutomatischesUpdate() As Integer
        Get
            Return Me.intAutomatischesUpdate
        End Get
        Set(ByVal Value As Integer)
            Me.intAutomatischesUpdate = Value
        End Set
    End Property
    Public Property WarenkorbMengeAutomatischSummieren() As Boolean
        Get
            Return Me.blnWarenkorbMengeAutomatischSummieren
        End Get
        Set(ByVal Value As Boolean)
            Me.blnWarenkorbMengeAutomatischSummieren = Value
        End Set
    End Property
    Public Property WarenkorbArtikelEntfernenWennVorhanden() As Boolean
        Get
            Return Me.blnWarenkorbArtikelEntfernenWennVorhanden
        End Get
        Set(ByVal Value As Boolean)
            Me.blnWarenkorbArtikelEntfernenWennVorhanden = Value
        End Set
    End Property
    Public Property StandardWarengruppeEintragen() As Boolean
        Get
            Return Me.blnStandardWarengruppeEintragen
        End Get
        Set(ByVal Value As Boolean)
            Me.blnStandardWarengruppeEintragen = Value
        End Set
    End Property
    ''' <summary>
    ''' Empty means "1001", returned without writing it back, so the field stays empty and setting
    ''' "" reads back as "1001". Nothing is handled the same way because of VB's = comparison.
    ''' </summary>
    Public Property StandardWarengruppe() As String
        Get
            If Me.strStandardWarengruppe = "" Then
                Return "1001"
            Else

                Return Me.strStandardWarengruppe
            End If
        End Get
        Set(ByVal Value As String)
            Me.strStandardWarengruppe = Value
        End Set
    End Property

    ''' <summary>
    ''' No fallback: an empty platform code is returned empty.
    ''' </summary>
    Public Property StandardWarengruppe_ZVAB() As String
        Get
            Return Me.strStandardWarengruppe_ZVAB
        End Get
        Set(ByVal Value As String)
            Me.strStandardWarengruppe_ZVAB = Value
        End Set
    End Property

    Public Property StandardWarengruppe_Amazon() As String
        Get
            Return Me.strStandardWarengruppe_Amazon
        End Get
        Set(ByVal Value As String)
            Me.strStandardWarengruppe_Amazon = Value
        End Set
    End Property


    Public Property StandardWarengruppe_Booklooker() As String
        Get
            Return Me.strStandardWarengruppe_Booklooker
        End Get
        Set(ByVal Value As String)
            Me.strStandardWarengruppe_Booklooker = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain flag, starts False.
    ''' </summary>
    Public Property ShowFilialBox() As Boolean
        Get
            Return Me.blnShowFilialBox
        End Get
        Set(ByVal Value As Boolean)
            Me.blnShowFilialBox = Value
        End Set
    End Property


    ''' <summary>
    ''' Second pop-up group; none of its fields has an initialiser, so all start False.
    ''' </summary>
    Public Property PopUpShowBelletristikcouch() As Boolean
        Get
            Return Me.blnPoUpBelletristikcouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpBelletristikcouch = Value
        End Set
    End Property
    Public Property PopUpShowKrimiCouch() As Boolean
        Get
            Return Me.blnPoUpKrimiCouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpKrimiCouch = Value
        End Set
    End Property
    Public Property PopUpShowHistocouch() As Boolean
        Get
            Return Me.blnPoUpHistocouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpHistocouch = Value
        End Set
    End Property
    Public Property PopUpShowJugendbuchcouch() As Boolean
        Get
            Return Me.blnPoUpJugendbuchcouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpJugendbuchcouch = Value
        End Set
    End Property
    Public Property PopUpShowKinderbuchcouch() As Boolean
        Get
            Return Me.blnPoUpKinderbuchcouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpKinderbuchcouch = Value
        End Set
    End Property
    Public Property PopUpShowKochbuchcouch() As Boolean
        Get
            Return Me.blnPoUpKochbuchcouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpKochbuchcouch = Value
        End Set
    End Property
    Public Property PopUpShowPhantastikcouch() As Boolean
        Get
            Return Me.blnPoUpPhantastikcouch
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPoUpPhantastikcouch = Value
        End Set
    End Property

    ''' <summary>
    ''' Fields declared next to the properties that use them; both Booleans start False.
    ''' </summary>
    Private blnUseComLagerServer As Boolean
    Private blnActivateLagerServerLog As Boolean
    ''' <summary>
    ''' Stores blnUseComLagerServer; starts False and sits beside NameComLagerServer below.
    ''' </summary>
    Public Property UserComLagerServer() As Boolean
        Get

            Return Me.blnUseComLagerServer
        End Get
        Set(ByVal Value As Boolean)
            Me.blnUseComLagerServer = Value
        End Set
    End Property
    Public Property ActivateLagerServerLog() As Boolean
        Get
            Return Me.blnActivateLagerServerLog
        End Get
        Set(ByVal Value As Boolean)
            Me.blnActivateLagerServerLog = Value
        End Set
    End Property
    ''' <summary>
    ''' The name starts as an empty string, not Nothing.
    ''' </summary>
    Private strNameComLagerServer As String = ""
    Public Property NameComLagerServer() As String
        Get
            Return Me.strNameComLagerServer
        End Get
        Set(ByVal Value As String)
            Me.strNameComLagerServer = Value
        End Set
    End Property

    ''' <summary>
    ''' This switch and the key below start unset, as False and Nothing.
    ''' </summary>
    Private m_UseWhBookLagerAbgleich As Boolean
    Public Property UseWhBookLagerAbgleich() As Boolean
        Get
            Return Me.m_UseWhBookLagerAbgleich
        End Get
        Set(ByVal Value As Boolean)
            Me.m_UseWhBookLagerAbgleich = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as given; the class does no validation of the value.
    ''' </summary>
    Private m_WhBookApiKey As String
    Public Property WhBookApiKey() As String
        Get
            Return Me.m_WhBookApiKey
        End Get
        Set(ByVal Value As String)
            Me.m_WhBookApiKey = Value
        End Set
    End Property

    ''' <summary>
    ''' Form file paths fall back to files in the Formular folder under the startup folder and store
    ''' that fallback on first read.
    ''' </summary>
    Public Property PfadArtikelliste() As String
        Get
            If strPfadArtikelliste = "" Then
                strPfadArtikelliste = System.Windows.Forms.Application.StartupPath + "\Formular\Artikelliste.lst"
            End If
            Return strPfadArtikelliste
        End Get
        Set(ByVal Value As String)
            strPfadArtikelliste = Value
        End Set
    End Property

    ''' <summary>
    ''' Falls back to the current PfadArtikelliste value, which is copied into this field. After
    ''' that first read, later changes to PfadArtikelliste no longer affect this path unless it is
    ''' reset to "". With both empty, the first read returns and stores the startup-folder
    ''' Artikelliste.lst path.
    ''' </summary>
    Public Property PfadSchnellDruck() As String
        Get
            If strPfadSchnelldruck = "" Then
                strPfadSchnelldruck = PfadArtikelliste
            End If
            Return strPfadSchnelldruck
        End Get
        Set(ByVal Value As String)
            strPfadSchnelldruck = Value
        End Set
    End Property

    ''' <summary>
    ''' Same empty-to-default rule with its own file name; it does not fall back to
    ''' PfadArtikelliste.
    ''' </summary>
    Public Property PfadEinfacheArtikelliste() As String
        Get
            If strPfadEinfacheArtikelliste = "" Then
                strPfadEinfacheArtikelliste = System.Windows.Forms.Application.StartupPath + "\Formular\ArtikellisteEinfach.lst"
            End If
            Return strPfadEinfacheArtikelliste
        End Get
        Set(ByVal Value As String)
            strPfadEinfacheArtikelliste = Value
        End Set
    End Property

    Public Property PfadArtikellisteVolltext() As String
        Get
            If strPfadArtikellisteVolltext = "" Then
                strPfadArtikellisteVolltext = System.Windows.Forms.Application.StartupPath + "\Formular\ArtikellisteVolltext.lst"
            End If
            Return strPfadArtikellisteVolltext
        End Get
        Set(ByVal Value As String)
            strPfadArtikellisteVolltext = Value
        End Set
    End Property

    ''' <summary>
    ''' Same rule, defaulting to BestelllisteA4.lst in the Formular folder.
    ''' </summary>
    Public Property PfadBestellliste() As String
        Get
            If strPfadBestellListe = "" Then
                strPfadBestellListe = System.Windows.Forms.Application.StartupPath + "\Formular\BestelllisteA4.lst"
            End If
            Return strPfadBestellListe
        End Get
        Set(ByVal Value As String)
            strPfadBestellListe = Value
        End Set
    End Property
    ''' <summary>
    ''' Same rule, defaulting to ArtikelDetail.lst in the Formular folder.
    ''' </summary>
    Public Property PfadArtikelDetails() As String
        Get
            If strPfadArtikelDetails = "" Then
                strPfadArtikelDetails = System.Windows.Forms.Application.StartupPath + "\Formular\ArtikelDetail.lst"
            End If
            Return strPfadArtikelDetails
        End Get
        Set(ByVal Value As String)
            strPfadArtikelDetails = Value
        End Set
    End Property

    Public Property RabattImmerAnzeigen() As Boolean
        Get
            Return Me.blnRabatteImmerAnzeigen
        End Get
        Set(ByVal Value As Boolean)
            Me.blnRabatteImmerAnzeigen = Value
        End Set
    End Property
    Public Property StartSearchOnAll() As Boolean
        Get
            Return Me.blnStartSearchOnAll
        End Get
        Set(ByVal Value As Boolean)
            Me.blnStartSearchOnAll = Value
        End Set
    End Property
    Public Property ExportViaF7() As Boolean
        Get
            Return Me.blnExportViaF7
        End Get
        Set(ByVal Value As Boolean)
            Me.blnExportViaF7 = Value
        End Set
    End Property
    Public Property ClearWarenkorbNachBestellung() As Boolean
        Get
            Return Me.blnClearWarenkorbNachBestellung
        End Get
        Set(ByVal Value As Boolean)
            Me.blnClearWarenkorbNachBestellung = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0; any Integer is stored as given.
    ''' </summary>
    Public Property LastInfoID() As Integer
        Get
            Return Me.strLastInfoID
        End Get
        Set(ByVal Value As Integer)
            Me.strLastInfoID = Value
        End Set
    End Property

    Public Property VerlagsadresseExportieren() As Boolean
        Get
            Return Me.blnVerlagsadresseExportieren
        End Get
        Set(ByVal Value As Boolean)
            Me.blnVerlagsadresseExportieren = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared beside its property; starts False.
    ''' </summary>
    Private blnRankingAusblenden As Boolean
    Public Property RankingAusblenden() As Boolean
        Get
            Return Me.blnRankingAusblenden
        End Get
        Set(ByVal Value As Boolean)
            Me.blnRankingAusblenden = Value
        End Set
    End Property


    Public Property ScharfeSucheUnterbindenBratavanKoe() As Boolean
        Get
            Return Me.blnScharfeSucheUnterbindenBratavanKoe
        End Get
        Set(ByVal Value As Boolean)
            Me.blnScharfeSucheUnterbindenBratavanKoe = Value
        End Set
    End Property

    Public Property NeueSucheBeiAlleWennKeineTreffer() As Boolean
        Get
            Return Me.blnNeueSucheBeiAlleWennKeineTreffer
        End Get
        Set(ByVal Value As Boolean)
            Me.blnNeueSucheBeiAlleWennKeineTreffer = Value
        End Set
    End Property

    Public Property DetailbereichGruppieren() As Boolean
        Get
            Return Me.blnDetailbereichGruppieren
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDetailbereichGruppieren = Value
        End Set
    End Property

    Public Property PreiseDrittanbieterAusblenden() As Boolean
        Get
            Return Me.blnPreiseDrittanbieterAusblenden
        End Get
        Set(ByVal Value As Boolean)
            Me.blnPreiseDrittanbieterAusblenden = Value
        End Set
    End Property

    Public Property StartMaximized() As Boolean
        Get
            Return Me.blnStartMaximized
        End Get
        Set(ByVal Value As Boolean)
            Me.blnStartMaximized = Value
        End Set
    End Property

    Public Property EnableLog() As Boolean
        Get
            Return Me.blnEnableLOG
        End Get
        Set(ByVal Value As Boolean)
            Me.blnEnableLOG = Value
        End Set
    End Property


    Public Property LagerAbgleichOnlyOnDetail() As Boolean
        Get
            Return Me.blnLagerAbgleichOnlyOnDetail
        End Get
        Set(ByVal Value As Boolean)
            Me.blnLagerAbgleichOnlyOnDetail = Value
        End Set
    End Property

    ''' <summary>
    ''' Update restriction switches and their names are stored separately; this class compares
    ''' nothing against a current user or computer.
    ''' </summary>
    Public Property UpdateRequiresSpecificUser() As Boolean
        Get
            Return Me.blnUpdateRequiresSpecificUser
        End Get
        Set(ByVal Value As Boolean)
            Me.blnUpdateRequiresSpecificUser = Value
        End Set
    End Property

    Public Property UpdateRequiresSpecificComputer() As Boolean
        Get
            Return Me.blnUpdateRequiresSpecificComputer
        End Get
        Set(ByVal Value As Boolean)
            Me.blnUpdateRequiresSpecificComputer = Value
        End Set
    End Property

    Public Property UpdateUserName() As String
        Get
            Return Me.strUpdateUsername
        End Get
        Set(ByVal Value As String)
            Me.strUpdateUsername = Value
        End Set
    End Property

    Public Property UpdateComputername() As String
        Get
            Return Me.strUpdateComputername
        End Get
        Set(ByVal Value As String)
            Me.strUpdateComputername = Value
        End Set
    End Property


    Public Property KeinAuflagenExport() As Boolean
        Get
            Return Me.blnKeinAuflagenExport
        End Get
        Set(ByVal Value As Boolean)
            Me.blnKeinAuflagenExport = Value
        End Set
    End Property

    Public Property DoNotExportBundleInfo() As Boolean
        Get
            Return Me.blnDoNotExportBundleInfo
        End Get
        Set(ByVal Value As Boolean)
            Me.blnDoNotExportBundleInfo = Value
        End Set
    End Property


    ''' <summary>
    ''' Empty becomes "0" and is stored; other text is kept as typed, so getSockelbetrag must cope
    ''' with non-numeric values.
    ''' </summary>
    Public Property PreiskalkulationSockelbetrag() As String
        Get
            If Me.strPreiskalkulationSockelbetrag = "" Then
                Me.strPreiskalkulationSockelbetrag = "0"
            End If
            Return Me.strPreiskalkulationSockelbetrag
        End Get
        Set(ByVal Value As String)
            Me.strPreiskalkulationSockelbetrag = Value
        End Set
    End Property
    ''' <summary>
    ''' Converts the base amount to Double. Dots become commas before the conversion, which follows
    ''' the current culture, so with a comma decimal separator "2.50" turns into "2,50" and then
    ''' 2.5. The raw field is read, not the property, so an empty string reaches CType directly.
    ''' </summary>
    Public Function getSockelbetrag() As Double
        Try
            Return CType(Replace(Me.strPreiskalkulationSockelbetrag, ".", ","), Double)
        Catch ex As Exception
            ' Any failed conversion, including empty or non-numeric text, yields 0 instead of
            ' raising an exception.
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Detail variant: calls the shared builder in detail mode, so the size grows one step and the
    ''' given Style replaces FontBold. Every path in detail mode returns a Font, falling back to a
    ''' 9-point regular font when building fails.
    ''' </summary>
    Public Function getFontDetail(Optional ByVal Style As FontStyle = FontStyle.Regular) As Font
        Return Me.getFont(True, Style)
    End Function

    ''' <summary>
    ''' Builds fonts from FontType, FontSize and FontBold. Size rule: a stored size of 8 becomes
    ''' 8.25 normally and 9 in detail mode. Any other size is used as is and raised by 1 in detail
    ''' mode, so 10 gives 10 and 11.
    ''' </summary>
    Private Function getFont(ByVal DetailMode As Boolean, ByVal Style As FontStyle) As Font
        If FontType <> "" Then
            Try
                ' Local variable that shadows the field of the same name; the class field keeps
                ' its value.
                Dim sngFontSize As Single = 0
                ' FontSize reads through the property, so a stored 0 has already become 8 and
                ' takes this branch.
                If FontSize = 8 Then
                    sngFontSize = 8.25
                    If DetailMode = True Then
                        sngFontSize = 9
                    End If
                Else
                    sngFontSize = FontSize
                    If DetailMode = True Then
                        sngFontSize += 1
                    End If
                End If


                ' Detail mode honours Style and ignores FontBold; normal mode ignores Style and
                ' uses Bold only when FontBold is set.
                If DetailMode = True Then

                    Return New Font(FontType, sngFontSize, Style)
                Else
                    If FontBold = True Then
                        Return New Font(FontType, sngFontSize, FontStyle.Bold)
                    Else
                        Return New Font(FontType, sngFontSize)
                    End If

                End If

            Catch ex As Exception
                ' A constructor failure lands here, for example FontSize -1 in normal mode, or -1
                ' + 1 = 0 in detail mode. Detail callers get the 9-point fallback, normal callers
                ' get Nothing and must handle it.
                If DetailMode = True Then
                    Return New System.Drawing.Font("Arial", 9, FontStyle.Regular)
                Else
                    Return Nothing
                End If
            End Try
        End If

        ' Reached only when FontType yields an empty string; the outcome matches the Catch branch.
        If DetailMode = True Then
            Return New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Font for general use: normal mode with Regular passed as Style, which the builder ignores in
    ''' this mode. May return Nothing when the font cannot be built.
    ''' </summary>
    Public Function getFont() As Font
        Return getFont(False, FontStyle.Regular)

    End Function
End Class
